Namespace bcd
    ''' <summary>
    ''' Packed BCD as the device memory holds it: two decimal digits a byte, the high nibble first.
    ''' sync.vb uses an instance (New bcd.bcd) for both directions.
    ''' </summary>
    Public Class bcd
        ''' <summary>
        ''' Digits to packed bytes: "24" gives &amp;H24, and an odd count gets a leading 0, so the
        ''' day 5 (makefile passes numbers) gives &amp;H05 and "1234" gives &amp;H12 &amp;H34.
        ''' </summary>
        Public Function str2Bcd(ByVal digits As String) As Byte()
            digits = Trim(digits)
            If Len(digits) Mod 2 = 1 Then digits = "0" & digits
            Dim out(Len(digits) \ 2 - 1) As Byte
            For i As Integer = 0 To out.Length - 1
                out(i) = CByte((Val(digits.Substring(2 * i, 1)) * 16 + Val(digits.Substring(2 * i + 1, 1))) And 255)
            Next
            Return out
        End Function

        ''' <summary>
        ''' Each nibble written as its decimal value, high nibble first: &amp;H05 gives "05", an
        ''' empty slot's zero day gives "00", and makefile's filler &amp;HBB (Asc("»")) gives "1111".
        ''' </summary>
        Public Function bcd2Str(ByVal packed() As Byte) As String
            Dim sb As New System.Text.StringBuilder
            For Each b As Byte In packed
                sb.Append(b >> 4).Append(b And 15)
            Next
            Return sb.ToString()
        End Function
    End Class
End Namespace
