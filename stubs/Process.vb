' Stand-in for Process.Start(file) where the program opens a document: the manuals (outerwin.vb) and
' the Excel export (front.vb). Windows hands the file to the program registered for its type. Mono 6.8
' only tries to run the file itself, and for a document that is not executable it throws "Access
' denied" without ever trying xdg-open, so every such click ended the program. Here the file goes to
' the desktop's opener, xdg-open (Debian's xdg-utils), which runs beside the program and is not waited
' for. Without xdg-open the call throws a Win32Exception, as Windows does with no program registered.
' It sits in the root namespace, so it takes the place of System.Diagnostics.Process only where the
' program writes a bare "Process"; System.Diagnostics.Process written out in full is the framework's.
Friend NotInheritable Class Process

    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        If System.IO.Path.DirectorySeparatorChar = "\"c Then Return System.Diagnostics.Process.Start(fileName)
        ' The program builds its paths with "\", which xdg-open reads only as "/" (MONO_IOMAP maps
        ' them for the framework's own file calls, not for another program).
        fileName = fileName.Replace("\"c, "/"c)
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName & """") With {.UseShellExecute = False})
    End Function

End Class
