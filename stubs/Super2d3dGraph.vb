' Stand-in for the third-party 2D/3D chart control (Super2d3dGraph, SeriesFactory and their enums): draws series as plain lines on a bitmap.
Namespace Global.Super2d3dGraphLibrary

    ' Each enum carries both spellings the program's files use; names that mean the same thing share a value.
    Public Enum STYLE2D3D
        SimpleLine2D = 0
        STYLE3D_3DLINE = 1
    End Enum

    Public Enum STYLEBACKGROUND
        Normal = 0
        STYLEBK_GRADIENT = 1
    End Enum

    Public Enum SCALEMODE
        LimitEntered = 0
        SCALE_VALUES_OVERRIDE = 0
    End Enum

    Public Enum LANGUAGE
        English = 0
    End Enum

    Public Enum CALCULATION
        CALCULATION_NONE = 0
        Average = 1
    End Enum

    Public Enum STYLEALIGNMENT
        Top = 0
        ALIGNMENT_CENTER = 1
    End Enum

    Public Enum STYLEPOINT
        GRAPH_POINT_NONE = 0
        ShowPoints = 1
    End Enum

    Public Enum STYLECAPTIONLOCATION
        Normal = 0
        CAPTION_LOCATION_DEFAULT = 0
    End Enum

    Public Enum STYLECAPTION
        Normal = 0
        CAPTION_SHOW_YVALUE = 1
    End Enum

    Public Enum STYLEWALLBACKGROUND
        Normal = 0
        STYLEWALLS_TRANSPARENT1 = 1
    End Enum

    Public Enum STYLEWALLS
        Hide = 0
        STYLE3D_NONE = 0
    End Enum

    Public Enum STYLEYAXISLOCATION
        Left = 0
        YAXIS_LOCATION_LEFT = 0
    End Enum

    Public Class Super2d3dGraph
        Inherits System.Windows.Forms.Control

        Private _image As System.Drawing.Image
        Private _ownImage As Boolean

        Public Property AutoRefresh As Boolean
        Public Property BackStyle As STYLEBACKGROUND
        Public Property BorderColor As System.Drawing.Color
        Public Property BubbleMaxRadius As Short
        Public Property BuiltinDialogAllowed As Boolean
        Public Property BuiltinDialogLanguage As LANGUAGE
        Public Property Calculation As CALCULATION
        Public Property CastShadows As Boolean
        Public Property ChartInnerRectangle As System.Drawing.Rectangle
        Public Property CompositeMode As Boolean
        Public Property DataTableBackColor As System.Drawing.Color
        Public Property DataTableColor As System.Drawing.Color
        Public Property DataTableFont As System.Drawing.Font
        Public Property DataTableLastIndex As Short
        Public Property DataTableStartIndex As Short
        Public Property DataTableText As String
        Public Property Depth As Integer
        Public Property GanttSetToday As Date
        Public Property GanttSetTodayLabel As String
        Public Property GaugeBackStyle As Object
        Public Property GaugeBigTickStyle As Object
        Public Property GaugeBorderStyle As Object
        Public Property GaugeCentralCircleBackStyle As Object
        Public Property GaugeCentralCircleBorderStyle As Object
        Public Property GaugeCentralCircleRadius As Object
        Public Property GaugeMarginFactor As Single
        Public Property GaugeNeedleStyle As Object
        Public Property GaugeSmallTickStyle As Object
        Public Property GridBackgroundImage As System.Drawing.Image
        Public Property GridBackgroundImageTransparency As Short
        Public Property HoleSize As Short
        Public Property HotSpotBackColor As System.Drawing.Color
        Public Property HotSpotColor As System.Drawing.Color
        Public Property HotSpotDateTimeFormat As String
        Public Property HotSpotNumericFormat As String
        Public Property HotSpotsEnabled As Boolean
        Public Property HotSpotShowCross As Boolean
        Public Property HotSpotTooltips As String()
        Public Property ItemColors As System.Drawing.Color()
        Public Property ItemsHighlight As Boolean()
        Public Property ItemsLegend As String()
        Public Property LegendAlignment As STYLEALIGNMENT
        Public Property LegendBackColor As System.Drawing.Color
        Public Property LegendColor As System.Drawing.Color
        Public Property LegendFont As System.Drawing.Font
        Public Property LegendText As String
        Public Property LicenseeIdentifier As String
        Public Property MarginBottom As Integer
        Public Property MarginLeft As Integer
        Public Property MarginRight As Integer
        Public Property MarginTop As Integer
        Public Property MarkHighest As Boolean
        Public Property MarkLowest As Boolean
        Public Property PointSize As Short
        Public Property PointStyle As STYLEPOINT
        Public Property Quality As System.Drawing.Drawing2D.SmoothingMode
        Public Property Resolution As Integer
        ' One ArrayList of System.Drawing.PointF per series, as SeriesFactory.ApplyTo hands them over.
        Public Property Series As System.Collections.ArrayList()
        Public Property SeriesBorderStyle As System.Drawing.Pen()
        Public Property SeriesColor As System.Drawing.Color()
        Public Property SeriesFillStyle As System.Drawing.Brush()
        Public Property SeriesLegend As String()
        Public Property SeriesLineStyle As System.Drawing.Pen()
        Public Property SeriesPictures As System.Drawing.Image()
        Public Property ShadowColored As Boolean
        Public Property ShadowOffset As Short
        Public Property ShadowSmooth As Boolean
        Public Property ShowDataTable As Boolean
        Public Property ShowDividersX As Boolean
        Public Property ShowDividersZ As Boolean
        Public Property ShowItemsLegend As Boolean
        Public Property ShowLegend As Boolean
        Public Property ShowLegendInDataTable As Boolean
        Public Property ShowPoints As Boolean
        Public Property ShowSolidColors As Boolean
        Public Property ShowSurface As Boolean
        Public Property ShowValues As Boolean
        Public Property ShowValuesMax As Double
        Public Property ShowValuesMin As Double
        Public Property ShowXAxis As Boolean
        Public Property ShowYAxis As Boolean
        Public Property ShowZAxis As Boolean
        Public Property SlantX As Single
        Public Property SlantY As Single
        Public Property Style As STYLE2D3D
        Public Property Thickness As Single
        Public Property Title As String
        Public Property TitleColor As System.Drawing.Color
        Public Property TitleFont As System.Drawing.Font
        Public Property ValuesAlignment As System.Drawing.StringAlignment
        Public Property ValuesBackColor As System.Drawing.Color
        Public Property ValuesCaptions As String()
        Public Property ValuesColor As System.Drawing.Color
        Public Property ValuesFont As System.Drawing.Font
        Public Property ValuesFormat As String
        Public Property ValuesLocationStyle As STYLECAPTIONLOCATION
        Public Property ValuesStyle As STYLECAPTION
        Public Property WallsBackColorPrincipal As System.Drawing.Color
        Public Property WallsBackColorSecondary As System.Drawing.Color
        Public Property WallsBackStyle As STYLEWALLBACKGROUND
        Public Property WallStyle As STYLEWALLS
        Public Property XAxisAngle As Single
        Public Property XAxisColor As System.Drawing.Color
        Public Property XAxisDividersCount As Long
        Public Property XAxisHeight As Integer
        Public Property XAxisLabelsRotated As Boolean
        Public Property XAxisLabelsRotated90 As Boolean
        Public Property XAxisNumericFormat As String
        Public Property XAxisScaleMaximum As Single
        Public Property XAxisScaleMaximumDateTime As Date
        Public Property XAxisScaleMinimum As Single
        Public Property XAxisScaleMinimumDateTime As Date
        Public Property XAxisScaleMode As SCALEMODE
        Public Property XAxisTickLength As Short
        Public Property XAxisTitle As String
        Public Property XAxisTitleFont As System.Drawing.Font
        Public Property XAxisValuesFont As System.Drawing.Font
        Public Property YAxisAngle As Single
        Public Property YAxisColor As System.Drawing.Color
        Public Property YAxisDividersCount As Long
        Public Property YAxisIndicators As Object
        Public Property YAxisLabelsRotated As Boolean
        Public Property YAxisLeftWidth As Integer
        Public Property YAxisLocation As STYLEYAXISLOCATION
        Public Property YAxisNumericFormat As String
        Public Property YAxisRightWidth As Integer
        Public Property YAxisScaleMaximum As Single
        Public Property YAxisScaleMinimum As Single
        Public Property YAxisScaleMode As SCALEMODE
        Public Property YAxisShowDividers As Boolean
        Public Property YAxisTickLength As Integer
        Public Property YAxisTitle As String
        Public Property YAxisTitleFont As System.Drawing.Font
        Public Property YAxisValuesFont As System.Drawing.Font
        Public Property ZAxisAngle As Single
        Public Property ZAxisColor As System.Drawing.Color
        Public Property ZAxisDividersCount As Long
        Public Property ZAxisNumericFormat As String
        Public Property ZAxisScaleMaximum As Single
        Public Property ZAxisScaleMinimum As Single
        Public Property ZAxisScaleMode As SCALEMODE
        Public Property ZAxisShowDividers As Boolean
        Public Property ZAxisTickLength As Short
        Public Property ZAxisTitle As String
        Public Property ZAxisValuesFont As System.Drawing.Font

        ' The chart bitmap made by RefreshChart; the designer may also assign one (or Nothing).
        Public Property Image As System.Drawing.Image
            Get
                Return _image
            End Get
            Set(value As System.Drawing.Image)
                If _ownImage AndAlso _image IsNot Nothing AndAlso _image IsNot value Then _image.Dispose()
                _image = value
                _ownImage = False
                Invalidate()
            End Set
        End Property

        ' Draws every series as a line on a white bitmap of Width x Height and keeps it in Image.
        Public Sub RefreshChart()
            Dim w As Integer = Math.Max(Width, 1), h As Integer = Math.Max(Height, 1)
            Dim bmp As New System.Drawing.Bitmap(w, h)
            Dim xMin As Double = XAxisScaleMinimum, xMax As Double = XAxisScaleMaximum
            Dim yMin As Double = YAxisScaleMinimum, yMax As Double = YAxisScaleMaximum
            ' The entered limits are used; an empty Y range is widened by one.
            If yMax <= yMin Then yMax = yMin + 1
            Dim font As System.Drawing.Font = YAxisValuesFont
            Using g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
                g.Clear(System.Drawing.Color.White)
                g.SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.AntiAlias
                Dim yLabelW As Single = g.MeasureString((-Math.Abs(yMax)).ToString("0.##"), font).Width + 4
                ' An axis title, even a blank one, takes a band of its font's height: left of the Y
                ' values, below the X values. printresults writes its own labels into those bands.
                Dim yTitleFont As System.Drawing.Font = YAxisTitleFont, xTitleFont As System.Drawing.Font = XAxisTitleFont
                Dim yTitleW As Single = If(String.IsNullOrEmpty(YAxisTitle), 0, yTitleFont.Height + 4)
                Dim xTitleH As Single = If(String.IsNullOrEmpty(XAxisTitle), 0, xTitleFont.Height + 8)
                Dim area As New System.Drawing.RectangleF(MarginLeft + yTitleW + yLabelW, MarginTop + font.Height \ 2,
                    w - MarginLeft - MarginRight - yTitleW - yLabelW - 2, h - MarginTop - MarginBottom - font.Height * 1.5F - 4 - xTitleH)
                Dim px As Func(Of Double, Single) = Function(x As Double) As Single
                             If xMax = xMin Then Return area.Left + area.Width / 2
                             Return CSng(area.Left + (x - xMin) / (xMax - xMin) * area.Width)
                         End Function
                Dim py As Func(Of Double, Single) = Function(y As Double) As Single
                             Return CSng(area.Bottom - (y - yMin) / (yMax - yMin) * area.Height)
                         End Function
                ' Simple axes: Y ticks with values, X ticks with reading numbers.
                Dim axisPen As New System.Drawing.Pen(XAxisColor)
                g.DrawLine(axisPen, area.Left, area.Top, area.Left, area.Bottom)
                g.DrawLine(axisPen, area.Left, area.Bottom, area.Right, area.Bottom)
                Dim yDiv As Long = YAxisDividersCount
                For i As Integer = 0 To CInt(yDiv)
                    Dim v As Double = yMin + (yMax - yMin) * i / yDiv, yy As Single = py(v)
                    g.DrawLine(axisPen, area.Left - 3, yy, area.Left, yy)
                    Dim t As String = v.ToString("0.##") : Dim sz As System.Drawing.SizeF = g.MeasureString(t, font)
                    g.DrawString(t, font, System.Drawing.Brushes.Black, area.Left - 3 - sz.Width, yy - sz.Height / 2)
                Next
                Dim xDiv As Long = If(XAxisDividersCount > 0, XAxisDividersCount, 1)
                If xMax = xMin Then xDiv = 0
                Dim labelStep As Integer = CInt(Math.Max(1, Math.Ceiling(xDiv * 30 / Math.Max(area.Width, 1))))
                For i As Integer = 0 To CInt(Math.Min(xDiv, 1000))
                    Dim v As Double = If(xDiv = 0, xMin, xMin + (xMax - xMin) * i / xDiv), xx As Single = px(v)
                    g.DrawLine(axisPen, xx, area.Bottom, xx, area.Bottom + 3)
                    If i Mod labelStep = 0 Then
                        Dim t As String = v.ToString("0.##") : Dim sz As System.Drawing.SizeF = g.MeasureString(t, font)
                        g.DrawString(t, font, System.Drawing.Brushes.Black, xx - sz.Width / 2, area.Bottom + 3)
                    End If
                Next
                axisPen.Dispose()
                If xTitleH > 0 Then
                    Dim sz As System.Drawing.SizeF = g.MeasureString(XAxisTitle, xTitleFont)
                    g.DrawString(XAxisTitle, xTitleFont, System.Drawing.Brushes.Black, area.Left + (area.Width - sz.Width) / 2, area.Bottom + 3 + font.Height)
                End If
                If yTitleW > 0 Then
                    Dim sz As System.Drawing.SizeF = g.MeasureString(YAxisTitle, yTitleFont)
                    Dim st As System.Drawing.Drawing2D.GraphicsState = g.Save()
                    g.TranslateTransform(MarginLeft, area.Top + (area.Height + sz.Width) / 2)
                    g.RotateTransform(-90)
                    g.DrawString(YAxisTitle, yTitleFont, System.Drawing.Brushes.Black, 0, 0)
                    g.Restore(st)
                End If
                ' Series lines, one pen per series, cycling through SeriesLineStyle.
                g.SetClip(System.Drawing.RectangleF.Inflate(area, 4, 4))
                For si As Integer = 0 To Series.Length - 1
                    Dim pen As System.Drawing.Pen = SeriesLineStyle(si Mod SeriesLineStyle.Length)
                    Dim line As New List(Of System.Drawing.PointF)
                    For Each p As System.Drawing.PointF In Series(si)
                        line.Add(New System.Drawing.PointF(px(p.X), py(p.Y)))
                    Next
                    If line.Count > 1 AndAlso xMax <> xMin Then
                        g.DrawLines(pen, line.ToArray())
                    Else
                        ' A single reading (or an X range of 0..0): a short mark with a dot.
                        For Each q As System.Drawing.PointF In line
                            g.DrawLine(pen, q.X - 6, q.Y, q.X + 6, q.Y)
                            Dim r As Single = Math.Max(pen.Width, 1.5F) + 1
                            Using b As New System.Drawing.SolidBrush(pen.Color)
                                g.FillEllipse(b, q.X - r, q.Y - r, 2 * r, 2 * r)
                            End Using
                        Next
                    End If
                Next
            End Using
            Image = bmp
            _ownImage = True
        End Sub

        Protected Overrides Sub OnPaint(e As System.Windows.Forms.PaintEventArgs)
            MyBase.OnPaint(e)
            If _image IsNot Nothing Then e.Graphics.DrawImage(_image, 0, 0)
        End Sub
    End Class

    ' Collects series of (x, y) points and hands them to a graph.
    Public Class SeriesFactory
        Private ReadOnly _series As New List(Of System.Collections.ArrayList)

        Public Sub NewSerie()
            _series.Add(New System.Collections.ArrayList())
        End Sub

        Public Sub AddPoint(x As Double, y As Double)
            _series(_series.Count - 1).Add(New System.Drawing.PointF(CSng(x), CSng(y)))
        End Sub

        Public Sub ApplyTo(graph As Super2d3dGraph)
            graph.Series = _series.ToArray()
        End Sub
    End Class

End Namespace
