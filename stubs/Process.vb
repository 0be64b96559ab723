' Stand-in for System.Diagnostics.Process.Start(fileName), as front.vb (the Excel export) and outerwin.vb (the manuals)
' call it to open a saved document with the desktop's program for it. Mono 6.8, which Debian 12 ships,
' never gets there: its shell-execute first tries to run the document itself and, once it has found xdg-open,
' returns that first failure instead of running it, so every such call throws Win32Exception ("Access denied")
' and the program ends. This hands the file to xdg-open (Debian's xdg-utils) as Mono means to, without waiting,
' with the program's backslashes as slashes (MONO_IOMAP maps them only for the program's own file calls).
' It sits in the root namespace, so it is found before the System.Diagnostics import only by the program's own
' code; fully qualified System.Diagnostics.Process and the stand-ins in their own namespaces are untouched.
Public Class Process
    Public Shared Function Start(fileName As String) As System.Diagnostics.Process
        Return System.Diagnostics.Process.Start(New System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName.Replace("\", "/") & """") With {.UseShellExecute = False})
    End Function
End Class
