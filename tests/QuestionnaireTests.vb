''' <summary>
''' The two questionnaire screens, run through their own Load, Calculate and Restart Test code
''' against a fresh copy of the shipped data file (which supplies the result texts).
''' </summary>
Public Class QuestionnaireTests

    ''' <summary>A fresh data file, then the form shown so its Load translates it, with no error.</summary>
    Private Shared Function Open(Of T As Form)(ByVal f As T) As T
        FreshApp()
        Answer()
        f.Show()
        Assert.Empty(Seen)
        Return f
    End Function

    ''' <summary>
    ''' Ticks, for question i + 1, the option picks(i) (0 leaves the question as it is), then clicks
    ''' Calculate.
    ''' </summary>
    Private Shared Sub Calc(ByVal f As Form, ParamArray picks() As Integer)
        For i = 0 To picks.Length - 1
            If picks(i) > 0 Then
                Dim rb As RadioButton = f.Controls.Find("q" & (i + 1) & "_" & picks(i), True)(0)
                rb.Checked = True
            End If
        Next
        Dim calculate As Button = f.Controls("Button1")
        calculate.PerformClick()
    End Sub

    ''' <summary>Names of the ticked answers anywhere on the form.</summary>
    Private Shared Function Ticked(ByVal f As Form) As String()
        Return All(f).OfType(Of RadioButton).Where(Function(r) r.Checked).Select(Function(r) r.Name).ToArray()
    End Function

    Private Shared Function All(ByVal c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(All(k)))
    End Function

    <Fact>
    Public Sub ToolsMenuOpensEachScreenAndClosesItAgain()
        FreshApp()
        Dim w = Elvavik.My.MyProject.Forms.outerwin
        Dim tools = w.ToolStripMenuItem2.DropDownItems
        Assert.Equal({"&Language", "&Fagerström Test", "&NiCOdep Test"}, tools.Cast(Of ToolStripItem).Take(3).Select(Function(i) i.Text))
        tools(1).PerformClick()
        Assert.IsType(Of nicodep)(openforms(0))
        Assert.Same(w, nicofrm.MdiParent)
        ' Opening the other screen closes this one first.
        tools(2).PerformClick()
        Assert.True(nicofrm.IsDisposed)
        Assert.IsType(Of nicotest)(openforms(0))
        Assert.Equal(1, formsopen)
        ' The route Close takes too (hidenicotest), reached here through closeforms: the MDI parent
        ' is never shown in a test, so the screen's own buttons cannot be clicked.
        closeforms()
        Assert.True(nicotestfrm.IsDisposed)
        Assert.Equal(0, formsopen)
    End Sub

    ' ---- nicodep: the six-question Fagerström test ----

    <Fact>
    Public Sub FagerstromReportsFirstUnansweredQuestionAndScoresNothing()
        Using f = Open(New nicodep)
            ' Questions 1 to q - 1 answered, q to 6 not: question q is the one reported.
            For q = 1 To 6
                Calc(f, Enumerable.Repeat(1, q - 1).ToArray())
                Assert.Equal("", f.resultval.Text)
                Assert.Equal("", f.resultdesc.Text)
            Next
            Assert.Equal(Enumerable.Range(1, 6).Select(Function(q) "You have not answered question " & q), Seen)
        End Using
    End Sub

    <Fact>
    Public Sub FagerstromBandEdges()
        Using f = Open(New nicodep)
            ' 6-30 minutes 2 + difficult to refrain 1 = 3; after 60 minutes 0 + 1 + first one in the
            ' morning 1 + 21-30 a day 2 = 4; 31-60 minutes 1 + 1 + 1 + 31 or more 3 + more in the
            ' morning 1 = 7. Every other answer scores 0.
            For Each c In {({2, 1, 2, 1, 2, 2}, "3", "Less dependent on nicotine", Color.Green),
                           ({4, 1, 1, 3, 2, 2}, "4", "Moderately dependent on nicotine", Color.Orange),
                           ({3, 1, 1, 4, 1, 2}, "7", "Highly dependent on nicotine", Color.Red)}
                Calc(f, c.Item1)
                Assert.Equal(c.Item2, f.resultval.Text)
                Assert.Equal(c.Item3, f.resultdesc.Text)
                Assert.Equal(c.Item4, f.resultdesc.ForeColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub FagerstromResetClearsAnswersAndResult()
        Using f = Open(New nicodep)
            ' Every option is ticked once and scored, then cleared.
            For o = 1 To 4
                Dim yn = Math.Min(o, 2)
                Calc(f, o, yn, yn, o, yn, yn)
                Assert.Equal({"7", "3", "3", "3"}(o - 1), f.resultval.Text)
                f.Button2.PerformClick()
                Assert.Empty(Ticked(f))
                Assert.Equal("", f.resultval.Text)
                Assert.Equal("", f.resultdesc.Text)
                Assert.Equal(Color.Black, f.resultdesc.ForeColor)
            Next
        End Using
    End Sub

    ' ---- nicotest: the three-question NiCOdep test ----

    <Fact>
    Public Sub NiCOdepReportsFirstUnansweredQuestionAndScoresNothing()
        Using f = Open(New nicotest)
            For q = 1 To 3
                Calc(f, Enumerable.Repeat(1, q - 1).ToArray())
                Assert.Equal("", f.result.Text)
            Next
            Assert.Equal(Enumerable.Range(1, 3).Select(Function(q) "You have not answered question " & q), Seen)
        End Using
    End Sub

    <Fact>
    Public Sub NiCOdepEachOffset()
        Using f = Open(New nicotest)
            ' Offset = total - 3, from the top of the first band to the foot of the last.
            For Each c In {({2, 1, 1}, "Low", Color.Green), ({2, 2, 1}, "Moderate", Color.Orange),
                           ({2, 2, 2}, "High", Color.Red), ({3, 2, 2}, "Very high", Color.Red),
                           ({3, 3, 2}, "Extremely high", Color.Red)}
                Calc(f, c.Item1)
                Assert.StartsWith(c.Item2 & " dependence on nicotine.", f.result.Text)
                Assert.Equal(c.Item3, f.result.ForeColor)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub NiCOdepResetClearsAnswersAndResult()
        Using f = Open(New nicotest)
            ' Offsets 0, 3, then 6 from every PPM answer from 3 to 7, which all score 3.
            For o = 1 To 7
                Calc(f, o, Math.Min(o, 3), Math.Min(o, 3))
                Assert.StartsWith({"Low", "High", "Extremely high"}(Math.Min(o, 3) - 1) & " dependence", f.result.Text)
                f.Button2.PerformClick()
                Assert.Empty(Ticked(f))
                Assert.Equal("", f.result.Text)
            Next
        End Using
    End Sub
End Class
