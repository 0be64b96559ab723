''' <summary>
''' The patients screen (Menu > Add/Edit Patient), its report and its Excel export: one test a job,
''' run through the program's forms on patients and readings each test enters, then the rules those
''' jobs rest on.
''' </summary>
Public Class PatientTests
    Implements IDisposable

    ''' <summary>The main window is shown as at start; FreshApp, not its load timer, opens the data.</summary>
    Public Sub New()
        Dim ow = Elvavik.My.MyProject.Forms.outerwin
        If Not ow.Visible Then ow.Show() : ow.loadtimer.Enabled = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Array.ForEach(Elvavik.My.MyProject.Forms.outerwin.MdiChildren, Sub(c) c.Dispose())
        g_hcp = True : g_pi = True : g_tr = True : g_gr = True : printtype = 1 : gdoc = ""
    End Sub

    ' ---- helpers ----
    ''' <summary>
    ''' Runs SQL with ? parameters through the OleDb stand-in (its types share System.Data's names,
    ''' so they are taken from the connection's assembly); a SELECT returns its rows.
    ''' </summary>
    Private Function Query(ByVal sql As String, ParamArray values() As Object) As DataTable
        Dim asm = dbconn.GetType().Assembly, t As New DataTable
        Dim c As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbCommand"), sql, dbconn)
        Array.ForEach(values, Sub(v) c.Parameters.AddWithValue("?", v))
        If Not sql.StartsWith("SELECT") Then c.ExecuteNonQuery() : Return t
        Dim da As Object = Activator.CreateInstance(asm.GetType("System.Data.OleDb.OleDbDataAdapter"))
        da.SelectCommand = c : da.Fill(t)
        Return t
    End Function

    Private Function AddPatient(ByVal first As String, ByVal surname As String, ByVal addr1 As String, ByVal patientno As String) As Long
        Query("INSERT INTO patients(firstname, surname, addr1, patientno, sex, dob) VALUES (?, ?, ?, ?, ?, ?)", first, surname, addr1, patientno, "Female", #4/3/1968#)
        Return Query("SELECT max(patientid) FROM patients").Rows(0)(0)
    End Function

    ''' <summary>One reading a day from 1 September 2026 for each ppm given.</summary>
    Private Sub AddReadings(ByVal patientid As Long, ParamArray ppms() As Integer)
        Dim n = Query("SELECT readingid FROM readings WHERE patientid = ?", patientid).Rows.Count
        For Each p In ppms
            Query("INSERT INTO readings(patientid, readingdate, ppm, cohb, deleted, testtype) VALUES (?, ?, ?, ?, 0, 1)", patientid, #9/1/2026 9:00:00 AM#.AddDays(n), p, CDbl(getcohb(p)))
            n += 1
        Next
    End Sub

    ''' <summary>Menu > Add/Edit Patient, answering the demo notice.</summary>
    Private Function OpenFront() As front
        Answer(DialogResult.OK)
        Elvavik.My.MyProject.Forms.outerwin.showfront()
        Assert.StartsWith("DEMO VERSION", Seen.Last())
        Return frontfrm
    End Function

    Private Function Listed(ByVal f As front) As String()
        Return f.custlist.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(2).Value)).ToArray()
    End Function

    ''' <summary>Raises a control's event as a mouse click would, through its protected On... method.</summary>
    Private Sub Raise(ByVal target As Control, ByVal declaring As Type, ByVal method As String, ByVal e As EventArgs)
        declaring.GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, {e})
    End Sub

    Private Sub ClickRow(ByVal f As front, ByVal row As Integer)
        Raise(f.custlist, GetType(DataGridView), "OnCellClick", New DataGridViewCellEventArgs(1, row))
    End Sub

    ''' <summary>Acts on a modal form of type T once it shows.</summary>
    Private Sub WhenShown(Of T As Form)(ByVal act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim frm = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If frm IsNot Nothing Then tm.Dispose() : act(frm)
                            End Sub
        tm.Start()
    End Sub

    Private Function PageCount(ByVal file As String) As Integer
        Using s As New IO.FileStream(file, IO.FileMode.Open, IO.FileAccess.Read)
            Dim d As New O2S.Components.PDFView4NET.PDFDocument(Nothing)
            d.Load(s)
            Return d.Pages.Count
        End Using
    End Function

    ' ---- jobs ----
    <Fact>
    Public Sub ListShowsPatientsBySurnameFiltersClearsAndFillsFormFromRow()
        FreshApp()
        AddPatient("Isla", "Fairweather", "9 Shore Street", "P-1003")
        AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Query("UPDATE patients SET deleted = -1 WHERE patientid = ?", AddPatient("Old", "Aaronson", "1 Gone Road", "P-0001"))
        AddPatient("Morag", "Fairbairn", "12 Harbour Row", "P-1001")
        Dim f = OpenFront()
        Dim filter = Function(surname As String, no As String)
                         f.filter_surname.Text = surname : f.filter_patientno.Text = no
                         f.Button1.PerformClick()
                         Return Listed(f)
                     End Function
        Assert.Equal({"Fairbairn", "Fairweather", "MacLeod"}, Listed(f))
        Assert.Equal({"Fairbairn", "Fairweather"}, filter("FAIR", ""))
        Assert.Empty(filter("", "P-100"))
        Assert.Equal({"MacLeod"}, filter("", "P-1002"))
        f.Button3.PerformClick()
        Assert.Equal({"Fairbairn", "Fairweather", "MacLeod"}, Listed(f))
        ClickRow(f, 1)
        Assert.Equal({"Isla", "Fairweather", "9 Shore Street", "P-1003", "Female", "03/04/1968"}, {f.firstname.Text, f.surname.Text, f.addr1.Text, f.patientno.Text, f.sex.Text, f.dob.Text})
        Assert.True(f.Button4.Visible AndAlso f.Button6.Visible)
    End Sub

    <Fact>
    Public Sub SaveInsertsNewPatientThenUpdatesIt()
        FreshApp()
        Dim f = OpenFront()
        f.title.Text = "Mrs" : f.firstname.Text = "Morag" : f.surname.Text = "Fairbairn" : f.addr1.Text = "12 Harbour Row"
        f.postcode.Text = "KW16 3AA" : f.sex.SelectedItem = "Female" : f.dob.Value = #4/3/1968# : f.patientno.Text = "P-1001"
        f.Button2.PerformClick()
        Dim sel = "SELECT patientid, title, firstname, surname, addr1, addr2, postcode, sex, patientno, dob FROM patients WHERE deleted = 0"
        Dim r = Query(sel).Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Mrs", "Morag", "Fairbairn", "12 Harbour Row", "KW16 3AA", "Female", "P-1001"}, {r("title"), r("firstname"), r("surname"), r("addr1"), r("postcode"), r("sex"), r("patientno")})
        Assert.Equal(#4/3/1968#, r("dob"))
        Assert.Equal({"", "Fairbairn"}, {f.surname.Text, Listed(f).Single()})
        ClickRow(f, 0)
        f.addr2.Text = "Stromness"
        f.Button2.PerformClick()
        Dim r2 = Query(sel).Rows.Cast(Of DataRow).Single()
        Assert.Equal({r("patientid"), "Stromness", "Fairbairn"}, {r2("patientid"), r2("addr2"), r2("surname")})
    End Sub

    <Fact>
    Public Sub UnsavedEditAsksBeforeLeavingThePatientOrClosing()
        FreshApp()
        AddPatient("Morag", "Fairbairn", "12 Harbour Row", "P-1001")
        AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Dim addr1 = Function(s As String) Query("SELECT addr1 FROM patients WHERE surname = ?", s).Rows(0)(0)
        Dim f = OpenFront()
        ClickRow(f, 0)
        f.addr1.Text = "13 Harbour Row"
        Answer(DialogResult.No)
        ClickRow(f, 1)
        Assert.Equal({"Do you want to save the changes to the current patient?", "Angus", "12 Harbour Row"}, {Seen.Last(), f.firstname.Text, addr1("Fairbairn")})
        f.addr1.Text = "5 Kirk Lane"
        Answer(DialogResult.Yes)
        ClickRow(f, 0)
        Assert.Equal({"Morag", "5 Kirk Lane"}, {f.firstname.Text, addr1("MacLeod")})
        f.addr1.Text = "14 Harbour Row"
        Answer(DialogResult.No)
        f.Button5.PerformClick()
        Assert.Equal(4, Seen.Count)
        Assert.True(f.IsDisposed)
        Assert.Equal("12 Harbour Row", addr1("Fairbairn"))
    End Sub

    <Fact>
    Public Sub DeleteMarksPatientDeletedAndDropsItFromTheList()
        FreshApp()
        AddPatient("Morag", "Fairbairn", "12 Harbour Row", "P-1001")
        Dim id = AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Dim f = OpenFront()
        ClickRow(f, 1)
        Answer(DialogResult.No)
        f.Button4.PerformClick()
        Assert.Equal("Are you sure you want to delete this patient?", Seen.Last())
        Assert.Equal({"Fairbairn", "MacLeod"}, Listed(f))
        Answer(DialogResult.Yes)
        f.Button4.PerformClick()
        Assert.Equal(-1L, Query("SELECT deleted FROM patients WHERE patientid = ?", id).Rows(0)(0))
        Assert.Equal({"Fairbairn"}, Listed(f))
        Assert.False(f.Button4.Visible)
    End Sub

    <Fact>
    Public Sub PrintResultsGoesThroughPrintDialogToReportWithChartAndLogoInViewer()
        Dim dir = FreshApp()
        ' As at start (outerwin_Load): savechart writes chart.bmp beside the program, printresults reads it from gapppos.
        gapppos = Application.StartupPath
        AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Dim id = AddPatient("Morag", "Fairbairn", "12 Harbour Row", "P-1001")
        AddReadings(id, 28, 19, 11)
        Query("UPDATE readings SET deleted = -1 WHERE ppm = 11")
        Dim rep = IO.Path.Combine(gapppos, "rep_" & id & ".pdf")
        Dim logo = IO.Path.Combine(IO.Path.GetTempPath(), "logo-" & Guid.NewGuid().ToString("N") & ".jpg")
        Using b As New Bitmap(600, 150)
            b.Save(logo, Imaging.ImageFormat.Jpeg)
        End Using
        Dim preview = ""
        Try
            Dim f = OpenFront()
            ClickRow(f, 1)
            f.Button6.PerformClick()
            Assert.Equal("This patient has no results to be printed", Seen.Last())
            ClickRow(f, 0)
            ' Print dialog: pick a logo, clear it again, untick a box, Cancel.
            Answer(logo, DialogResult.Yes)
            WhenShown(Of printout)(Sub(p)
                                       p.Button2.PerformClick() : preview = p.preview.ImageLocation
                                       p.Button3.PerformClick() : p.hcp.Checked = False : p.Button4.PerformClick()
                                   End Sub)
            f.Button6.PerformClick()
            Assert.Equal({dir & "\" & IO.Path.GetFileName(logo), "Are you sure you want to remove the current logo?"}, {preview, Seen.Last()})
            Assert.Equal({"", "True", "False"}, {dlookup("logo", "siteinfo"), CStr(g_hcp), CStr(IO.File.Exists(rep))})
            ' The readings not deleted, in date order, once for each of the four series.
            Assert.Equal(4, f.testgraph.Series.Length)
            Assert.All(f.testgraph.Series, Sub(s) Assert.Equal({28.0F, 19.0F}, s.Cast(Of PointF).Select(Function(p) p.Y)))
            ' Pick the logo again, untick a box, Print.
            Answer(logo, DialogResult.OK)
            WhenShown(Of printout)(Sub(p)
                                       p.Button2.PerformClick() : p.hcp.Checked = False : p.Button1.PerformClick()
                                   End Sub)
            f.Button6.PerformClick()
            Assert.StartsWith("DEMO VERSION", Seen.Last())
            Assert.Equal({False, True, True, True}, {g_hcp, g_pi, g_tr, g_gr})
            ' The logo the dialog copied to the data folder and the chart are both in the report.
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(IO.File.ReadAllText(rep), "/Subtype\s*/Image").Count)
            Assert.Equal({"Page 1 of 1", gapppos & "\rep_" & id & ".pdf"}, {pdf.pagenolab.Text, gdoc})
        Finally
            IO.File.Delete(rep)
            IO.File.Delete(logo)
            ' libgdiplus wrote the chart under the literal name "...\chart.bmp", which managed calls map away.
            Diagnostics.Process.Start("rm", "-f """ & Application.StartupPath & "\chart.bmp""").WaitForExit()
        End Try
    End Sub

    ''' <summary>A patient with 45 readings: a two-page report without chart, opened in the viewer.</summary>
    Private Function OpenLongReport() As showdoc
        Dim id = AddPatient("Isla", "Fairweather", "9 Shore Street", "P-1003")
        AddReadings(id, Enumerable.Range(1, 45).ToArray())
        g_gr = False
        Assert.True(printresults(id))
        Answer(DialogResult.OK)
        Elvavik.My.MyProject.Forms.outerwin.showpdf()
        Return pdf
    End Function

    <Fact>
    Public Sub ViewerPagesZoomsSavesACopyAndCloses()
        Dim dir = FreshApp()
        Dim v = OpenLongReport()
        Dim label = Function(b As Button)
                        b.PerformClick()
                        Return v.pagenolab.Text
                    End Function
        Assert.Equal({"Page 1 of 2", "Page 2 of 2", "Page 2 of 2", "Page 1 of 2", "Page 2 of 2", "Page 1 of 2"},
                     {v.pagenolab.Text, label(v.Button6), label(v.Button6), label(v.Button5), label(v.Button8), label(v.Button7)})
        v.zoombox.SelectedItem = "150%"
        Assert.Equal(150, v.pdf.Zoom)
        v.zoombox.SelectedIndex = 0
        Assert.Equal(Int(80 * (v.Width / 699)) - 1, v.pdf.Zoom)
        Dim copy = IO.Path.Combine(dir, "Isla copy.pdf")
        Answer(copy, DialogResult.OK)
        v.Button4.PerformClick()
        Assert.Equal("PDF file successfully saved", Seen.Last())
        Assert.Equal(IO.File.ReadAllBytes(gdoc), IO.File.ReadAllBytes(copy))
        v.Button3.PerformClick()
        Assert.True(v.IsDisposed)
        Assert.Equal({Nothing, "0"}, {gdoc, CStr(formsopen)})
    End Sub

    <Fact>
    Public Sub ViewerPrintsThroughLpAndShowsItsMessageWhenLpFails()
        Dim dir = FreshApp()
        ' An lp on PATH that keeps its arguments and the file it is given, and exits with LP_EXIT.
        Dim path = OnPath(dir, "lp", "cd """ & dir & """ && echo ""$@"" > lp-args" & vbLf &
                                     "for a in ""$@""; do f=""$a""; done; cp ""$f"" printed.pdf" & vbLf & "exit ${LP_EXIT:-0}")
        ' What a print gives: the message it showed, else the pages lp was handed.
        Dim print = Function(act As Action, lpExit As String)
                        Environment.SetEnvironmentVariable("LP_EXIT", lpExit)
                        IO.File.Delete(dir & "/printed.pdf")
                        Dim shown = Seen.Count
                        act()
                        Return If(Seen.Count > shown, Seen.Last(), PageCount(dir & "/printed.pdf") & " pages")
                    End Function
        Try
            Dim v = OpenLongReport()
            Dim menu = v.ContextMenuStrip1.Items
            ' Print and the right-click list are there only when a printer is installed.
            Assert.Equal({menu.Count > 0, menu.Count > 0}, {Printing.PrinterSettings.InstalledPrinters.Count > 0, v.Button2.Enabled})
            ' A printer picked from the right-click list (Mono's printing takes no name CUPS does not list).
            If menu.Count > 0 Then
                Dim pick = Sub() Raise(v.ContextMenuStrip1, GetType(ToolStrip), "OnItemClicked", New ToolStripItemClickedEventArgs(menu(0)))
                Assert.Equal("2 pages", print(pick, "0"))
                Assert.StartsWith("-d " & menu(0).Text.Substring(9) & " /", IO.File.ReadAllText(dir & "/lp-args"))
                Assert.Equal("Error printing, please check the selected printer is correctly installed and is ready for use", print(pick, "1"))
            End If
            ' The default printer, with Print enabled as showdoc_Load leaves it when a printer is installed.
            v.Button2.Enabled = True
            Assert.Equal("2 pages", print(AddressOf v.Button2.PerformClick, "0"))
            Assert.Equal("Error printing, please check you have a default printer installed and it is ready for use", print(AddressOf v.Button2.PerformClick, "1"))
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
            Environment.SetEnvironmentVariable("LP_EXIT", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub ExcelExportSavesTheReadingsNotDeletedAndOpensThemOrSaysThereAreNone()
        Dim dir = FreshApp()
        ' An xdg-open on PATH (stubs/Process.vb hands it the export) that renames what it is given.
        Dim path = OnPath(dir, "xdg-open", "mv ""$1"" ""$1.opened""")
        AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Dim id = AddPatient("Morag", "Fairbairn", "12 Harbour Row", "P-1001")
        AddReadings(id, 18, 10, 25)
        Query("UPDATE readings SET testtype = 2 WHERE ppm = 18")
        Query("UPDATE readings SET deleted = -1 WHERE ppm = 25")
        Try
            Dim f = OpenFront()
            ClickRow(f, 1)
            Answer(dir & "/macleod.xls")
            f.Button7.PerformClick()
            Assert.Equal({"Select Filename For Exported Excel File", "This patient has no results to be printed"}, Seen.Skip(1))
            Assert.False(IO.File.Exists(dir & "/macleod.xls"))
            ClickRow(f, 0)
            Answer(dir & "/fairbairn.xls")
            f.Button7.PerformClick()
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Dim file = dir & "/fairbairn.xls.opened", waited = Diagnostics.Stopwatch.StartNew()
        Do Until IO.File.Exists(file) OrElse waited.ElapsedMilliseconds > 10000
            Threading.Thread.Sleep(50)
        Loop
        Dim sheet As NPOI.SS.UserModel.ISheet
        Using s = IO.File.OpenRead(file)
            sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(s).GetSheetAt(0)
        End Using
        Dim row = Function(r As Integer) String.Join("|", sheet.GetRow(r).Cells.Select(
            Function(c) If(c.CellType = NPOI.SS.UserModel.CellType.String, c.StringCellValue,
                        If(NPOI.SS.UserModel.DateUtil.IsCellDateFormatted(c), NPOI.SS.UserModel.DateUtil.GetJavaDate(c.NumericCellValue).ToString("yyyy-MM-dd HH:mm"),
                           c.NumericCellValue.ToString(Globalization.CultureInfo.InvariantCulture)))))
        Assert.Equal({"Patient: Morag Fairbairn", "No|Date / Time|PPM|%COHb|Test Type", "0|2026-09-01 09:00|18|3.5|Breath Test", "1|2026-09-02 09:00|10|2.2|Face Mask"}, {row(1), row(3), row(4), row(5)})
        Assert.Null(sheet.GetRow(6))                       ' the deleted reading is left out
    End Sub

    ' ---- rules ----
    <Fact>
    Public Sub SsqlQuotesTextFormatsDatesAndGivesNullForBlanks()
        Assert.Equal({"'O''Brien'", "'1968-04-03'", "'2026-11-02 09:15:00'", "1.5", "True", "False"},
                     {ssql("O'Brien", "text"), ssql("03/04/1968", "date"), ssql(#11/2/2026 9:15:00 AM#, "datetime"), ssql("1,5", "num"), ssql(1, "sqlbool"), ssql(0, "sqlbool")})
        Assert.Equal({"null", "null", "null"}, {ssql("   ", "text"), ssql(DBNull.Value, "text"), ssql("n/a", "date")})
    End Sub

    <Fact>
    Public Sub AddToAnyAndAddToexactBuildTheFilterCriteria()
        FreshApp()
        AddPatient("Siobhan", "O'Neil", "2 Pier Road", "P-1'2")
        AddPatient("Sean", "Neilson", "3 Pier Road", "P-12")
        argcount = 0 : mycriteria = ""
        AddToAny("", "surname") : AddToexact("  ", "patientno")
        Assert.Equal({"", "0"}, {mycriteria, CStr(argcount)})
        AddToAny("NEIL", "surname")
        Assert.Equal("surname like ""%NEIL%""", mycriteria)
        AddToexact("P-1'2", "patientno")
        Assert.Equal({"surname like ""%NEIL%"" and patientno = 'P-1''2'", "2"}, {mycriteria, CStr(argcount)})
        Assert.Equal("O'Neil", Query("SELECT surname FROM patients WHERE " & mycriteria).Rows.Cast(Of DataRow).Single()(0))
    End Sub

    <Fact>
    Public Sub GetcohbAndGetppmConvertBetweenPpmAndCohb()
        ' 92 is the first ppm on the second formula, which gives 15.3 where the first gives 15.4.
        Assert.Equal({"0", "5.1", "15.3", ""}, {getcohb(0), getcohb(28), getcohb(92), getcohb("")})
        ' getppm takes %COHb in tenths.
        Assert.Equal({0, 27, 126, 0, 0}, {getppm(0), getppm(51), getppm(200), getppm(5), getppm("")})
    End Sub

    <Fact>
    Public Sub SaveitNeedsANameAnAddressAndABirthDateBeforeToday()
        FreshApp()
        Dim f = OpenFront()
        Dim saved = Function() Query("SELECT patientid FROM patients WHERE deleted = 0").Rows.Count
        For Each c In {Tuple.Create("", " ", "1 High Street", -1, "You must enter either a first name or a surname"),
                       Tuple.Create("Ann", "", " ", -1, "You must enter an address"),
                       Tuple.Create("", "Ross", "1 High Street", 0, "Date of birth must be before today")}
            f.firstname.Text = c.Item1 : f.surname.Text = c.Item2 : f.addr1.Text = c.Item3 : f.dob.Value = Today.AddDays(c.Item4)
            Assert.False(f.saveit())
            Assert.Equal({c.Item5, "0"}, {Seen.Last(), CStr(saved())})
        Next
        f.dob.Value = Today.AddDays(-1)
        Assert.True(f.saveit())
        Assert.Equal(1, saved())
    End Sub

    <Fact>
    Public Sub ReportBreaksPageBeforeARowOrTheChartPassesY805()
        Dim dir = FreshApp()
        Dim pages = Function(id As Long, ppms As Integer())
                        AddReadings(id, ppms)
                        Assert.True(printresults(id))
                        Return PageCount(gdoc)
                    End Function
        g_gr = False
        Dim id1 = AddPatient("Isla", "Fairweather", "9 Shore Street", "P-1003")
        ' 38 rows end at y 790; the 39th would end at 806.
        Assert.Equal({1, 2}, {pages(id1, Enumerable.Repeat(10, 38).ToArray()), pages(id1, {10})})
        ' The second page repeats the first page's header row, column for column.
        Dim heads = PdfText(gdoc).Split({vbLf, vbFormFeed}, StringSplitOptions.None).Where(Function(l) l.Contains("Date / Time")).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)))
        Assert.Equal({"No Date / Time PPM %COHb Test Type", "No Date / Time PPM %COHb Test Type"}, heads)
        ' The 500 x 200 chart, 10 below the table, ends at 792 under 25 rows; under 26 it would end
        ' at 808, so it starts a page of its own.
        g_gr = True
        Using b As New Bitmap(500, 200)
            b.Save(IO.Path.Combine(dir, "chart.bmp"), Imaging.ImageFormat.Bmp)
        End Using
        Dim id2 = AddPatient("Angus", "MacLeod", "4 Kirk Lane", "P-1002")
        Assert.Equal({1, 2}, {pages(id2, Enumerable.Repeat(10, 25).ToArray()), pages(id2, {10})})
    End Sub
End Class
