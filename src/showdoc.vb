' Shows the PDF named by gdoc in a viewer form with page navigation, zoom, printing and saving.
' Load opens a read-only FileStream, keeps it in docstream and hands it to PdfDocument1. It also
' fills the printer list and adds one context-menu print entry per printer. The page label is
' rebuilt after every navigation click, and the fit zoom at list position 0 is worked out again
' from the form width on resize. Button3_Click and autoclose run the same teardown: they close the
' stream and dispose the viewer, then clear gdoc and call outerwin.hidepdf.
Imports System.IO
Public Class showdoc
    ''' <summary>
    ''' Set to 1 once Load has handed the stream to PdfDocument1; it is public so other code can
    ''' read it.
    ''' </summary>
    Public pdfdoc As Integer
    Private docstream As FileStream
    ''' <summary>
    ''' Ratio of the current form width to 699, used to scale the fit zoom; for example, a width of
    ''' 1398 gives 2.
    ''' </summary>
    Dim sc = 1
    Private Sub showdoc_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim prn As String

        ' The stream stays open in docstream for the life of the form. Only Button3_Click or autoclose
        ' closes it.
        docstream = New System.IO.FileStream(gdoc, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        PdfDocument1.Load(docstream)
        pdfdoc = 1
        ' PageNumber is shown plus one, so the first page reads as 1; the same label text is
        ' rebuilt after each navigation button.
        pagenolab.Text = getmsg(192) & " " & pdf.PageNumber + 1 & " " & getmsg(193) & " " & PdfDocument1.Pages.Count
        zoombox.SelectedIndex = 0

        sc = Me.Width / 699
        ' Fit zoom: at width 699 sc is 1 and the zoom is Int(80)-1 = 79; at width 1048 sc is about
        ' 1.5 and the zoom is Int(120)-1 = 119.
        pdf.Zoom = Int(80 * sc) - 1
        Dim mydoc As New System.Drawing.Printing.PrintDocument()
        ' Find all printers installed
        For Each prn In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Cboinstalledprinters.Items.Add(prn)
        Next
        ' A new PrintDocument's settings start on the system default printer, so its name chooses
        ' the first combo entry.
        Dim defaultprinter As Object = mydoc.PrinterSettings.PrinterName
        ' Set the combobox to the current default printer
        If Not IsNothing(defaultprinter) And defaultprinter <> "" Then
            Cboinstalledprinters.SelectedItem = defaultprinter
        ElseIf Cboinstalledprinters.Items.Count > 0 Then
            Cboinstalledprinters.SelectedIndex = 0
        End If
        ' With no printers, the default-print button is disabled and the context menu stays empty,
        ' so neither print path can be reached.
        If Cboinstalledprinters.Items.Count <= 0 Then
            Button2.Enabled = False
        Else
            For n As Integer = 0 To Cboinstalledprinters.Items.Count - 1
                ' The caption carries the printer name after "Print To ";
                ' ContextMenuStrip1_ItemClicked strips that prefix to get the name back.
                ContextMenuStrip1.Items.Add("Print To " & Cboinstalledprinters.Items(n))
            Next
        End If
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Dim thisprinter As Object = e.ClickedItem.ToString
        ' Removes the prefix and the surrounding spaces, so "Print To Office" becomes "Office".
        thisprinter = Trim(Replace(thisprinter, "Print To", ""))
        If Not IsNothing(thisprinter) And thisprinter <> "" Then
            Cursor.Current = Cursors.WaitCursor
            Dim pset As New System.Drawing.Printing.PrinterSettings()
            pset.PrinterName = thisprinter
            Dim pdfset As New O2S.Components.PDFView4NET.Printing.PDFPrintSettings(pset)
            ' Pages are scaled to the printable area of the chosen printer; any print exception is
            ' caught and reported rather than leaving the handler.
            pdfset.PageScaling = O2S.Components.PDFView4NET.Printing.PageScaling.FitToPrintableArea

            Try
                PdfDocument1.Print(pdfset)
            Catch
                MsgBox("Error printing, please check the selected printer is correctly installed and is ready for use", vbExclamation, "Error Printing")
            End Try

            Cursor.Current = Cursors.Default
        Else
            ' no printer selected
            MsgBox("Error printing, please check the selected printer is correctly installed and is ready for use", vbExclamation, "Error Printing")
        End If
    End Sub

    Private Sub zoombox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles zoombox.SelectedIndexChanged
        sc = Me.Width / 699
        ' A cleared selection is forced back to position 0, which raises this event again and
        ' applies the fit zoom.
        If zoombox.SelectedIndex < 0 Then zoombox.SelectedIndex = 0
        If zoombox.SelectedIndex = 0 Then
            pdf.Zoom = Int(80 * sc) - 1
        Else
            ' Drops the last character of the item text and converts the rest, so "150%" gives a
            ' zoom of 150.
            pdf.Zoom = Mid(zoombox.SelectedItem, 1, Len(zoombox.SelectedItem) - 1)
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Cursor.Current = Cursors.WaitCursor

        Dim pset As New System.Drawing.Printing.PrinterSettings()
        ' New PrinterSettings target the system default printer, unlike the context-menu path,
        ' which names a printer.
        Dim pdfset As New O2S.Components.PDFView4NET.Printing.PDFPrintSettings(pset)
        pdfset.PageScaling = O2S.Components.PDFView4NET.Printing.PageScaling.FitToPrintableArea
        'Use just an empty settings collection
        Try
            PdfDocument1.Print(pdfset)
        Catch
            Dim msg, title
            ' The text from getmsg is used unless either part is empty; in that case both fall
            ' back to the fixed English text.
            msg = getmsg(190)
            title = getmsg(191)
            If msg = "" Or title = "" Then
                msg = "Error printing, please check you have a default printer installed and it is ready for use"
                title = "Error Printing"
            End If

            ' Display message.
            MsgBox(msg, vbExclamation, title)
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' The stream is closed before the viewer objects are disposed and gdoc is cleared;
        ' autoclose repeats these same steps and returns True to its caller.
        docstream.Close()
        PdfDocument1.FilePath = Nothing
        PdfDocument1.Dispose()
        pdf.Document.Dispose()
        pdf.Dispose()
        docstream.Dispose()
        gdoc = Nothing
        outerwin.hidepdf()
    End Sub

    Public Function autoclose() As Boolean
        docstream.Close()
        PdfDocument1.FilePath = Nothing
        PdfDocument1.Dispose()
        pdf.Document.Dispose()
        pdf.Dispose()
        docstream.Dispose()
        gdoc = Nothing
        outerwin.hidepdf()
        Return True
    End Function

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        pdf.GoToNextPage()
        pagenolab.Text = getmsg(192) & " " & pdf.PageNumber + 1 & " " & getmsg(193) & " " & PdfDocument1.Pages.Count
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        pdf.GoToPrevPage()
        pagenolab.Text = getmsg(192) & " " & pdf.PageNumber + 1 & " " & getmsg(193) & " " & PdfDocument1.Pages.Count
    End Sub

    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) Handles Button7.Click
        pdf.GoToFirstPage()
        pagenolab.Text = getmsg(192) & " " & pdf.PageNumber + 1 & " " & getmsg(193) & " " & PdfDocument1.Pages.Count
    End Sub

    Private Sub Button8_Click(sender As System.Object, e As System.EventArgs) Handles Button8.Click
        pdf.GoToLastPage()
        pagenolab.Text = getmsg(192) & " " & pdf.PageNumber + 1 & " " & getmsg(193) & " " & PdfDocument1.Pages.Count
    End Sub

    Private Sub showdoc_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        sc = Me.Width / 699
        ' Panel2 fills the form less scaled margins of 28 on the width and 59 on the height, and
        ' pdf leaves 35 unscaled pixels at the foot of the panel.
        Panel2.Width = Me.Width - 28 * gscalex
        Panel2.Height = Me.Height - (600 - 541) * gscalex

        pdf.Width = Panel2.Width
        pdf.Height = Panel2.Height - 35

        Button3.Top = Panel2.Bottom + 6 * gscalex
        Button3.Left = (Me.Width / 2) - (Button3.Width / 2)

        pagenolab.Left = (Panel2.Width / 2) - (pagenolab.Width / 2)

        ' The toolbar is laid out from right to left: zoombox sits against the panel's right edge,
        ' then Label2, Button2 and Button4 are each placed to the left of the one before, with
        ' scaled gaps.
        zoombox.Left = Panel2.Width - 5 * gscalex - zoombox.Width
        Label2.Left = zoombox.Left - 6 * gscalex - Label2.Width
        Button2.Left = Label2.Left - 12 * gscalex - Button2.Width
        Button4.Left = Button2.Left - 6 * gscalex - Button4.Width

        ' Only the fit entry follows the width; a fixed percentage zoom stays as chosen.
        If zoombox.SelectedIndex = 0 Then
            pdf.Zoom = Int(80 * sc) - 1
        End If
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Saves a current PDF document
        Dim pname, fnm, surnme

        Dim sfd As New SaveFileDialog
        sfd.CreatePrompt = True
        ' A printpatientid of 1 gets a fixed prefix; any other id takes the first name and surname
        ' from dlookup, joined by a space when both are present.
        If printpatientid = 1 Then
            sfd.FileName = "Ambient_" & Format(Now, "ddMMyyyy")
        Else

            pname = ""
            fnm = dlookup("firstname", "patients", "patientid = " & printpatientid)
            surnme = dlookup("surname", "patients", "patientid = " & printpatientid)
            If Not fnm = "" Then pname = fnm
            If Not surnme = "" Then
                If Not pname = "" Then
                    pname = pname & " " & surnme
                Else
                    pname = surnme
                End If
            End If
            ' When both names are empty, the suggested name is just "_" followed by the ddMMyyyy
            ' date.
            sfd.FileName = pname & "_" & Format(Now, "ddMMyyyy")
        End If
        sfd.CreatePrompt = False
        sfd.Filter = "PDF (*.pdf) |*.pdf"
        If sfd.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
                ' Copies the file at gdoc rather than writing out from the viewer, so the saved
                ' file matches the one that was opened.
                FileCopy(gdoc, sfd.FileName)
            Catch ex As Exception
                MsgBox("Error saving file", MsgBoxStyle.Exclamation, "Error Saving")
                ' Skips the success message; the dun label still restores the cursor and disposes
                ' the dialog on every path.
                GoTo dun
            End Try
            MsgBox("PDF file successfully saved", vbInformation, "Saved")
        End If
dun:
        Me.Cursor = Cursors.Default
        sfd.Dispose()

    End Sub
End Class
