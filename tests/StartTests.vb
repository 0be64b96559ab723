Imports Elvavik

''' <summary>The build issue's job: the program reaches its shipped data file and fills its menu.</summary>
Public Class StartTests

    <Fact>
    Public Sub DataFileLoadsAndLanguageMenuFills()
        Dim dir = FreshApp()
        Assert.True(dataconnect.checkver())
        Assert.True(bits.poplangout())
        Dim items = Elvavik.My.MyProject.Forms.outerwin.LanguageToolStripMenuItem.DropDownItems
        Assert.Equal({"English", "&Add/Edit Language(s)"}, items.Cast(Of ToolStripItem).Select(Function(i) i.Text).ToArray())
        ' checkloc wrote the data path, language 1 and the in-use count on first start.
        Assert.Equal(dir & "\ToxCOdata.txd" & vbCrLf & "1" & vbCrLf & "1", My.Computer.FileSystem.ReadAllText(dir & "\config.cfg"))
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
