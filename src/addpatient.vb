''' <summary>
''' Form that collects a new patient's details, checks them and writes them as one row of the
''' patients table through the shared OleDb connection dbconn. Button2 calls saveit and closes the
''' form with DialogResult.OK only when it returns True, while Button1 always closes with Cancel, so
''' the caller can tell a saved patient from a dropped one. saveit stops at the first failed check,
''' shows a message and moves focus to that field; otherwise it inserts the row and shows the new
''' patientid.
''' </summary>
Public Class addpatient

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' The form closes only after a successful save; on failure it stays open with the entered data
    ''' so the user can correct it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If saveit() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub
    Public Function saveit() As Boolean
        Dim msg, msgtitle
        ' Either name part is enough; the check fails only when both surname and first name are
        ' blank or whitespace.
        If (Trim(surname.Text) = "" Or IsNothing(surname.Text)) And ((IsNothing(firstname.Text) Or Trim(firstname.Text) = "")) Then
            msg = getmsg(131)
            msgtitle = getmsg(143)
            ' Message and title come from getmsg by number; if either comes back empty, both are
            ' replaced with built-in English text so the box never shows a blank message or title.
            If msg = "" Or msgtitle = "" Then
                msg = "You must enter either a first name or a surname"
                msgtitle = "Missing Data"
            End If
            MsgBox(msg, vbExclamation, msgtitle)
            surname.Focus()

        ElseIf Trim(addr1.Text) = "" Or IsNothing(addr1.Text) Then
            msg = getmsg(132)
            msgtitle = getmsg(143)
            If msg = "" Or msgtitle = "" Then
                msg = "You must enter an address"
                msgtitle = "Missing Data"
            End If
            MsgBox(msg, vbExclamation, msgtitle)
            addr1.Focus()

        ElseIf DateDiff("d", dob.Text, Now) <= 0 Then
            msg = getmsg(133)
            msgtitle = getmsg(181)
            If msg = "" Or msgtitle = "" Then
                msg = "Date of birth must be before today"
                msgtitle = "Invalid Value"
            End If
            MsgBox(msg, vbExclamation, msgtitle)
            dob.Focus()
        Else
            Dim sql As String = ""
            ' The ? placeholders are positional, because OleDb binds parameters in the order they
            ' are added, not by name, so the Add calls below must keep this column order.
            sql = "INSERT INTO patients" & _
                  "(" & _
                  "title," & _
                  "surname," & _
                  "firstname," & _
                  "addr1," & _
                  "addr2," & _
                  "addr3," & _
                  "addr4," & _
                  "addr5," & _
                  "postcode," & _
                  "sex," & _
                  "dob," & _
                  "patientno" & _
                  ")" & _
                  " VALUES (?,?,?,?,?,?,?,?,?,?,?,?)"

            Dim tcommand As New OleDb.OleDbCommand(sql, dbconn)
            tcommand.Parameters.Add("@title", OleDb.OleDbType.VarWChar).Value = textparam(title.Text)
            tcommand.Parameters.Add("@surname", OleDb.OleDbType.VarWChar).Value = textparam(surname.Text)
            tcommand.Parameters.Add("@firstname", OleDb.OleDbType.VarWChar).Value = textparam(firstname.Text)
            tcommand.Parameters.Add("@addr1", OleDb.OleDbType.VarWChar).Value = textparam(addr1.Text)
            tcommand.Parameters.Add("@addr2", OleDb.OleDbType.VarWChar).Value = textparam(addr2.Text)
            tcommand.Parameters.Add("@addr3", OleDb.OleDbType.VarWChar).Value = textparam(addr3.Text)
            tcommand.Parameters.Add("@addr4", OleDb.OleDbType.VarWChar).Value = textparam(addr4.Text)
            tcommand.Parameters.Add("@addr5", OleDb.OleDbType.VarWChar).Value = textparam(addr5.Text)
            tcommand.Parameters.Add("@postcode", OleDb.OleDbType.VarWChar).Value = textparam(postcode.Text)
            ' SelectedItem is Nothing when no sex is chosen, and textparam then stores NULL.
            tcommand.Parameters.Add("@sex", OleDb.OleDbType.VarWChar).Value = textparam(sex.SelectedItem)
            ' Only the date part of the picker value is stored, so the time of day is dropped.
            tcommand.Parameters.Add("@dob", OleDb.OleDbType.Date).Value = dob.Value.Date
            tcommand.Parameters.Add("@patientno", OleDb.OleDbType.VarWChar).Value = textparam(patientno.Text)

            Try
                tcommand.ExecuteNonQuery()
            Catch
                msg = getmsg(150)
                msgtitle = getmsg(149)
                If msg = "" Or msgtitle = "" Then
                    msg = "Error saving data, please restart ToxCO and try again"
                    msgtitle = "Error"
                End If
                MsgBox(msg, vbExclamation, msgtitle)
                tcommand.Dispose()
                Return False
            End Try
            tcommand.Dispose()

            ' The shown patientid is filled from dmax over the patientid column of patients,
            ' called with no criteria.
            patientid.Text = dmax("patientid", "patients", Nothing)


            Return True
        End If
    End Function

    ''' <summary>
    ''' Nothing and empty text become DBNull, so blank optional fields are stored as NULL rather
    ''' than as empty strings; whitespace-only text is kept as it is.
    ''' </summary>
    Private Function textparam(ByVal value As Object) As Object
        If value Is Nothing OrElse value.ToString() = "" Then Return DBNull.Value
        Return value.ToString()
    End Function
End Class
