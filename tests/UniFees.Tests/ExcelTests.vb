Imports System.Data
Imports System.IO
Imports ClosedXML.Excel
Imports GarviLin.UniLibrary

Public Class ExcelTests
    <Fact>
    Public Sub Export_WritesTitlesHeaderAndVisibleCellsInGridOrder()
        Dim dt As New DataTable()
        dt.Columns.Add("Ma_sv", GetType(String))
        dt.Columns.Add("An", GetType(Integer))
        dt.Columns.Add("So_tien", GetType(Decimal))
        dt.Columns.Add("Ngay_thu", GetType(Date))
        dt.Rows.Add("SV002", 1, 1500000D, New Date(2026, 9, 5))
        dt.Rows.Add("SV001", 2, 250000.5D, New Date(2026, 10, 20))
        Dim path As String
        Using frm As New Form(), grid As New DataGridView()
            frm.Controls.Add(grid)
            grid.DataSource = dt
            Dim h = frm.Handle
            grid.Columns("An").Visible = False
            grid.Columns("Ma_sv").HeaderText = "Mã SV"
            grid.Columns("Ngay_thu").DisplayIndex = 1
            grid.Sort(grid.Columns("Ma_sv"), System.ComponentModel.ListSortDirection.Ascending)
            Dim titles As New ArrayList From {
                New Xls_title("A1", "C1", "DANH SÁCH BIÊN LAI THU", New Font("Times New Roman", 14, FontStyle.Bold), Color.Red),
                New Xls_title("A2", "A2", "HỌC KỲ : 1", New Font("Arial", 13, FontStyle.Italic), Color.Black)}
            Dim xls As New ExportToExcel()
            Using box As New MsgBoxCloser()
                xls.ExportFromDataGridViewToExcel(grid, titles, 3, 1, "Times New Roman", 12)
                path = xls.FileName
            End Using
        End Using
        Try
            Using wb As New XLWorkbook(path)
                Dim ws = wb.Worksheet(1)
                Assert.Equal("DANH SÁCH BIÊN LAI THU", ws.Cell("A1").GetString())
                Assert.True(ws.Cell("B1").IsMerged())
                Assert.True(ws.Cell("C1").IsMerged())
                Assert.False(ws.Cell("D1").IsMerged() OrElse ws.Cell("A2").IsMerged())
                Assert.True(ws.Cell("A1").Style.Font.Bold)
                Assert.Equal(14.0, ws.Cell("A1").Style.Font.FontSize)
                Assert.Equal(XLColor.FromColor(Color.Red), ws.Cell("A1").Style.Font.FontColor)
                Assert.Equal("HỌC KỲ : 1", ws.Cell("A2").GetString())
                Assert.True(ws.Cell("A2").Style.Font.Italic)
                Assert.Equal("Arial", ws.Cell("A2").Style.Font.FontName)
                Assert.Equal(New String() {"Mã SV", "Ngay_thu", "So_tien", ""}, Enumerable.Range(1, 4).Select(Function(c) ws.Cell(3, c).GetString()).ToArray())
                Assert.Equal("SV001", ws.Cell("A4").GetString())
                Assert.Equal(New Date(2026, 10, 20), ws.Cell("B4").GetDateTime())
                Assert.Equal(250000.5, ws.Cell("C4").GetDouble())
                Assert.Equal("SV002", ws.Cell("A5").GetString())
                Assert.Equal(1500000.0, ws.Cell("C5").GetDouble())
                Assert.True(ws.Cell("A6").IsEmpty())
                Assert.Equal("Times New Roman", ws.Cell("C5").Style.Font.FontName)
                Assert.Equal(12.0, ws.Cell("C5").Style.Font.FontSize)
            End Using
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub Import_ListsSheetsAndReadsSheetWithHeaderRowAndDates()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "import_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Using wb As New XLWorkbook()
            wb.Worksheets.Add("Tong hop").Cell("A1").Value = "x"
            Dim ws = wb.Worksheets.Add("Bien lai")
            ws.Cell("A1").Value = "Ma_sv" : ws.Cell("B1").Value = "So_tien" : ws.Cell("C1").Value = "Ngay_thu" : ws.Cell("D1").Value = "Ghi_chu"
            ws.Cell("A2").Value = 2012345 : ws.Cell("B2").Value = 1500000 : ws.Cell("C2").Value = New Date(2026, 9, 5)
            ws.Cell("A3").Value = "SV001" : ws.Cell("B3").Value = 250000 : ws.Cell("C3").Value = New Date(2026, 12, 31) : ws.Cell("D3").Value = "nộp muộn"
            wb.SaveAs(path)
        End Using
        Try
            Dim xls As New ExportToExcel()
            Dim sheets = xls.GetSheetNameTable(path)
            Assert.Equal(New String() {"Tong hop", "Bien lai"}, sheets.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("SheetName1"))).ToArray())
            Assert.Equal("Bien lai", sheets.Rows(1)("SheetName"))

            Dim dt = xls.GetDataTable(path, CStr(sheets.Rows(1)("SheetName1")), 1)
            Assert.Equal(New String() {"Ma_sv", "So_tien", "Ngay_thu", "Ghi_chu"}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray())
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("2012345", dt.Rows(0)("Ma_sv"))
            Assert.Equal("SV001", dt.Rows(1)(0))
            Assert.Equal(1500000.0, dt.Rows(0)("So_tien"))
            Assert.Equal(New Date(2026, 12, 31), dt.Rows(1)("Ngay_thu"))
            Assert.True(IsDate(dt.Rows(0)("Ngay_thu").ToString()))
            Assert.Equal(DBNull.Value, dt.Rows(0)("Ghi_chu"))
            Assert.Equal("nộp muộn", dt.Rows(1)("ghi_chu"))
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Fact>
    Public Sub Import_MissingFileOrSheetThrows()
        Dim xls As New ExportToExcel()
        Dim missing = IO.Path.Combine(IO.Path.GetTempPath(), "missing_" & Guid.NewGuid().ToString("N") & ".xlsx")
        Assert.Throws(Of FileNotFoundException)(Function() xls.GetSheetNameTable(missing))
        Assert.Throws(Of FileNotFoundException)(Function() xls.GetDataTable(missing, "Sheet1", 1))
    End Sub
End Class
