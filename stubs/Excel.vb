' Stand-in for Microsoft Excel's COM automation server ("Excel.Application"), which excelexport (bits.vb) and
' checkexcel (front.vb) drive through late binding. Under Mono, CreateObject("Excel.Application") creates the
' class whose ProgId attribute matches, looking first in the calling assembly (this program), so this one plugs in;
' GetObject(, "Excel.Application") still raises ("Cannot create ActiveX component."), which excelexport reads
' as "Excel is not running".
' Cells and formats are kept in memory; SaveAs writes them to a real .xls (BIFF8) file with NPOI.
' Only the members those two callers use are here.
<System.Runtime.InteropServices.ProgId("Excel.Application")>
Public Class ExcelApplication
    Public Property Visible As Boolean
    Public Property DisplayAlerts As Boolean = True
    Public ReadOnly Property Workbooks As New ExcelWorkbooks

    Public ReadOnly Property Application As ExcelApplication
        Get
            Return Me
        End Get
    End Property

    Public Sub Quit()
    End Sub
End Class

Public Class ExcelWorkbooks
    Public Function Add() As ExcelWorkbook
        Dim book As New ExcelWorkbook
        book.Worksheets.Add()
        Return book
    End Function
End Class

Public Class ExcelWorkbook
    Public ReadOnly Property Worksheets As New ExcelWorksheets

    Public Sub SaveAs(Filename As String)
        Dim book As New NPOI.HSSF.UserModel.HSSFWorkbook
        For Each sheet In Worksheets.Items
            sheet.WriteTo(book)
        Next
        Using file As New System.IO.FileStream(Filename, System.IO.FileMode.Create)
            book.Write(file)
        End Using
    End Sub

    Public Sub Close(Optional SaveChanges As Boolean = False)
    End Sub
End Class

Public Class ExcelWorksheets
    Friend ReadOnly Items As New List(Of ExcelWorksheet)

    Default Public ReadOnly Property Item(index As Integer) As ExcelWorksheet
        Get
            Return Items(index - 1)
        End Get
    End Property

    Public Function Add() As ExcelWorksheet   ' Excel puts a new sheet before the active (first) one
        Items.Insert(0, New ExcelWorksheet With {.Name = "Sheet" & (Items.Count + 1)})
        Return Items(0)
    End Function
End Class

' A block of cells: rows R1..R2 by columns C1..C2, 1-based; R1 = 0 means whole columns, C1 = 0 whole rows.
Public Class ExcelRange
    Friend R1, R2, C1, C2 As Integer
    Public Property Value As Object
    Public ReadOnly Property Font As New ExcelFont
    Public Property MergeCells As Boolean
    Public Property ColumnWidth As Double
    Public Property HorizontalAlignment As Integer = 1  ' xlGeneral; xlLeft -4131, xlCenter -4108, xlRight -4152
    Public Property NumberFormat As String = "General"
    Public Property WrapText As Boolean

    Friend Function Covers(r As Integer, c As Integer) As Boolean
        Return (R1 = 0 OrElse (r >= R1 AndAlso r <= R2)) AndAlso (C1 = 0 OrElse (c >= C1 AndAlso c <= C2))
    End Function
End Class

Public Class ExcelFont
    Public Property Bold As Boolean
End Class

