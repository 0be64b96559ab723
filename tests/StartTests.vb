Imports Elvavik

''' <summary>The build issue's job: the program reaches its shipped data file and fills its menu.</summary>
Public Class StartTests

    ''' <summary>
    ''' The main window made as My.Application makes it, its load timer left to run getdata, checkver
    ''' and poplangout. Load sets the folder to the program's (here the test host's), where checkloc
    ''' finds no config.cfg and so takes the data path in use: the shipped file, only read.
    ''' </summary>
    <Fact>
    Public Sub LoadTimerOpensTheDataFileTitlesTheWindowAndFillsTheMenu()
        Dim cfg = Application.StartupPath & "/config.cfg", data = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ToxCOdata.txd")
        IO.File.Delete(cfg)
        gdatapos = data : glanguageid = 0 : gappinuse = 0
        Answer()
        Elvavik.My.MyProject.Forms.outerwin = Nothing
        Dim w = Elvavik.My.MyProject.Forms.outerwin
        Try
            w.Show()
            Dim waited = Diagnostics.Stopwatch.StartNew()
            Do While w.loadtimer.Enabled AndAlso waited.ElapsedMilliseconds < 10000
                Application.DoEvents()
            Loop
            Assert.Equal({"ToxCO v1.0", "True"}, {w.Text, CStr(w.MenuStrip1.Enabled)})
            Assert.Equal({"English", "&Add/Edit Language(s)"}, w.LanguageToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
            ' checkloc, then setapp, wrote the data path, language 1 and the in-use count.
            Assert.Equal(data & vbCrLf & "1" & vbCrLf & "1", IO.File.ReadAllText(cfg))
        Finally
            Elvavik.My.MyProject.Forms.outerwin = Nothing
            dbconn.Close()
            IO.File.Delete(cfg)
        End Try
    End Sub

    <Fact>
    Public Sub MissingDataFileAsksForItAndFailsOnCancel()
        Dim dir = FreshApp()
        dbconn.Close()
        IO.File.Delete(IO.Path.Combine(dir, "ToxCOdata.txd"))
        Answer(DialogResult.OK, Nothing)
        Assert.False(dataconnect.getdata())
        Assert.StartsWith("Unable to connect to data", Seen(0))
        Assert.Equal("Locate Data File", Seen(1))
    End Sub
End Class
