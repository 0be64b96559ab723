' Stand-in for the COM type PDFCreatorPilot3Lib.PDFDocument3 (and its Tx* enums) that src/printbits.vb uses; it writes a real PDF through PDFsharp.
Namespace Global.PDFCreatorPilot3Lib

    Public Enum TxHorJust
        txLeft = 0
        txCenter = 1
        txRight = 2
    End Enum

    Public Enum TxVertJust
        txTop = 0
        txCenter = 1
    End Enum

    Public Enum TxFontCharset
        charsetDEFAULT_CHARSET = 1
    End Enum

    ''' <summary>
    ''' A4 pages, coordinates in points from the page's top-left corner, y growing downwards.
    ''' Paths are built with MoveTo/LineTo/Rectangle and painted by Stroke (stroke colour, line
    ''' width) or Fill (fill colour). Text is painted in the fill colour.
    ''' </summary>
    Public Class PDFDocument3
        Public Property FileName As String = ""
        Public Property AutoLaunch As Boolean = False
        Public Property DocumentInfo_Title As String = ""
        Public Property DocumentInfo_CreationDate As Date = Now

        Private doc As PdfSharp.Pdf.PdfDocument
        Private gfx As PdfSharp.Drawing.XGraphics
        Private cur As Integer = -1
        Private path As New PdfSharp.Drawing.XGraphicsPath
        Private px, py As Double
        Private lineWidth As Double = 1
        Private strokeColor As PdfSharp.Drawing.XColor = PdfSharp.Drawing.XColors.Black
        Private fillColor As PdfSharp.Drawing.XColor = PdfSharp.Drawing.XColors.Black
        Private font As PdfSharp.Drawing.XFont
        Private ReadOnly images As New List(Of PdfSharp.Drawing.XImage)

        ''' <summary>Takes the licence name and key and ignores them.</summary>
        Public Sub StartEngine(ByVal licenseName As String, ByVal licenseKey As String)
        End Sub

        ''' <summary>Starts a new document with one empty A4 page, which becomes the current page.</summary>
        Public Sub BeginDoc()
            FallbackFontResolver.Install()
            doc = New PdfSharp.Pdf.PdfDocument
            images.Clear()
            path = New PdfSharp.Drawing.XGraphicsPath
            cur = -1
            NewPage()
        End Sub

        ''' <summary>Appends an A4 page and makes it current.</summary>
        Public Sub NewPage()
            doc.AddPage()
            SetCurrentPage(doc.PageCount)
        End Sub

        Public ReadOnly Property PageCount As Integer
            Get
                Return If(doc Is Nothing, 0, doc.PageCount)
            End Get
        End Property

        ''' <summary>Makes page n (1-based, clamped to the pages there are) the one drawing goes to.</summary>
        Public Sub SetCurrentPage(ByVal n As Integer)
            Dim i = Math.Max(0, Math.Min(doc.PageCount - 1, n - 1))
            If i = cur AndAlso gfx IsNot Nothing Then Return
            If gfx IsNot Nothing Then gfx.Dispose()
            gfx = PdfSharp.Drawing.XGraphics.FromPdfPage(doc.Pages(i), PdfSharp.Drawing.XGraphicsPdfPageOptions.Append)
            cur = i
        End Sub

        ''' <summary>Saves the document to FileName.</summary>
        Public Sub EndDoc()
            If gfx IsNot Nothing Then gfx.Dispose()
            gfx = Nothing
            doc.Info.Title = DocumentInfo_Title
            doc.Info.CreationDate = DocumentInfo_CreationDate
            doc.Save(FileName)
            doc.Dispose()
            doc = Nothing
            For Each im In images
                im.Dispose()
            Next
            images.Clear()
        End Sub

        ' ---- lines, rectangles and fills ----
        Public Sub PDFPAGE_SetLineWidth(ByVal width As Double)
            lineWidth = width
        End Sub

        Public Sub PDFPAGE_SetRGBColor(ByVal r As Double, ByVal g As Double, ByVal b As Double)
            strokeColor = Rgb01(r, g, b)
        End Sub

        Public Sub PDFPAGE_SetRGBColorFill(ByVal r As Double, ByVal g As Double, ByVal b As Double)
            fillColor = Rgb01(r, g, b)
        End Sub

        ''' <summary>Fill colour as a grey level, 0 black to 1 white.</summary>
        Public Sub PDFPAGE_SetGrayFill(ByVal gray As Double)
            fillColor = Rgb01(gray, gray, gray)
        End Sub

        Public Sub PDFPAGE_MoveTo(ByVal x As Double, ByVal y As Double)
            path.StartFigure()
            px = x : py = y
        End Sub

        Public Sub PDFPAGE_LineTo(ByVal x As Double, ByVal y As Double)
            path.AddLine(px, py, x, y)
            px = x : py = y
        End Sub

        ''' <summary>Adds the rectangle with corners (x1, y1) and (x2, y2) to the path.</summary>
        Public Sub PDFPAGE_Rectangle(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
            path.AddRectangle(Math.Min(x1, x2), Math.Min(y1, y2), Math.Abs(x2 - x1), Math.Abs(y2 - y1))
        End Sub

        Public Sub PDFPAGE_Stroke()
            gfx.DrawPath(New PdfSharp.Drawing.XPen(strokeColor, lineWidth), path)
            path = New PdfSharp.Drawing.XGraphicsPath
        End Sub

        Public Sub PDFPAGE_Fill()
            gfx.DrawPath(New PdfSharp.Drawing.XSolidBrush(fillColor), path)
            path = New PdfSharp.Drawing.XGraphicsPath
        End Sub

        ' ---- text ----
        ''' <summary>Selects the font for later text. The charset is ignored: text is written as Unicode.</summary>
        Public Sub PDFPAGE_SetActiveFont(ByVal name As String, ByVal bold As Boolean, ByVal italic As Boolean, ByVal underline As Boolean, ByVal strikeout As Boolean, ByVal size As Double, ByVal charset As TxFontCharset)
            Dim st = PdfSharp.Drawing.XFontStyleEx.Regular
            If bold Then st = st Or PdfSharp.Drawing.XFontStyleEx.Bold
            If italic Then st = st Or PdfSharp.Drawing.XFontStyleEx.Italic
            If underline Then st = st Or PdfSharp.Drawing.XFontStyleEx.Underline
            If strikeout Then st = st Or PdfSharp.Drawing.XFontStyleEx.Strikeout
            font = New PdfSharp.Drawing.XFont(name, size, st, New PdfSharp.Drawing.XPdfFontOptions(PdfSharp.Pdf.PdfFontEncoding.Unicode))
        End Sub

        ''' <summary>
        ''' Writes text inside the box with corners (x1, y1) and (x2, y2), wrapped at spaces to the
        ''' box width, aligned horizontally and vertically within the box. It is not clipped.
        ''' </summary>
        Public Sub PDFPAGE_UnicodeTextBox(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal text As String, ByVal hor As TxHorJust, ByVal vert As TxVertJust)
            If String.IsNullOrEmpty(text) Then Return
            Dim w = Math.Abs(x2 - x1), left = Math.Min(x1, x2), top = Math.Min(y1, y2)
            Dim lh = font.GetHeight()
            ' Text wraps only in a box with room for two lines or more; a one-line box keeps it on one line.
            Dim wrap = Math.Abs(y2 - y1) >= 2 * lh
            Dim lines As New List(Of String)
            For Each para In text.Replace(vbCrLf, vbLf).Replace(vbCr, vbLf).Split(CChar(vbLf))
                Dim line = ""
                For Each word In para.Split(" "c)
                    Dim tryLine = If(line = "", word, line & " " & word)
                    If wrap AndAlso line <> "" AndAlso gfx.MeasureString(tryLine, font).Width > w Then
                        lines.Add(line)
                        line = word
                    Else
                        line = tryLine
                    End If
                Next
                lines.Add(line)
            Next
            Dim y = top
            If vert = TxVertJust.txCenter Then y = top + (Math.Abs(y2 - y1) - lh * lines.Count) / 2
            Dim brush = New PdfSharp.Drawing.XSolidBrush(fillColor)
            For Each l In lines
                Dim x = left
                Dim lw = gfx.MeasureString(l, font).Width
                If hor = TxHorJust.txCenter Then x = left + (w - lw) / 2
                If hor = TxHorJust.txRight Then x = left + w - lw
                gfx.DrawString(l, font, brush, x, y, PdfSharp.Drawing.XStringFormats.TopLeft)
                y += lh
            Next
        End Sub

        ''' <summary>
        ''' Writes one line of text whose top-left corner is at (x, y), turned about that point by
        ''' angle degrees anticlockwise (90 reads upwards).
        ''' </summary>
        Public Sub PDFPAGE_UnicodeTextOut(ByVal x As Double, ByVal y As Double, ByVal angle As Double, ByVal text As String)
            If String.IsNullOrEmpty(text) Then Return
            Dim state = gfx.Save()
            If angle <> 0 Then gfx.RotateAtTransform(-angle, New PdfSharp.Drawing.XPoint(x, y))
            gfx.DrawString(text, font, New PdfSharp.Drawing.XSolidBrush(fillColor), x, y, PdfSharp.Drawing.XStringFormats.TopLeft)
            gfx.Restore(state)
        End Sub

        ' ---- images ----
        ''' <summary>
        ''' Loads an image (JPEG, PNG or BMP) and returns its index for the calls below. A name that
        ''' no file answers goes to libgdiplus as it is: under Mono it saved the chart under the
        ''' literal name "/path/bin\chart.bmp", which managed file calls map away (MONO_IOMAP).
        ''' </summary>
        Public Function AddImageFromFilename(ByVal fname As String) As Integer
            Dim bytes As Byte()
            If System.IO.File.Exists(fname) Then
                bytes = System.IO.File.ReadAllBytes(fname)
            Else
                Using bmp As New Bitmap(fname)
                    bytes = ToPng(bmp)
                End Using
            End If
            Dim img As PdfSharp.Drawing.XImage
            Try
                img = PdfSharp.Drawing.XImage.FromStream(New System.IO.MemoryStream(bytes))
            Catch
                ' A format PDFsharp does not read itself is passed through System.Drawing as PNG.
                Using bmp = Image.FromStream(New System.IO.MemoryStream(bytes))
                    img = PdfSharp.Drawing.XImage.FromStream(New System.IO.MemoryStream(ToPng(bmp)))
                End Using
            End Try
            images.Add(img)
            Return images.Count - 1
        End Function

        Private Shared Function ToPng(ByVal bmp As Image) As Byte()
            Using ms As New System.IO.MemoryStream
                bmp.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Image width in pixels, used by the callers as points.</summary>
        Public Function GetImageWidth(ByVal index As Integer) As Integer
            Return images(index).PixelWidth
        End Function

        Public Function GetImageHeight(ByVal index As Integer) As Integer
            Return images(index).PixelHeight
        End Function

        ''' <summary>Draws image index with its top-left corner at (x, y), w by h points, turned by angle degrees anticlockwise.</summary>
        Public Sub PDFPAGE_ShowImage(ByVal index As Integer, ByVal x As Double, ByVal y As Double, ByVal w As Double, ByVal h As Double, ByVal angle As Double)
            Dim state = gfx.Save()
            If angle <> 0 Then gfx.RotateAtTransform(-angle, New PdfSharp.Drawing.XPoint(x, y))
            gfx.DrawImage(images(index), x, y, w, h)
            gfx.Restore(state)
        End Sub

        ' ---- helpers ----
        Private Shared Function Rgb01(ByVal r As Double, ByVal g As Double, ByVal b As Double) As PdfSharp.Drawing.XColor
            Return PdfSharp.Drawing.XColor.FromArgb(CInt(Math.Max(0, Math.Min(1, r)) * 255), CInt(Math.Max(0, Math.Min(1, g)) * 255), CInt(Math.Max(0, Math.Min(1, b)) * 255))
        End Function
    End Class

    ''' <summary>
    ''' Maps every requested face to an installed sans TTF: Liberation Sans (fonts-liberation2 or
    ''' fonts-liberation; Arial's metrics), else DejaVu Sans (fonts-dejavu-core), else Windows'
    ''' Arial. A face named "... Unicode ..." (Arial Unicode MS) takes DejaVu Sans first for its
    ''' wider script coverage. A missing bold or italic file falls back to regular, simulated.
    ''' </summary>
    Friend Class FallbackFontResolver
        Implements PdfSharp.Fonts.IFontResolver

        Private Shared ReadOnly Dirs As String() = {"/usr/share/fonts/truetype/liberation", "/usr/share/fonts/truetype/liberation2", "/usr/share/fonts/truetype/dejavu", "/usr/share/fonts/TTF", System.IO.Path.Combine(Environment.GetEnvironmentVariable("WINDIR") & "", "Fonts")}
        ' Regular, bold, italic, bold italic, in order of preference.
        Private Shared ReadOnly Files As String()() = {
            New String() {"LiberationSans-Regular.ttf", "DejaVuSans.ttf", "arial.ttf"},
            New String() {"LiberationSans-Bold.ttf", "DejaVuSans-Bold.ttf", "arialbd.ttf"},
            New String() {"LiberationSans-Italic.ttf", "DejaVuSans-Oblique.ttf", "ariali.ttf"},
            New String() {"LiberationSans-BoldItalic.ttf", "DejaVuSans-BoldOblique.ttf", "arialbi.ttf"}}

        Friend Shared Sub Install()
            If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New FallbackFontResolver
        End Sub

        Private Shared Function Find(ByVal style As Integer, ByVal uni As Boolean) As String
            Dim names = Files(style)
            If uni Then names = New String() {names(1), names(0), names(2)}
            For Each f In names
                For Each d In Dirs
                    Dim p = System.IO.Path.Combine(d, f)
                    If System.IO.File.Exists(p) Then Return p
                Next
            Next
            Return Nothing
        End Function

        Public Function ResolveTypeface(ByVal familyName As String, ByVal isBold As Boolean, ByVal isItalic As Boolean) As PdfSharp.Fonts.FontResolverInfo Implements PdfSharp.Fonts.IFontResolver.ResolveTypeface
            Dim uni = familyName IsNot Nothing AndAlso familyName.IndexOf("unicode", StringComparison.OrdinalIgnoreCase) >= 0
            Dim p = Find(If(isBold, 1, 0) + If(isItalic, 2, 0), uni)
            If p IsNot Nothing Then Return New PdfSharp.Fonts.FontResolverInfo(p)
            p = Find(0, uni)
            If p Is Nothing Then Throw New System.IO.FileNotFoundException("No sans TTF font found; install fonts-liberation2 or fonts-dejavu-core")
            Return New PdfSharp.Fonts.FontResolverInfo(p, isBold, isItalic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements PdfSharp.Fonts.IFontResolver.GetFont
            Return System.IO.File.ReadAllBytes(faceName)
        End Function
    End Class
End Namespace
