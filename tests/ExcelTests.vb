''' <summary>The Excel export job: excelexport fills a sheet through the Excel stand-in and saves it as .xls.</summary>
Public Class ExcelTests

    <Fact>
    Public Sub ExportWritesThePatientsReadingsAndNoneWithoutAny()
        Dim dir = FreshApp()
        Dim sql = dbconn.sqlite.CreateCommand()
        Dim add = Function(name As String, readings As String)      ' a patient and its readings; gives its id
                      sql.CommandText = "INSERT INTO patients (firstname, surname, addr1) VALUES (" & name & ", '1 Lane'); SELECT last_insert_rowid()"
                      Dim id = CLng(sql.ExecuteScalar())
                      sql.CommandText = "INSERT INTO readings (patientid, readingdate, ppm, cohb, deleted, testtype) VALUES " & readings.Replace("@", id)
                      sql.ExecuteNonQuery()
                      Return id
                  End Function
        Dim ingrid = add("'Ingrid', 'Solberg'", "(@, '2026-11-02 09:15:00', 18, 2.88, 0, 2), (@, '2026-11-16 10:40:00', 7, 1.12, 0, 1), (@, '2026-12-01 14:05:00', 25, 4.0, -1, 2)")
        Dim per = add("'Per', 'Dahl'", "(@, '2026-11-02 09:00:00', 9, 1.44, -1, 2)")

        Dim file = IO.Path.Combine(dir, "solberg.xls")
        Answer(file)
        Assert.Equal(file, bits.excelexport(ingrid))
        Assert.Equal("Select Filename For Exported Excel File", Seen(0))
        Dim sheet As NPOI.SS.UserModel.ISheet
        Using s = IO.File.OpenRead(file)
            sheet = New NPOI.HSSF.UserModel.HSSFWorkbook(s).GetSheetAt(0)
        End Using
        Dim row = Function(r As Integer) String.Join("|", sheet.GetRow(r).Cells.Select(
            Function(c) If(c.CellType = NPOI.SS.UserModel.CellType.String, c.StringCellValue,
                        If(NPOI.SS.UserModel.DateUtil.IsCellDateFormatted(c), NPOI.SS.UserModel.DateUtil.GetJavaDate(c.NumericCellValue).ToString("yyyy-MM-dd HH:mm"),
                           c.NumericCellValue.ToString(Globalization.CultureInfo.InvariantCulture)))))
        Assert.Equal("Patient: Ingrid Solberg", row(1))
        Assert.Equal("No|Date / Time|PPM|%COHb|Test Type", row(3))
        Assert.Equal("0|2026-11-02 09:15|18|2.88|Breath Test", row(4))
        Assert.Equal("1|2026-11-16 10:40|7|1.12|Face Mask", row(5))
        Assert.Null(sheet.GetRow(6))                       ' the deleted reading is left out

        ' Per Dahl's only reading is deleted: no sheet, no file.
        Answer(IO.Path.Combine(dir, "dahl.xls"))
        Assert.Equal("none", bits.excelexport(per))
        Assert.False(IO.File.Exists(IO.Path.Combine(dir, "dahl.xls")))
    End Sub
End Class
