' Stand-in for System.Runtime.InteropServices.Marshal.FinalReleaseComObject, which excelexport (bits.vb) and
' checkexcel (front.vb) call on the "Excel.Application" stand-in (stubs/Excel.vb). Mono's own one throws for
' anything that is not a COM object; there is no COM here and nothing to release.
' "Global." is needed: a plain "Namespace System..." would land under the root namespace (Elvavik.System) and
' hide the real System namespace from every "System.X" name in the project. This type takes precedence over
' the framework's Marshal, so it can only offer what the program calls (FinalReleaseComObject alone).
Namespace Global.System.Runtime.InteropServices
    Public Class Marshal
        Public Shared Function FinalReleaseComObject(o As Object) As Integer
            Return 0
        End Function
    End Class
End Namespace
