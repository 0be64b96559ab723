''' <summary>
''' Tools > Health Care Professional Information: the surgery's name, address and numbers that
''' the report prints in its HCP box, kept in the siteinfo row.
''' </summary>
Public Class siteinfo

    Private fields() As TextBox

    Private Sub siteinfo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        fields = New TextBox() {surgery, addr1, addr2, addr3, addr4, postcode, telno, faxno}
        For Each tb As TextBox In fields
            tb.Text = dlookup(tb.Name, "siteinfo")
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim tcommand As OleDb.OleDbCommand
        ' As with the logo, the row is inserted only when the table is empty.
        If dcount("id", "siteinfo", Nothing) > 0 Then
            tcommand = New OleDb.OleDbCommand("UPDATE siteinfo set surgery = ?, addr1 = ?, addr2 = ?, addr3 = ?, addr4 = ?, postcode = ?, telno = ?, faxno = ?", dbconn)
        Else
            tcommand = New OleDb.OleDbCommand("INSERT INTO siteinfo(surgery, addr1, addr2, addr3, addr4, postcode, telno, faxno) VALUES (?, ?, ?, ?, ?, ?, ?, ?)", dbconn)
        End If
        For Each tb As TextBox In fields
            tcommand.Parameters.AddWithValue("@" & tb.Name, Trim(tb.Text))
        Next
        Try
            tcommand.ExecuteNonQuery()
        Catch
            Dim msgtext = getmsg(150)
            Dim msgtitle = getmsg(149)
            If msgtext = "" Or msgtitle = "" Then
                msgtext = "Error saving data, please restart ToxCO and try again"
                msgtitle = "Error"
            End If
            MsgBox(msgtext, MsgBoxStyle.Exclamation, msgtitle)
            tcommand.Dispose()
            Exit Sub
        End Try
        tcommand.Dispose()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
