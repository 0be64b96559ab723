''' <summary>
''' Builds a PDF report of one patient's non-deleted readings and saves it as
''' rep_&lt;patientid&gt;.pdf under gapppos, with the path also put in gdoc. printresults runs an
''' OleDb join of patients and readings. It then draws, top to bottom, an optional logo, a patient
''' box or a heading (depending on printtype), a site box, a readings table and an optional chart
''' image. The module field toppos carries the current vertical position between printresults and
''' addpage. addpage starts a page, resets toppos and redraws the table header when asked, so it
''' depends on the same printtype that printresults used. The flags g_pi, g_hcp, g_tr and g_gr
''' decide whether the patient text, site text, table and chart are drawn. gettextheight separately
''' estimates the height of a text block from a label's measured width.
''' </summary>
Module printbits
    ''' <summary>
    ''' Current y coordinate in PDF points, growing down the page; printresults advances it row by
    ''' row and addpage resets it to 42, so the two must run in that order on one document.
    ''' </summary>
    Dim toppos As Integer = 0
    ''' <summary>
    ''' Returns False after a query error or when no rows match, and True after EndDoc. patientid
    ''' goes straight into the SQL text and the file name. datefrom and dateto are read only when
    ''' printtype is not 1.
    ''' </summary>
    Function printresults(ByVal patientid, Optional ByVal datefrom = Nothing, Optional ByVal dateto = Nothing) As Boolean
        Dim fontname = "Arial"
        ' When the current language's uni flag is True, every text call below uses the Unicode
        ' font instead of Arial.
        Dim uni = dlookup("uni", "languages", "languageid = " & glanguageid)
        If uni = True Then fontname = "Arial Unicode MS"
        ' Cleared first so that a call that returns False leaves gdoc empty rather than pointing
        ' at an older report.
        gdoc = ""
        Cursor.Current = Cursors.WaitCursor
        Dim pdf As New PDFCreatorPilot3Lib.PDFDocument3
        Dim upto As Integer = 0
        Dim da As New OleDb.OleDbDataAdapter
        Dim dt As New DataTable
        Dim ds As New DataSet
        Dim oc As OleDb.OleDbCommand
        ' With printtype 1 every non-deleted reading is fetched; any other value adds the date
        ' range below. Both queries order by date and then by id, which fixes the row numbers
        ' printed in the table.
        If printtype = 1 Then
            oc = New OleDb.OleDbCommand("SELECT patients.title, patients.surname, patients.firstname, patients.addr1, patients.addr2, patients.addr3, patients.addr4, patients.addr5, patients.postcode, patients.sex, patients.patientno, patients.dob, readings.readingdate, readings.readingid, readings.ppm, readings.cohb, readings.deleted, patients.patientid, readings.testtype FROM patients INNER JOIN readings ON patients.patientid = readings.patientid WHERE readings.deleted = 0 And patients.patientid = " & patientid & " ORDER BY readings.readingdate, readings.readingid", dbconn)
        Else
            ' Dates go into # literals as MM/dd/yyyy because that literal form is read month first
            ' whatever the Windows locale; the slashes are escaped so that Format keeps them
            ' whatever the locale's date separator. 00:00 to 23:59 spans whole days from datefrom
            ' to dateto.
            oc = New OleDb.OleDbCommand("SELECT patients.title, patients.surname, patients.firstname, patients.addr1, patients.addr2, patients.addr3, patients.addr4, patients.addr5, patients.postcode, patients.sex, patients.patientno, patients.dob, readings.readingdate, readings.readingid, readings.ppm, readings.cohb, readings.deleted, patients.patientid, readings.testtype FROM patients INNER JOIN readings ON patients.patientid = readings.patientid WHERE readings.deleted = 0 And patients.patientid = " & patientid & " and readings.readingdate between #" & Format(CDate(datefrom), "MM\/dd\/yyyy") & " 00:00# and #" & Format(CDate(dateto), "MM\/dd\/yyyy") & " 23:59# ORDER BY readings.readingdate, readings.readingid", dbconn)
        End If
        oc.CommandType = CommandType.Text
        da.SelectCommand = oc
        Try
            ' A failed Fill shows the provider message, restores the cursor, releases the command,
            ' dataset and adapter, and reports False.
            da.Fill(ds)
        Catch oEX As OleDb.OleDbException
            MessageBox.Show("An error occured producing the report, the raw error message follows:" & vbCrLf & vbCrLf & oEX.Message, "Error")
            Cursor.Current = Cursors.Default
            oc.Dispose()
            ds.Dispose()
            ds = Nothing
            da.Dispose()
            da = Nothing
            Return False
        End Try
        dt = ds.Tables(0)
        ' No matching readings gives False with no message and no file written.
        If dt.Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            Return False
        End If
        Dim dr As DataRow
        ' The first row supplies the patient details; every row carries the same patient fields
        ' because the query is filtered to one patientid.
        dr = dt.Rows(0)
        Try
            ' Removes the previous report for this patient; the error from a missing file is
            ' swallowed, so the first run works.
            Kill(gapppos & "\rep_" & patientid & ".pdf")
        Catch ex As Exception
        End Try
        pdf.StartEngine("licensee@company.example", "YOUR-LICENSE-KEY")
        pdf.DocumentInfo_CreationDate = Now
        ' The same path goes to the PDF writer and to gdoc, so callers can open the file once True
        ' is returned.
        pdf.FileName = gapppos & "\rep_" & patientid & ".pdf"
        gdoc = gapppos & "\rep_" & patientid & ".pdf"
        pdf.DocumentInfo_Title = "Patient Results"
        pdf.AutoLaunch = False
        pdf.BeginDoc()
        With pdf
            ' The logo file name is read from siteinfo and resolved under getdatapath(); an empty
            ' value skips the logo, and upto then stays 0.
            If dlookup("logo", "siteinfo") <> "" Then
                Dim idx = .AddImageFromFilename(getdatapath() & dlookup("logo", "siteinfo"))
                Dim pw As Object
                Dim ph As Object
                Dim pos As Object
                ' pw is a divisor that fits the logo inside 510 wide by 120 high, keeping its
                ' aspect ratio. For a 600x200 image, width gives 600/510≈1.18, but 200/1.18≈170 is
                ' over 120, so pw becomes 200/120≈1.67 and the image is shown at 360x120.
                If .GetImageHeight(idx) > .GetImageWidth(idx) Then
                    pw = 1
                    If .GetImageHeight(idx) > 120 Then pw = .GetImageHeight(idx) / 120
                    If .GetImageWidth(idx) / pw > 510 Then pw = .GetImageWidth(idx) / 510
                Else
                    If .GetImageWidth(idx) > .GetImageHeight(idx) Then
                        pw = 1
                        If .GetImageWidth(idx) > 510 Then pw = .GetImageWidth(idx) / 510
                        If .GetImageHeight(idx) / pw > 120 Then pw = .GetImageHeight(idx) / 120
                    Else
                        ' A square image needs only the height test, because a side of at most 120
                        ' also satisfies the 510 width limit.
                        pw = 1
                        If .GetImageHeight(idx) > 120 Then pw = .GetImageHeight(idx) / 120
                    End If
                End If
                ph = .GetImageHeight(idx) / pw
                pos = .GetImageWidth(idx) / pw
                ' Centres the logo on x = 298: a 360-wide image gets 255 - 180 + 43 = 118 and
                ' spans 118 to 478.
                pos = (255 - (pos / 2)) + 43
                .PDFPAGE_ShowImage(idx, pos, 42, .GetImageWidth(idx) / pw, ph, 0)
                ' upto is the logo's bottom edge, and every later section is shifted down by it.
                ' With a 120-high logo, upto = 162 and both boxes start at y = 204.
                upto = ph + 42
            End If
            If printtype = 1 Then
                .PDFPAGE_SetLineWidth(1)
                ' The -68 offsets put the box top at 42 + upto, level with the site box. With no
                ' logo it spans y 42 to 152.
                .PDFPAGE_Rectangle(42, 110 + upto - 68, 290, 220 + upto - 68)
                .PDFPAGE_Stroke()
                If g_pi = True Then
                    .PDFPAGE_SetGrayFill(0)
                    ' A white strip from y 40 to 48 covers the box's top border where the caption
                    ' goes, so the caption appears to sit in a gap in the line.
                    .PDFPAGE_SetRGBColorFill(1, 1, 1)
                    .PDFPAGE_Rectangle(126, 108 + upto - 68, 206, 116 + upto - 68)
                    .PDFPAGE_Fill()
                    .PDFPAGE_SetRGBColorFill(0, 0, 0)
                    .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                    .PDFPAGE_UnicodeTextBox(126, 104 + upto - 68, 206, 116 + upto - 68, getmsg(206), PDFCreatorPilot3Lib.TxHorJust.txCenter, PDFCreatorPilot3Lib.TxVertJust.txTop)
                    .PDFPAGE_SetActiveFont(fontname, False, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                    Dim name As String = ""
                    ' If firstname is null the name starts with a space before the surname.
                    If Not IsDBNull(dr("firstname")) Then name = dr("firstname")
                    If Not IsDBNull(dr("surname")) Then name = name & " " & dr("surname")
                    .PDFPAGE_UnicodeTextBox(44, 112 + upto - 68, 204, 124 + upto - 68, name, PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("patientno")) Then .PDFPAGE_UnicodeTextBox(204, 112 + upto - 68, 288, 126 + upto - 68, "ID: " & dr("patientno"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("addr1")) Then .PDFPAGE_UnicodeTextBox(44, 124 + upto - 68, 204, 140 + upto - 68, dr("addr1"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("sex")) Then .PDFPAGE_UnicodeTextBox(204, 124 + upto - 68, 288, 140 + upto - 68, StrConv(dr("sex"), VbStrConv.ProperCase), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("addr2")) Then .PDFPAGE_UnicodeTextBox(44, 138 + upto - 68, 204, 154 + upto - 68, dr("addr2"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    ' "short date" follows the machine's regional settings, so the printed date
                    ' order varies by locale.
                    If Not IsDBNull(dr("dob")) Then .PDFPAGE_UnicodeTextBox(204, 138 + upto - 68, 288, 154 + upto - 68, Format(dr("dob"), "short date"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("addr3")) Then .PDFPAGE_UnicodeTextBox(44, 152 + upto - 68, 288, 168 + upto - 68, dr("addr3"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("addr4")) Then .PDFPAGE_UnicodeTextBox(44, 166 + upto - 68, 288, 182 + upto - 68, dr("addr4"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("addr5")) Then .PDFPAGE_UnicodeTextBox(44, 180 + upto - 68, 288, 196 + upto - 68, dr("addr5"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                    If Not IsDBNull(dr("postcode")) Then .PDFPAGE_UnicodeTextBox(44, 194 + upto - 68, 288, 210 + upto - 68, dr("postcode"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                End If
            Else
                ' Without a patient box, only a bold heading is drawn across the same width and
                ' position.
                .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                .PDFPAGE_UnicodeTextBox(42, 104 + upto - 68, 290, 116 + upto - 68, getmsg(282), PDFCreatorPilot3Lib.TxHorJust.txCenter, PDFCreatorPilot3Lib.TxVertJust.txTop)
            End If
            ' The site box border is drawn whether or not g_hcp is set; only its caption and text
            ' depend on the flag.
            .PDFPAGE_Rectangle(314, 42 + upto, 552, 134 + upto)
            .PDFPAGE_Stroke()
            If g_hcp = True Then
                .PDFPAGE_SetGrayFill(0)
                .PDFPAGE_SetRGBColorFill(1, 1, 1)
                ' Same white-gap technique as the patient box: the strip from 32 to 50 straddles
                ' the border at 42.
                .PDFPAGE_Rectangle(372, 32 + upto, 504, 50 + upto)
                .PDFPAGE_Fill()
                .PDFPAGE_SetRGBColorFill(0, 0, 0)
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                .PDFPAGE_UnicodeTextBox(378, 36 + upto, 498, 50 + upto, getmsg(207), PDFCreatorPilot3Lib.TxHorJust.txCenter, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_SetActiveFont(fontname, False, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                ' Each siteinfo field is looked up twice, once to test for empty and once to
                ' print. Rows have fixed positions, so a missing field leaves a blank line.
                If dlookup("surgery", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 44 + upto, 550, 60 + upto, dlookup("surgery", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("addr1", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 58 + upto, 550, 74 + upto, dlookup("addr1", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("addr2", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 72 + upto, 550, 88 + upto, dlookup("addr2", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("addr3", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 86 + upto, 550, 102 + upto, dlookup("addr3", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                ' addr4 and postcode stop at x 450 so that telephone and fax can share their rows,
                ' right-aligned from 450 to 552.
                If dlookup("addr4", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 100 + upto, 450, 116 + upto, dlookup("addr4", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("telno", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(450, 100 + upto, 550, 116 + upto, getmsg(77) & " " & dlookup("telno", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txRight, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("postcode", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(316, 114 + upto, 450, 130 + upto, dlookup("postcode", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txCenter)
                If dlookup("faxno", "siteinfo") <> "" Then .PDFPAGE_UnicodeTextBox(450, 114 + upto, 550, 130 + upto, getmsg(78) & " " & dlookup("faxno", "siteinfo"), PDFCreatorPilot3Lib.TxHorJust.txRight, PDFCreatorPilot3Lib.TxVertJust.txCenter)
            End If
            ' 160 - 58 = 102, and the step below adds 50 + 14, so the table starts at 166 + upto.
            ' With no logo that is y = 166.
            toppos = 160 + upto - 58
            .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
            toppos = toppos + 50 + 14
            ' Column edges are at x 42, 92, 256, 320 and 384; printtype 1 adds a test type column
            ' that ends at 484.
            If g_tr = True Then
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(42, toppos)
                If printtype = 2 Then
                    .PDFPAGE_LineTo(384, toppos)
                Else
                    .PDFPAGE_LineTo(484, toppos)
                End If
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(42, toppos)
                .PDFPAGE_LineTo(42, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(92, toppos)
                .PDFPAGE_LineTo(92, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(256, toppos)
                .PDFPAGE_LineTo(256, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(320, toppos)
                .PDFPAGE_LineTo(320, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(384, toppos)
                .PDFPAGE_LineTo(384, toppos + 16)
                .PDFPAGE_Stroke()
                If printtype = 1 Then
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(484, toppos)
                    .PDFPAGE_LineTo(484, toppos + 16)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_UnicodeTextBox(386, toppos + 2, 484, toppos + 16, Replace(getmsg(294), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                End If
                ' Colons are stripped from the message text so it can serve as a column header.
                .PDFPAGE_UnicodeTextBox(44, toppos + 2, 92, toppos + 16, Replace(getmsg(296), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(94, toppos + 2, 254, toppos + 16, Replace(getmsg(295), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(258, toppos + 2, 318, toppos + 16, Replace(getmsg(297), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(322, toppos + 2, 382, toppos + 16, Replace(getmsg(298), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                ' The header row is 16 high, so the first data row starts 16 below the header's
                ' top line.
                toppos += 16
                Dim row As Integer = 0
                Dim r As Integer = 0
                ' dr is reused as the loop variable, and r numbers the rows from 1 across all
                ' pages.
                For Each dr In dt.Rows
                    r = r + 1
                    ' Every row is a fixed 16 high; wrapped or long values are not measured.
                    Dim tp As Object = 16
                    ' A row whose bottom would pass 805 moves to a new page. addpage redraws the
                    ' header and leaves toppos at 58, and row restarts so that page's first top
                    ' line is black.
                    If toppos + tp > 805 Then
                        addpage("results", pdf, fontname)
                        row = 0
                    End If
                    row = row + 1
                    ' The first row's top line coincides with the header's bottom border, so it
                    ' stays black; later separators are mid-grey.
                    If row > 1 Then
                        .PDFPAGE_SetRGBColor(0.5, 0.5, 0.5)
                    Else
                        .PDFPAGE_SetRGBColor(0, 0, 0)
                    End If
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(42, toppos)
                    If printtype = 2 Then
                        .PDFPAGE_LineTo(384, toppos)
                    Else
                        .PDFPAGE_LineTo(484, toppos)
                    End If
                    .PDFPAGE_Stroke()
                    ' The stroke colour goes back to black before the text and vertical lines are
                    ' drawn.
                    .PDFPAGE_SetRGBColor(0, 0, 0)
                    .PDFPAGE_SetActiveFont(fontname, False, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                    .PDFPAGE_UnicodeTextBox(44, toppos + 2, 94, toppos + tp, r, PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                    If Not IsDBNull(dr("readingdate")) Then .PDFPAGE_UnicodeTextBox(94, toppos + 2, 254, toppos + tp, dr("readingdate"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                    If Not IsDBNull(dr("ppm")) Then .PDFPAGE_UnicodeTextBox(258, toppos + 2, 318, toppos + tp, dr("ppm"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                    If Not IsDBNull(dr("cohb")) Then .PDFPAGE_UnicodeTextBox(322, toppos + 2, 382, toppos + tp, dr("cohb"), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(42, toppos)
                    .PDFPAGE_LineTo(42, toppos + tp)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(92, toppos)
                    .PDFPAGE_LineTo(92, toppos + tp)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(256, toppos)
                    .PDFPAGE_LineTo(256, toppos + tp)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(320, toppos)
                    .PDFPAGE_LineTo(320, toppos + tp)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(384, toppos)
                    .PDFPAGE_LineTo(384, toppos + tp)
                    .PDFPAGE_Stroke()
                    If printtype = 1 Then
                        .PDFPAGE_SetLineWidth(1)
                        .PDFPAGE_MoveTo(484, toppos)
                        .PDFPAGE_LineTo(484, toppos + tp)
                        .PDFPAGE_Stroke()
                        If Not IsDBNull(dr("testtype")) Then
                            ' testtype 1 prints getmsg(299), and any other non-null value prints
                            ' getmsg(300); a null leaves the cell empty.
                            If dr("testtype") = 1 Then
                                .PDFPAGE_UnicodeTextBox(386, toppos + 2, 482, toppos + tp, getmsg(299), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                            Else
                                .PDFPAGE_UnicodeTextBox(386, toppos + 2, 482, toppos + tp, getmsg(300), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                            End If
                        End If
                    End If
                    toppos += tp
                Next
                ' Closes the table with a bottom line at the last row's lower edge, black because
                ' the colour was reset in the loop.
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(42, toppos)
                If printtype = 2 Then
                    .PDFPAGE_LineTo(384, toppos)
                Else
                    .PDFPAGE_LineTo(484, toppos)
                End If
                .PDFPAGE_Stroke()
            End If
            If g_gr = True Then
                toppos += 10
                ' chart.bmp is read from gapppos, so it must already exist there when g_gr is set.
                Dim idx = .AddImageFromFilename(gapppos & "\chart.bmp")
                ' If the chart would pass 805 it goes on a fresh page without a table header,
                ' since whereat is Nothing, and toppos becomes 42.
                If toppos + .GetImageHeight(idx) > 805 Then addpage(Nothing, pdf, fontname)
                .PDFPAGE_ShowImage(idx, 43, toppos + 1, .GetImageWidth(idx), .GetImageHeight(idx), 0)
                ' The frame runs from toppos to 20 points above the image's bottom edge.
                .PDFPAGE_Rectangle(42, toppos, 552, toppos + .GetImageHeight(idx) - 20)
                .PDFPAGE_Stroke()
                ' toppos moves 10 below the image, and both labels below are placed relative to
                ' this new value, inside the image area.
                toppos += .GetImageHeight(idx) + 10
                .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                ' The label uses the same message as the table's fourth column header and sits 120
                ' above the new toppos near the chart's left edge.
                .PDFPAGE_UnicodeTextOut(70, toppos - 120, 90, getmsg(297))
                ' This label is centred between x 102 and the image's right edge, in the 56 points
                ' above toppos.
                .PDFPAGE_UnicodeTextBox(102, toppos - 56, .GetImageWidth(idx) + 42, toppos, getmsg(301), PDFCreatorPilot3Lib.TxHorJust.txCenter, PDFCreatorPilot3Lib.TxVertJust.txTop)
                toppos -= 5
                toppos -= 10
            End If
            ' Finishes the document opened by BeginDoc; AutoLaunch was set to False, so nothing
            ' opens it here.
            .EndDoc()
        End With
        ' Records the patient of the last report produced; this is set only on the success path.
        printpatientid = patientid
        Return True
    End Function
    ''' <summary>
    ''' Lines are Int(measured width / (width * 1.36)) + 1, since gscalex cancels when non-zero; one
    ''' line is added per vbCrLf, then the total is multiplied by 14. Example: 300 measured with
    ''' width 100 gives 2.2, then 3 lines, plus one break, 4 × 14 = 56.
    ''' </summary>
    Function gettextheight(ByVal textin, ByVal width) As Integer
        Dim tsz As New textsize
        Dim lb As Label = tsz.Label1
        ' Measures with Label1's font on a new textsize instance, so a change to that label's font
        ' changes every height.
        Dim mygraph As Graphics = lb.CreateGraphics
        Dim strSizeF As SizeF = mygraph.MeasureString(textin, lb.Font)
        Dim ht = ((strSizeF.Width * gscalex) / ((width * 1.36) * gscalex))
        ht = Int(ht + 1)
        Dim myRegex1 As New Text.RegularExpressions.Regex(vbCrLf)
        gettextheight = (ht + myRegex1.Matches(textin).Count) * 14
        ' The label, graphics and form are created per call and released here.
        lb.Dispose()
        mygraph.Dispose()
        tsz.Dispose()
    End Function
    ''' <summary>
    ''' Only whereat "results" redraws the table header; any other value, including Nothing from the
    ''' chart step, just starts a blank page.
    ''' </summary>
    Sub addpage(ByVal whereat As String, ByVal pdf As PDFCreatorPilot3Lib.PDFDocument3, ByVal fontname As String)
        With pdf
            .NewPage()
            ' Makes the new page current so that later drawing calls land on it rather than on an
            ' earlier page.
            .SetCurrentPage(pdf.PageCount)
            ' New pages have no logo or boxes, so content restarts at the 42-point top margin.
            toppos = 42
            If whereat = "results" Then
                ' The same header row as on the first page, so the columns line up with the rows.
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(42, toppos)
                .PDFPAGE_LineTo(If(printtype = 2, 384, 484), toppos)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(42, toppos)
                .PDFPAGE_LineTo(42, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(92, toppos)
                .PDFPAGE_LineTo(92, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(256, toppos)
                .PDFPAGE_LineTo(256, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(320, toppos)
                .PDFPAGE_LineTo(320, toppos + 16)
                .PDFPAGE_Stroke()
                .PDFPAGE_SetLineWidth(1)
                .PDFPAGE_MoveTo(384, toppos)
                .PDFPAGE_LineTo(384, toppos + 16)
                .PDFPAGE_Stroke()
                ' The bold font stays active after the header; the row loop sets the regular font
                ' before each row's text.
                .PDFPAGE_SetActiveFont(fontname, True, False, False, False, 10, PDFCreatorPilot3Lib.TxFontCharset.charsetDEFAULT_CHARSET)
                If printtype = 1 Then
                    .PDFPAGE_SetLineWidth(1)
                    .PDFPAGE_MoveTo(484, toppos)
                    .PDFPAGE_LineTo(484, toppos + 16)
                    .PDFPAGE_Stroke()
                    .PDFPAGE_UnicodeTextBox(386, toppos + 2, 484, toppos + 16, Replace(getmsg(294), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                End If
                .PDFPAGE_UnicodeTextBox(44, toppos + 2, 92, toppos + 16, Replace(getmsg(296), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(94, toppos + 2, 254, toppos + 16, Replace(getmsg(295), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(258, toppos + 2, 318, toppos + 16, Replace(getmsg(297), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                .PDFPAGE_UnicodeTextBox(322, toppos + 2, 382, toppos + 16, Replace(getmsg(298), ":", ""), PDFCreatorPilot3Lib.TxHorJust.txLeft, PDFCreatorPilot3Lib.TxVertJust.txTop)
                ' Leaves toppos at 58, the top of the first data row on this page.
                toppos += 16
            End If
        End With
    End Sub
End Module
