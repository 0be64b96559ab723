''' <summary>
''' Runs the program's own code the way it runs for a user: a fresh copy of the shipped data file
''' in its own folder, and the dialogs the code opens answered from a queue, their texts kept.
''' </summary>
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>
Public Module Ui
    Public ReadOnly Seen As New List(Of String)
    Private ReadOnly answers As New Queue(Of Object)
    Private WithEvents tick As Timer

    ''' <summary>A new folder holding only the shipped data file, made the program's folder.</summary>
    Public Function FreshApp() As String
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "elvavik-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ToxCOdata.txd"), IO.Path.Combine(dir, "ToxCOdata.txd"))
        Elvavik.glob.gapppos = dir
        Elvavik.glob.gdatapos = ""
        Elvavik.glob.glanguageid = 0
        Elvavik.glob.formsopen = 0
        ' A freeze left by an earlier test may cover a main window since disposed.
        Elvavik.glob.ff = Nothing
        Array.Clear(Elvavik.glob.openforms, 0, Elvavik.glob.openforms.Length)
        Seen.Clear()
        answers.Clear()
        Assert.True(Elvavik.dataconnect.getdata())
        Return dir
    End Function

    ''' <summary>
    ''' Queues the answers to the next dialogs: a DialogResult for a message box, a path for a
    ''' file dialog. A message box with no answer left gets OK.
    ''' </summary>
    Public Sub Answer(ParamArray replies() As Object)
        For Each r In replies
            answers.Enqueue(r)
        Next
        If tick Is Nothing Then
            tick = New Timer With {.Interval = 50}
        End If
        tick.Enabled = True
    End Sub

    ''' <summary>Puts a shell script named name in dir, first on the PATH; gives the PATH to put back.</summary>
    Public Function OnPath(ByVal dir As String, ByVal name As String, ByVal script As String) As String
        IO.File.WriteAllText(dir & "/" & name, "#!/bin/sh" & vbLf & script & vbLf)
        Diagnostics.Process.Start("chmod", "+x """ & dir & "/" & name & """").WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Return path
    End Function

    ''' <summary>The report's text as pdftotext -layout lays it out.</summary>
    Public Function PdfText(ByVal file As String) As String
        Dim p = System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("pdftotext", "-layout """ & file.Replace("\", "/") & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim text = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return text
    End Function

    Private Function field(ByVal o As Object, ByVal name As String) As Object
        Dim t = o.GetType()
        Do While t IsNot Nothing
            Dim f = t.GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
            If f IsNot Nothing Then Return f.GetValue(o)
            t = t.BaseType
        Loop
        Return Nothing
    End Function

    Private Sub tick_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tick.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            If Not f.Visible Then Continue For
            Dim reply As Object = If(answers.Count > 0, answers.Peek(), Nothing)
            Select Case f.GetType().Name
                Case "MessageBoxForm"
                    Seen.Add(field(f, "msgbox_text"))
                    If answers.Count > 0 Then answers.Dequeue()
                    f.DialogResult = If(TypeOf reply Is DialogResult, reply, DialogResult.OK)
                Case "DialogForm"
                    Dim dlg = field(f, "owner")
                    Seen.Add(dlg.Title)
                    If answers.Count > 0 Then answers.Dequeue()
                    If TypeOf reply Is String Then
                        field(dlg, "fileNameComboBox").Text = reply
                        field(dlg, "openSaveButton").PerformClick()
                    Else
                        field(dlg, "cancelButton").PerformClick()
                    End If
            End Select
        Next
    End Sub
End Module
