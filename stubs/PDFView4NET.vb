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

        ' Reads the whole PDF from the stream (left open for the caller); PDFsharp counts its pages.
        Public Sub Load(stream As System.IO.Stream)
            If stream.CanSeek Then stream.Position = 0
            Using ms As New System.IO.MemoryStream()
                stream.CopyTo(ms)
                _bytes = ms.ToArray()
            End Using
            Using ms As New System.IO.MemoryStream(_bytes)
                _pages.CountValue = PdfSharp.Pdf.IO.PdfReader.Open(ms, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import).PageCount
            End Using
        End Sub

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
                Using p As Process = Process.Start(psi)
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
