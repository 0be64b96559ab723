''' <summary>
''' The Tools and Help menus: each job is clicked through outerwin's own menu items, then the rules
''' under them (getmsg's fall back, config.cfg, savelang's refusals, the ambient range).
''' </summary>
Public Class ToolsTests

    Private Function win() As outerwin
        Return Elvavik.My.MyProject.Forms.outerwin
    End Function

    ''' <summary>
    ''' Shows the main window so the screens it opens load; FreshApp has done the start-up's data
    ''' load, so Load's timer for it is stopped and the folder and menu Load set are put back.
    ''' </summary>
    Private Sub ShowMain()
        Dim dir = gapppos
        win.Show()
        win.loadtimer.Enabled = False
        win.MenuStrip1.Enabled = True
        gapppos = dir
    End Sub

    ''' <summary>Runs act on the next visible T, once, from inside the dialog's own message loop.</summary>
    Private Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        Dim tm As New Timer With {.Interval = 50}
        AddHandler tm.Tick, Sub()
                                Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                If f Is Nothing Then Return
                                tm.Dispose()
                                act(f)
                            End Sub
        tm.Start()
    End Sub

    ''' <summary>Sets up data on the program's own connection; dates go in as text, as the program writes them.</summary>
    Private Function Sql(ByVal text As String, ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using c As New Mono.Data.Sqlite.SqliteCommand(text, dbconn.sqlite)
            For Each v In values
                c.Parameters.Add(New Mono.Data.Sqlite.SqliteParameter With {.Value = If(TypeOf v Is Date, CDate(v).ToString("yyyy-MM-dd HH:mm:ss"), v)})
            Next
            dt.Load(c.ExecuteReader())
        End Using
        Return dt
    End Function

    ''' <summary>Language 2, a copy of language 1's rows with the given captions changed.</summary>
    Private Sub AddLanguage(ByVal name As String, ParamArray captions() As String)
        Sql("INSERT INTO languages ([language]) VALUES (?)", name)
        Sql("INSERT INTO translation (languageid, textfield, formname, labelname, parent1, parent2, parent3, labeltext) SELECT 2, textfield, formname, labelname, parent1, parent2, parent3, labeltext FROM translation WHERE languageid = 1")
        For i = 0 To captions.Length - 1 Step 2
            Sql("UPDATE translation SET labeltext = ? WHERE languageid = 2 AND textfield = ?", captions(i + 1), captions(i))
        Next
    End Sub

    Private Sub AddReading(ByVal patientid As Integer, ByVal at As Date, ByVal ppm As Integer)
        Sql("INSERT INTO readings (patientid, readingdate, ppm, cohb, deleted, testtype) VALUES (?, ?, ?, ?, 0, 1)", patientid, at, ppm, CDbl(getcohb(ppm)))
    End Sub

    <Fact>
    Public Sub LanguageChoiceRecaptionsOpenScreensAndSurvivesRestart()
        Dim dir = FreshApp()
        ShowMain()
        AddLanguage("Cymraeg", "t5", "&Offer", "t16", "Ychwanegu Claf")
        poplangout()
        Answer(DialogResult.OK)
        win.showfront()
        win.LanguageToolStripMenuItem.DropDownItems(1).PerformClick()
        Assert.Equal("2", IO.File.ReadAllLines(dir & "/config.cfg")(1))
        Assert.Equal("&Offer", win.ToolStripMenuItem2.Text)
        Assert.Equal("Ychwanegu Claf", frontfrm.Label1.Text)
        Dim items = win.LanguageToolStripMenuItem.DropDownItems
        Assert.Equal({Color.Black, Color.Green}, {items(0).ForeColor, items(1).ForeColor})
        closeforms()
        ' A restart reads language 2 back from config.cfg and greens its rebuilt item.
        dbconn.Close()
        glanguageid = 0
        Assert.True(dataconnect.getdata())
        poplangout()
        win.greenlang()
        Assert.Equal(2, glanguageid)
        Assert.Equal({False, True}, {items(0).ForeColor = Color.Green, items(1).ForeColor = Color.Green})
    End Sub

    <Fact>
    Public Sub TranslationScreenAddsLoadsSavesResetsAndCloses()
        FreshApp()
        ShowMain()
        poplangout()
        win.LanguageToolStripMenuItem.DropDownItems(1).PerformClick()
        Dim t = trans
        t.lang.SelectedIndex = 0
        t.newlang.Text = "Cymraeg"
        t.t5.Text = "&Offer"
        t.Button1.PerformClick()
        Assert.Equal("&Offer", Sql("SELECT labeltext FROM translation WHERE languageid = 2 AND textfield = ?", "t5").Rows(0)(0))
        ' An existing language loads its own texts, and Save writes only what was changed.
        t.lang.SelectedIndex = 1
        Assert.Equal({"&Offer", "&Help"}, {t.t5.Text, t.t11.Text})
        t.t11.Text = "&Cymorth"
        t.Button1.PerformClick()
        Assert.Equal("&Cymorth", Sql("SELECT labeltext FROM translation WHERE languageid = 2 AND textfield = ?", "t11").Rows(0)(0))
        t.lang.SelectedIndex = 1
        t.Button2.PerformClick()
        Assert.Equal({"", "-1", "False"}, {t.t5.Text, CStr(t.lang.SelectedIndex), CStr(t.GroupBox2.Enabled)})
        t.Button3.PerformClick()
        Dim items = win.LanguageToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)
        Assert.Equal({"English", "Cymraeg", "&Add/Edit Language(s)"}, items.Select(Function(i) i.Text))
        Assert.Equal(Color.Green, items(0).ForeColor)
        Assert.Equal(0, formsopen)
    End Sub

    <Fact>
    Public Sub HcpDialogShowsAndSavesDetailsThatTheNextReportPrints()
        FreshApp()
        Sql("UPDATE siteinfo SET surgery = ?, telno = ?", "Old Surgery", "01492 580000")
        Dim shown = ""
        Answer(DialogResult.OK)
        OnDialog(Of siteinfo)(Sub(f)
                                  shown = f.surgery.Text & "|" & f.telno.Text
                                  f.surgery.Text = "Meddygfa Glan Conwy"
                                  f.postcode.Text = "LL28 5TG"
                                  f.faxno.Text = "01492 580001"
                                  f.Button2.PerformClick()
                              End Sub)
        win.SiteInformationToolStripMenuItem.PerformClick()
        Assert.Equal("Old Surgery|01492 580000", shown)
        AddReading(1, #12/3/2026 10:15:00 AM#, 4)
        printtype = 2
        g_gr = False
        Try
            Assert.True(printresults(1, "03/12/2026", "03/12/2026"))
        Finally
            g_gr = True
        End Try
        Dim text = PdfText(gdoc)
        For Each s In {"Meddygfa Glan Conwy", "LL28 5TG", "Tel: 01492 580000", "Fax: 01492 580001"}
            Assert.Contains(s, text)
        Next
    End Sub

    ''' <summary>
    ''' The range takes whole days: 00:00 on the first day and 23:59 on the last are in, 23:59 the
    ''' day before and 00:00 the day after are out. Run in German, whose date separator is ".".
    ''' </summary>
    <Fact>
    Public Sub PrintAmbientChartsAndPrintsTheWholeDaysOfItsRange()
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            PrintAmbient()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    Private Sub PrintAmbient()
        FreshApp()
        ShowMain()
        ' savechart writes chart.bmp beside the exe (here the test host's) and the report reads it
        ' from gapppos, which the running program sets to that folder. Both files go at the end.
        gapppos = Application.StartupPath
        AddReading(1, #11/30/2026 11:59:00 PM#, 15)
        AddReading(1, #12/1/2026#, 4)
        AddReading(1, #12/10/2026 11:59:00 PM#, 7)
        AddReading(1, #12/11/2026#, 12)
        Dim from = #12/1/2026#, upto = #12/10/2026#
        Dim pick As Action(Of printout) = Sub(f)
                                              f.readingfrom.Value = from
                                              f.readingto.Value = upto
                                              f.Button1.PerformClick()
                                          End Sub
        Answer(DialogResult.OK, DialogResult.OK)
        OnDialog(pick)
        win.PrintAmbientReadingsToolStripMenuItem.PerformClick()
        Assert.Equal({gapppos & "\rep_1.pdf", "Page 1 of 1"}, {gdoc, pdf.pagenolab.Text})
        Dim rows = PdfText(gdoc).Split({vbLf}, StringSplitOptions.None).Where(Function(l) l.Contains(".2026 ")).Select(Function(l) String.Join(" ", l.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToArray()
        ' (A reading at midnight prints its date alone, as CStr gives it.)
        Assert.Equal({"1 01.12.2026 4 1,3", "2 10.12.2026 23:59:00 7 1,8"}, rows)
        ' The chart takes the same two readings as the table: one X step between them.
        Assert.Equal(1.0F, win.testgraph.XAxisScaleMaximum)
        Assert.Contains("Readings (in date order)", PdfText(gdoc))
        closeforms()
        from = #1/1/2027# : upto = #1/2/2027#
        Answer(DialogResult.OK)
        OnDialog(pick)
        win.PrintAmbientReadingsToolStripMenuItem.PerformClick()
        Assert.Equal("No results to be printed", Seen.Last())
        Assert.Equal(0, formsopen)
        IO.File.Delete(gapppos & "/rep_1.pdf")
        ' Under Mono the bitmap's name keeps its "\" (see PDFCreatorPilot3.vb), past MONO_IOMAP.
        System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("rm", "-f """ & gapppos & "\chart.bmp""") With {.UseShellExecute = False}).WaitForExit()
    End Sub

    <Fact>
    Public Sub ClearAmbientMarksPatientOnesReadingsDeletedOnlyAfterYes()
        FreshApp()
        AddReading(1, #12/3/2026 10:15:00 AM#, 4)
        AddReading(1, #12/4/2026 9:00:00 AM#, 6)
        AddReading(2, #12/4/2026 9:00:00 AM#, 20)
        Answer(DialogResult.OK, DialogResult.No)
        win.ClearAmbientReadingsToolStripMenuItem.PerformClick()
        Assert.Equal("Are you sure you want to clear all ambient readings?", Seen.Last())
        Dim deleted = Function() Sql("SELECT deleted FROM readings ORDER BY readingid").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0)))
        Assert.Equal({0, 0, 0}, deleted())
        Answer(DialogResult.OK, DialogResult.Yes)
        win.ClearAmbientReadingsToolStripMenuItem.PerformClick()
        Assert.Equal({-1, -1, 0}, deleted())
        printtype = 2
        Assert.False(printresults(1, "01/12/2026", "31/12/2026"))
    End Sub

    <Fact>
    Public Sub HelpMenuOpensManualsFallsBackToLanguageOneAndShowsAbout()
        Dim dir = FreshApp()
        glanguageid = 2
        ' A stand-in opener on the PATH records what the desktop is asked to open.
        Dim bin = IO.Path.Combine(dir, "bin")
        IO.Directory.CreateDirectory(bin)
        Dim path = OnPath(bin, "xdg-open", "echo ""$1"" >> """ & dir & "/opened""")
        Try
            IO.File.WriteAllText(dir & "/toxcodev_1.pdf", "") : IO.File.WriteAllText(dir & "/toxco_2.pdf", "")
            win.MicroToolStripMenuItem.PerformClick()
            win.ToxCOToolStripMenuItem.PerformClick()
            Dim opened = dir & "/opened"
            Dim waited = System.Diagnostics.Stopwatch.StartNew()
            Do While (Not IO.File.Exists(opened) OrElse IO.File.ReadAllLines(opened).Length < 2) AndAlso waited.ElapsedMilliseconds < 10000
                Threading.Thread.Sleep(50)
            Loop
            Assert.Equal({dir & "/toxco_2.pdf", dir & "/toxcodev_1.pdf"}, IO.File.ReadAllLines(opened).OrderBy(Function(l) l, StringComparer.Ordinal).ToArray())
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        IO.File.Delete(dir & "/toxcodev_1.pdf") : IO.File.Delete(dir & "/toxco_2.pdf")
        Answer()
        win.MicroToolStripMenuItem.PerformClick()
        win.ToxCOToolStripMenuItem.PerformClick()
        win.HelpIndexToolStripMenuItem.PerformClick()
        Dim about = ""
        Answer(DialogResult.OK)
        OnDialog(Of about)(Sub(f)
                               about = f.Label1.Text
                               f.Button1.PerformClick()
                           End Sub)
        win.AboutToolStripMenuItem.PerformClick()
        Assert.StartsWith("The ToxCO Device manual (toxcodev_1.pdf) cannot be found", Seen(0))
        Assert.StartsWith("The ToxCO manual (toxco_1.pdf) cannot be found", Seen(1))
        Assert.Equal("Coming Soon", Seen(2))
        Assert.Equal("ToxCO v1.0", about)
    End Sub

    <Fact>
    Public Sub ExitClosesOnlyOnceTheOpenScreenAgrees()
        FreshApp()
        ShowMain()
        Answer(DialogResult.OK)
        win.showfront()
        frontfrm.firstname.Text = "Rhys"
        Dim closed = False
        AddHandler win.FormClosed, Sub() closed = True
        ' Yes tries to save the half-filled patient, which is refused, so the screen stays.
        Answer(DialogResult.Yes)
        win.ExitToolStripMenuItem.PerformClick()
        Assert.Equal({"False", "1"}, {CStr(closed), CStr(formsopen)})
        Answer(DialogResult.No)
        win.ExitToolStripMenuItem.PerformClick()
        Assert.Equal({"True", "0"}, {CStr(closed), CStr(formsopen)})
    End Sub

    <Fact>
    Public Sub GetmsgFallsBackToLanguageOneWhenTheTextIsMissing()
        FreshApp()
        Sql("INSERT INTO languages ([language]) VALUES (?)", "Cymraeg")
        Sql("INSERT INTO translation (languageid, textfield, labeltext) VALUES (2, ?, ?)", "t148", "Dim Canlyniadau")
        glanguageid = 2
        Assert.Equal("Dim Canlyniadau", getmsg(148))
        Assert.Equal("Are you sure?", getmsg(286))
    End Sub

    <Fact>
    Public Sub CheckLocReadsAndSaveLocWritesTheThreeConfigLines()
        Dim dir = FreshApp()
        Dim cfg = dir & "/config.cfg"
        IO.File.WriteAllText(cfg, "C:\ToxCO\ToxCOdata.txd" & vbCrLf & "3" & vbCrLf & "1")
        Assert.Equal("C:\ToxCO\ToxCOdata.txd", checkloc())
        Assert.Equal(3, glanguageid)
        gappinuse = 2
        Assert.True(saveloc("D:\data.txd", Nothing))
        Assert.Equal("D:\data.txd" & vbCrLf & "3" & vbCrLf & "2", IO.File.ReadAllText(cfg))
        glanguageid = 0 : gappinuse = 0
        saveloc("D:\data.txd", Nothing)
        Assert.Equal("D:\data.txd" & vbCrLf & "1" & vbCrLf & "1", IO.File.ReadAllText(cfg))
        ' A file without line breaks is rewritten from the data path in use.
        IO.File.WriteAllText(cfg, "garbage")
        Assert.Equal(gdatapos, checkloc())
        Assert.Equal(gdatapos & vbCrLf & "1" & vbCrLf & "1", IO.File.ReadAllText(cfg))
    End Sub

    <Fact>
    Public Sub SaveLangRefusesThreeWays()
        FreshApp()
        ShowMain()
        win.showtrans()
        Dim t = trans
        Answer()
        Assert.False(t.savelang(-1))
        t.lang.SelectedIndex = 0
        t.newlang.Text = "  "
        Assert.False(t.savelang(0))
        t.newlang.Text = "ENGLISH"
        Assert.False(t.savelang(0))
        Assert.Equal({"You have not selected a language", "You have not entered an identifier for the new language", "A language called 'ENGLISH' already exists, please rename this language"}, Seen.ToArray())
        Assert.Equal(1, Sql("SELECT languageid FROM languages").Rows.Count)
        t.autoclose()
    End Sub

End Class
