' A dialog where the user picks which sections to print and manages the logo image kept in the
' siteinfo table. On load, the checkboxes are set from the shared globals, the stored logo is
' shown if one exists, and captions come from getmsg. When printtype is 2, a date range panel is
' also shown. Button1 writes the checkbox states (and the dates, for printtype 2) back to the
' globals and returns OK. Button4 returns Cancel without saving anything. Button2 and Button3
' write the logo change to the database straight away through dbconn, whichever way the dialog
' later closes.
Imports System.Data.OleDb

Public Class printout

    Private Sub printout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        hcp.Checked = g_hcp
        pi.Checked = g_pi
        tr.Checked = g_tr
        gr.Checked = g_gr
        If dlookup("logo", "siteinfo", Nothing) <> "" Then
            preview.ImageLocation = getdatapath() + dlookup("logo", "siteinfo", Nothing)
        End If
        hcp.Text = getmsg(280)
        pi.Text = getmsg(206)
        tr.Text = getmsg(254)
        gr.Text = getmsg(281)
        Button4.Text = getmsg(288)
        Button1.Text = getmsg(289)
        Button2.Text = getmsg(290)
        Button3.Text = getmsg(291)
        GroupBox1.Text = getmsg(292)
        Label1.Text = getmsg(293)
        ' In printtype 2, pi is hidden and the others move up to close the gap. gr must take tr's
        ' old Top before tr is moved onto pi's Top, or gr would land on pi's slot too.
        If printtype = 2 Then
            pi.Visible = False
            gr.Top = tr.Top
            tr.Top = pi.Top
            datepanel.Visible = True
            Label2.Text = getmsg(283)
            Label3.Text = getmsg(284)
            readingfrom.Text = Format(Now, "short date")
            readingto.Text = Format(Now, "short date")
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        g_hcp = hcp.Checked
        g_pi = pi.Checked
        g_tr = tr.Checked
        g_gr = gr.Checked
        ' The dates are saved only in printtype 2, where the date panel is visible; otherwise
        ' gdatefrom and gdateto keep whatever they held before.
        If printtype = 2 Then
            gdatefrom = readingfrom.Text
            gdateto = readingto.Text
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myfileselect As New OpenFileDialog()
        myfileselect.Title = "Locate Logo File"
        myfileselect.InitialDirectory = "c:\"
        myfileselect.Filter = "JPG Images (*.jpg)|*.jpg|JPEG Images (*.jpeg)|*.jpeg|Bitmap Images (*.bmp)|*.bmp"
        myfileselect.FilterIndex = 1
        myfileselect.RestoreDirectory = True
        If myfileselect.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim tcommand
            ' A file whose path already equals gdatapos plus its own name is neither copied nor
            ' written to the table, but the preview below is still set.
            If myfileselect.FileName <> gdatapos + getfname(myfileselect.FileName) Then
                FileCopy(myfileselect.FileName, getdatapath() + getfname(myfileselect.FileName))
                ' The UPDATE has no WHERE clause, so it sets the logo on every existing row. A new
                ' row is inserted only when dcount finds none.
                If dcount("id", "siteinfo", Nothing) > 0 Then
                    tcommand = New OleDb.OleDbCommand("UPDATE siteinfo set logo = ?", dbconn)
                Else
                    tcommand = New OleDb.OleDbCommand("INSERT INTO siteinfo(logo) VALUES (?)", dbconn)
                End If
                ' Only the bare file name is stored; the load handler rebuilds the full path by
                ' putting getdatapath() in front of it.
                tcommand.Parameters.AddWithValue("@logo", getfname(myfileselect.FileName))
                Try
                    tcommand.ExecuteNonQuery()
                Catch
                    ' A failed write is reported and returns here, after the file was copied but
                    ' before the preview changes.
                    MsgBox(getmsg(150), MsgBoxStyle.Exclamation, getmsg(149))
                    Exit Sub
                End Try
                tcommand.Dispose()
            End If
            preview.ImageLocation = getdatapath() + getfname(myfileselect.FileName)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If dlookup("logo", "siteinfo", Nothing) <> "" Then
            If MsgBox("Are you sure you want to remove the current logo?", MsgBoxStyle.Question + vbYesNo, "Are you sure?") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' The preview is cleared before the update, so it stays empty even if the update
            ' fails. The copied file in the data path is left in place.
            preview.Image = Nothing
            Dim tcommand As New OleDb.OleDbCommand("UPDATE siteinfo set logo = null", dbconn)
            Try
                tcommand.ExecuteNonQuery()
                tcommand.Dispose()
            Catch
                MsgBox(getmsg(150), MsgBoxStyle.Exclamation, getmsg(149))
            End Try
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
