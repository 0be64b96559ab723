' Stand-in for the third-party PDF viewer components (PDFDocument, PDFPageView, print settings): counts pages, shows page/zoom as text, prints through CUPS lp.
Namespace Global.O2S.Components.PDFView4NET

    Public Enum UserInteractiveWorkMode
        Normal = 0
    End Enum

    Public Enum PDFPageLayout
        SinglePage = 0
    End Enum

    Public Enum PDFPageMode
        UseNone = 0
    End Enum

    Public Class PDFPageCollection
        Friend CountValue As Integer
        Public ReadOnly Property Count As Integer
            Get
                Return CountValue
            End Get
        End Property
    End Class

    Public Class PDFDocument
        Inherits System.ComponentModel.Component

        Private _bytes As Byte()
        Private ReadOnly _pages As New PDFPageCollection()

        Public Property SerialNumber As String
        Public Property PageLayout As PDFPageLayout
        Public Property PageMode As PDFPageMode
        Public Property FilePath As String

        Public Sub New(container As System.ComponentModel.IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public ReadOnly Property Pages As PDFPageCollection
            Get
                Return _pages
            End Get
        End Property

        ' Reads the whole PDF from the stream (left open for the caller) and counts its pages.
        Public Sub Load(stream As System.IO.Stream)
            If stream.CanSeek Then stream.Position = 0
            Using ms As New System.IO.MemoryStream()
                stream.CopyTo(ms)
                _bytes = ms.ToArray()
            End Using
            Dim fs As System.IO.FileStream = TryCast(stream, System.IO.FileStream)
            If fs IsNot Nothing Then FilePath = fs.Name
            _pages.CountValue = CountPages(_bytes)
        End Sub

        ' Counts page objects: dictionaries with /Type /Page (not /Pages), once per object number so that
        ' incremental updates are not counted twice; also looks inside compressed object streams; falls
        ' back to the /Count of the page tree.
        Friend Shared Function CountPages(data As Byte()) As Integer
            Dim text As String = System.Text.Encoding.GetEncoding(28591).GetString(data)
            Dim pageRx As New System.Text.RegularExpressions.Regex("/Type\s*/Page(?![A-Za-z0-9])")
            Dim objRx As New System.Text.RegularExpressions.Regex("(\d+)\s+\d+\s+obj\b")
            Dim pageObjs As New HashSet(Of String)
            Dim inStreams As Integer = 0
            Dim m As System.Text.RegularExpressions.Match = objRx.Match(text)
            While m.Success
                Dim bodyStart As Integer = m.Index + m.Length
                Dim bodyEnd As Integer = text.IndexOf("endobj", bodyStart, StringComparison.Ordinal)
                If bodyEnd < 0 Then bodyEnd = text.Length
                Dim streamAt As Integer = text.IndexOf("stream", bodyStart, bodyEnd - bodyStart, StringComparison.Ordinal)
                Dim dict As String = text.Substring(bodyStart, If(streamAt >= 0, streamAt, bodyEnd) - bodyStart)
                If pageRx.IsMatch(dict) Then pageObjs.Add(m.Groups(1).Value)
                If streamAt >= 0 AndAlso dict.Contains("/ObjStm") AndAlso dict.Contains("/FlateDecode") Then
                    Dim dataStart As Integer = streamAt + 6
                    If dataStart < text.Length AndAlso text(dataStart) = ControlChars.Cr Then dataStart += 1
                    If dataStart < text.Length AndAlso text(dataStart) = ControlChars.Lf Then dataStart += 1
                    Dim dataEnd As Integer = text.IndexOf("endstream", dataStart, StringComparison.Ordinal)
                    If dataEnd > dataStart + 2 Then inStreams += pageRx.Matches(Inflate(data, dataStart, dataEnd - dataStart)).Count
                End If
                m = objRx.Match(text, bodyEnd)
            End While
            Dim total As Integer = pageObjs.Count + inStreams
            If total > 0 Then Return total
            Dim countRx As New System.Text.RegularExpressions.Regex("/Type\s*/Pages\b[^>]*?/Count\s+(\d+)|/Count\s+(\d+)[^>]*?/Type\s*/Pages\b")
            For Each c As System.Text.RegularExpressions.Match In countRx.Matches(text)
                total = Math.Max(total, CInt(c.Groups(1).Value & c.Groups(2).Value))
            Next
            Return total
        End Function

        Private Shared Function Inflate(data As Byte(), start As Integer, length As Integer) As String
            Try
                ' Skip the two-byte zlib header; DeflateStream reads the raw deflate data.
                Using src As New System.IO.MemoryStream(data, start + 2, length - 2)
                    Using z As New System.IO.Compression.DeflateStream(src, System.IO.Compression.CompressionMode.Decompress)
                        Using outMs As New System.IO.MemoryStream()
                            z.CopyTo(outMs)
                            Return System.Text.Encoding.GetEncoding(28591).GetString(outMs.ToArray())
                        End Using
                    End Using
                End Using
            Catch
                Return ""
            End Try
        End Function

        ' Sends the loaded file to the chosen printer (or the default one) with CUPS lp; throws when that fails.
        Public Sub Print(settings As O2S.Components.PDFView4NET.Printing.PDFPrintSettings)
            If _bytes Is Nothing Then Throw New InvalidOperationException("No PDF document is loaded.")
            Dim tmp As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "print_" & Guid.NewGuid().ToString("N") & ".pdf")
            System.IO.File.WriteAllBytes(tmp, _bytes)
            Try
                Dim printer As String = Nothing
                If settings IsNot Nothing AndAlso settings.PrinterSettings IsNot Nothing Then printer = settings.PrinterSettings.PrinterName
                Dim psi As New ProcessStartInfo("lp")
                psi.Arguments = If(String.IsNullOrEmpty(printer), "", "-d " & Quote(printer) & " ") & Quote(tmp)
                psi.UseShellExecute = False
                psi.RedirectStandardOutput = True
                psi.RedirectStandardError = True
                psi.CreateNoWindow = True
                Dim p As Process
                Try
                    p = Process.Start(psi)
                Catch ex As Exception
                    Throw New InvalidOperationException("Could not run lp: " & ex.Message, ex)
                End Try
                Using p
                    Dim errText As System.Threading.Tasks.Task(Of String) = p.StandardError.ReadToEndAsync()
                    p.StandardOutput.ReadToEnd()
                    p.WaitForExit()
                    If p.ExitCode <> 0 Then Throw New InvalidOperationException("lp failed (exit code " & p.ExitCode & "): " & errText.Result.Trim())
                End Using
            Finally
                Try
                    System.IO.File.Delete(tmp)
                Catch
                End Try
            End Try
        End Sub

        Private Shared Function Quote(s As String) As String
            Return """" & s.Replace("\", "\\").Replace("""", "\""") & """"
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            _bytes = Nothing
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ' Shows which page of how many at which zoom, as text; no page rendering.
    Public Class PDFPageView
        Inherits System.Windows.Forms.Control

        Private _document As PDFDocument
        Private _pageNumber As Integer
        Private _zoom As Double = 100

        Public Property WorkMode As UserInteractiveWorkMode
        Public Property AutoScroll As Boolean

        Public Property Document As PDFDocument
            Get
                Return _document
            End Get
            Set(value As PDFDocument)
                _document = value
                Invalidate()
            End Set
        End Property

        ' Zero-based page index, kept within the document's page count.
        Public Property PageNumber As Integer
            Get
                Return _pageNumber
            End Get
            Set(value As Integer)
                Dim last As Integer = If(_document Is Nothing, 0, Math.Max(_document.Pages.Count - 1, 0))
                _pageNumber = Math.Max(0, Math.Min(value, last))
                Invalidate()
            End Set
        End Property

        Public Property Zoom As Double
            Get
                Return _zoom
            End Get
            Set(value As Double)
                _zoom = value
                Invalidate()
            End Set
        End Property

        Public Sub GoToFirstPage()
            PageNumber = 0
        End Sub

        Public Sub GoToPrevPage()
            PageNumber = _pageNumber - 1
        End Sub

        Public Sub GoToNextPage()
            PageNumber = _pageNumber + 1
        End Sub

        Public Sub GoToLastPage()
            PageNumber = Integer.MaxValue
        End Sub

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            Dim count As Integer = If(_document Is Nothing, 0, _document.Pages.Count)
            Dim t As String = "Page " & (_pageNumber + 1) & " of " & count & " at " & _zoom & "%"
            System.Windows.Forms.TextRenderer.DrawText(e.Graphics, t, Font, ClientRectangle, ForeColor,
                System.Windows.Forms.TextFormatFlags.HorizontalCenter Or System.Windows.Forms.TextFormatFlags.VerticalCenter)
        End Sub
    End Class

End Namespace

Namespace Global.O2S.Components.PDFView4NET.Printing

    Public Enum PageScaling
        FitToPrintableArea = 0
    End Enum

    Public Class PDFPrintSettings
        Public Property PrinterSettings As System.Drawing.Printing.PrinterSettings
        Public Property PageScaling As Global.O2S.Components.PDFView4NET.Printing.PageScaling

        Public Sub New(printerSettings As System.Drawing.Printing.PrinterSettings)
            Me.PrinterSettings = printerSettings
        End Sub
    End Class

End Namespace