Public Class ExcelWorksheet
    Public Property Name As String
    Private ReadOnly ranges As New Dictionary(Of String, ExcelRange)

    Public Function Cells(row As Integer, column As Integer) As ExcelRange
        Return Range(row, row, column, column)
    End Function

    Public Function Rows(address As String) As ExcelRange        ' "2:2"
        Dim p = address.Split(":"c)
        Return Range(CInt(p(0)), CInt(p(p.Length - 1)), 0, 0)
    End Function

    Public Function Columns(address As String) As ExcelRange     ' "A:A"
        Dim p = address.Split(":"c)
        Return Range(0, 0, ColumnNumber(p(0)), ColumnNumber(p(p.Length - 1)))
    End Function

    Private Shared Function ColumnNumber(letters As String) As Integer
        Dim n = 0
        For Each ch In letters.Trim().ToUpperInvariant()
            n = n * 26 + AscW(ch) - 64
        Next
        Return n
    End Function

    Private Function Range(r1 As Integer, r2 As Integer, c1 As Integer, c2 As Integer) As ExcelRange
        Dim key = String.Join(",", r1, r2, c1, c2)
        If Not ranges.ContainsKey(key) Then ranges(key) = New ExcelRange With {.R1 = r1, .R2 = r2, .C1 = c1, .C2 = c2}
        Return ranges(key)
    End Function

    ' Writes this sheet into an NPOI workbook: values, widths, merges and a cell style per mix of formats.
    Friend Sub WriteTo(book As NPOI.HSSF.UserModel.HSSFWorkbook)
        Dim sheet = book.CreateSheet(Name)
        Dim styles As New Dictionary(Of String, NPOI.SS.UserModel.ICellStyle)
        Dim styleFor = Function(r As Integer, c As Integer, value As Object) As NPOI.SS.UserModel.ICellStyle
                           ' formats of every range over the cell (r = 0: whole column, c = 0: whole row)
                           Dim bold = False, wrap = False, align = 1, format = "General"
                           For Each g In ranges.Values
                               If Not g.Covers(r, c) Then Continue For
                               bold = bold Or g.Font.Bold
                               wrap = wrap Or g.WrapText
                               If g.HorizontalAlignment <> 1 Then align = g.HorizontalAlignment
                               If g.NumberFormat <> "General" Then format = g.NumberFormat
                           Next
                           If TypeOf value Is Date AndAlso format = "General" Then
                               format = If(CDate(value).TimeOfDay = TimeSpan.Zero, "m/d/yy", "m/d/yy h:mm") ' Excel's built-in short date (+ time)
                           End If
                           Dim key = String.Join("|", bold, wrap, align, format)
                           If key = "False|False|1|General" Then Return Nothing
                           If Not styles.ContainsKey(key) Then
                               Dim st = book.CreateCellStyle()
                               If bold Then
                                   Dim f = book.CreateFont()
                                   f.IsBold = True
                                   st.SetFont(f)
                               End If
                               st.WrapText = wrap
                               st.Alignment = If(align = -4131, NPOI.SS.UserModel.HorizontalAlignment.Left,
                                              If(align = -4108, NPOI.SS.UserModel.HorizontalAlignment.Center,
                                              If(align = -4152, NPOI.SS.UserModel.HorizontalAlignment.Right,
                                                 NPOI.SS.UserModel.HorizontalAlignment.General)))
                               st.DataFormat = book.CreateDataFormat().GetFormat(format)
                               styles(key) = st
                           End If
                           Return styles(key)
                       End Function
        Dim rowAt = Function(r As Integer) If(sheet.GetRow(r - 1), sheet.CreateRow(r - 1))

        For Each g In ranges.Values
            If g.R1 = 0 Then                                   ' whole columns
                For c = g.C1 To g.C2
                    If g.ColumnWidth > 0 Then sheet.SetColumnWidth(c - 1, CInt((g.ColumnWidth + 5 / 7) * 256)) ' Excel adds 5px padding
                    Dim st = styleFor(0, c, Nothing)
                    If st IsNot Nothing Then sheet.SetDefaultColumnStyle(c - 1, st)
                Next
            ElseIf g.C1 = 0 Then                               ' whole rows
                For r = g.R1 To g.R2
                    Dim st = styleFor(r, 0, Nothing)
                    If st IsNot Nothing Then rowAt(r).RowStyle = st
                Next
            ElseIf g.Value IsNot Nothing AndAlso Not IsDBNull(g.Value) Then   ' a cell
                Dim cell = rowAt(g.R1).CreateCell(g.C1 - 1)
                Dim v = g.Value
                If TypeOf v Is Date Then
                    cell.SetCellValue(CDate(v))
                ElseIf TypeOf v Is Boolean Then
                    cell.SetCellValue(CBool(v))
                ElseIf TypeOf v Is String OrElse TypeOf v Is Char OrElse Not IsNumeric(v) Then
                    cell.SetCellValue(CStr(v))
                Else
                    cell.SetCellValue(If(TypeOf v Is Single, CDbl(CStr(v)), CDbl(v)))   ' Single 2.56 as 2.56, not 2.5599999
                End If
                Dim st = styleFor(g.R1, g.C1, v)
                If st IsNot Nothing Then cell.CellStyle = st
            End If
            If g.MergeCells Then
                sheet.AddMergedRegion(New NPOI.SS.Util.CellRangeAddress(If(g.R1 = 0, 0, g.R1 - 1), If(g.R1 = 0, 65535, g.R2 - 1),
                                                                         If(g.C1 = 0, 0, g.C1 - 1), If(g.C1 = 0, 255, g.C2 - 1)))
            End If
        Next
    End Sub
End Class
