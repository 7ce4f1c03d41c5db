Imports System.Collections
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.IO
Imports System.Windows.Forms
Imports ClosedXML.Excel

''' <summary>Excel in and out (.xlsx) on ClosedXML: a grid to a new workbook that opens in the user's program,
''' and the sheets of a workbook as DataTables for the import screens.</summary>
Public Class ExportToExcel
    ''' <summary>The workbook that the last export wrote.</summary>
    Public ReadOnly Property FileName As String

    ''' <summary>Writes the grid as the user sees it (visible columns in display order, header texts, visible rows in
    ''' their order) from (startRow, startCol), titles above it, then opens the workbook in the program that the
    ''' system associates with .xlsx.</summary>
    Public Sub ExportFromDataGridViewToExcel(grid As DataGridView, titles As ArrayList, startRow As Integer, startCol As Integer, fontName As String, fontSize As Integer)
        Dim cols = grid.Columns.Cast(Of DataGridViewColumn)().Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList()
        Using wb As New XLWorkbook()
            Dim ws = wb.Worksheets.Add("Sheet1")
            ws.Style.Font.FontName = fontName
            ws.Style.Font.FontSize = fontSize
            If titles IsNot Nothing Then
                For Each t As Xls_title In titles
                    Dim rng = ws.Range(t.FromCell & ":" & t.ToCell)
                    If Not String.Equals(t.FromCell, t.ToCell, StringComparison.OrdinalIgnoreCase) Then
                        rng.Merge()
                        rng.Style.Alignment.Horizontal = XLAlignmentHorizontalValues.Center
                    End If
                    rng.FirstCell().Value = t.Text
                    With rng.Style.Font
                        ' The name the caller asked for, not the family that this machine substitutes for it.
                        .FontName = If(String.IsNullOrEmpty(t.Font.OriginalFontName), t.Font.Name, t.Font.OriginalFontName)
                        .FontSize = t.Font.SizeInPoints
                        .Bold = t.Font.Bold
                        .Italic = t.Font.Italic
                        .Underline = If(t.Font.Underline, XLFontUnderlineValues.Single, XLFontUnderlineValues.None)
                        .FontColor = XLColor.FromColor(t.Color)
                    End With
                Next
            End If
            Dim r = startRow
            For i = 0 To cols.Count - 1
                ws.Cell(r, startCol + i).Value = cols(i).HeaderText
                ws.Column(startCol + i).Width = Math.Max(4, cols(i).Width / 7.0)
            Next
            For Each row As DataGridViewRow In grid.Rows
                If row.IsNewRow OrElse Not row.Visible Then Continue For
                r += 1
                For i = 0 To cols.Count - 1
                    Dim cell = ws.Cell(r, startCol + i)
                    Dim v = row.Cells(cols(i).Index).Value
                    Select Case True
                        Case v Is Nothing OrElse IsDBNull(v)
                        Case TypeOf v Is DateTime
                            cell.Value = CDate(v)
                            cell.Style.DateFormat.Format = If(CDate(v).TimeOfDay = TimeSpan.Zero, "dd/MM/yyyy", "dd/MM/yyyy HH:mm")
                        Case TypeOf v Is Boolean
                            cell.Value = CBool(v)
                        Case TypeOf v Is Byte, TypeOf v Is Short, TypeOf v Is Integer, TypeOf v Is Long, TypeOf v Is Decimal, TypeOf v Is Single, TypeOf v Is Double
                            cell.Value = CDbl(v)
                            cell.Style.NumberFormat.Format = If(CDbl(v) = Math.Truncate(CDbl(v)), "#,##0", "#,##0.##")
                        Case Else
                            cell.Value = If(row.Cells(cols(i).Index).FormattedValue, v).ToString()
                    End Select
                Next
            Next
            If cols.Count > 0 Then
                Dim table = ws.Range(startRow, startCol, r, startCol + cols.Count - 1)
                table.Style.Border.OutsideBorder = XLBorderStyleValues.Thin
                table.Style.Border.InsideBorder = XLBorderStyleValues.Thin
                table.FirstRow().Style.Font.Bold = True
            End If
            _FileName = Path.Combine(Path.GetTempPath(), "UniFees_" & Date.Now.ToString("yyyyMMdd_HHmmss_") & Guid.NewGuid().ToString("N").Substring(0, 6) & ".xlsx")
            wb.SaveAs(_FileName)
        End Using
        Try
            Process.Start(New ProcessStartInfo(_FileName) With {.UseShellExecute = True})
        Catch ex As Win32Exception
            ' No program is associated with .xlsx here: the workbook stays in the temp folder, and the user is told where.
            MessageBox.Show("Không có chương trình nào mở được tệp Excel. Tệp đã được ghi tại:" & vbCrLf & _FileName, "Thông báo", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    ''' <summary>One row per worksheet in workbook order; SheetName and SheetName1 both hold its name.</summary>
    Public Function GetSheetNameTable(fileName As String) As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("SheetName", GetType(String))
        dt.Columns.Add("SheetName1", GetType(String))
        Using wb = OpenWorkbook(fileName)
            For Each ws In wb.Worksheets
                dt.Rows.Add(ws.Name, ws.Name)
            Next
        End Using
        Return dt
    End Function

    ''' <summary>The sheet with row headerRow as column names (columns in sheet order) and the rows below it:
    ''' numbers as Double, dates as DateTime, text as String, blanks as DBNull; a column of mixed kinds is text.</summary>
    Public Function GetDataTable(fileName As String, sheetName As String, headerRow As Integer) As DataTable
        Dim dt As New DataTable(sheetName)
        Using wb = OpenWorkbook(fileName)
            Dim ws As IXLWorksheet = Nothing
            If Not wb.TryGetWorksheet(sheetName, ws) Then Throw New ArgumentException("Không có sheet '" & sheetName & "' trong tệp " & fileName)
            Dim used = ws.RangeUsed()
            If used Is Nothing Then Return dt
            Dim c1 = used.FirstColumn().ColumnNumber(), c2 = used.LastColumn().ColumnNumber(), r2 = used.LastRow().RowNumber()
            Dim rows As New List(Of Object())
            For r = headerRow + 1 To r2
                Dim vals(c2 - c1) As Object
                Dim blank = True
                For c = c1 To c2
                    vals(c - c1) = CellValue(ws.Cell(r, c))
                    If vals(c - c1) IsNot DBNull.Value Then blank = False
                Next
                If Not blank Then rows.Add(vals)
            Next
            For c = c1 To c2
                Dim k = c - c1
                Dim name = ws.Cell(headerRow, c).GetFormattedString().Trim()
                If name = "" Then name = "Column" & (c - c1 + 1)
                Dim unique = name, n = 1
                While dt.Columns.Contains(unique)
                    n += 1 : unique = name & n
                End While
                Dim kinds = rows.Select(Function(v) v(k)).Where(Function(v) v IsNot DBNull.Value).Select(Function(v) v.GetType()).Distinct().ToList()
                dt.Columns.Add(unique, If(kinds.Count = 1, kinds(0), GetType(String)))
            Next
            For Each vals In rows
                For i = 0 To vals.Length - 1
                    If dt.Columns(i).DataType Is GetType(String) AndAlso vals(i) IsNot DBNull.Value Then vals(i) = vals(i).ToString()
                Next
                dt.Rows.Add(vals)
            Next
        End Using
        Return dt
    End Function

    Private Shared Function OpenWorkbook(fileName As String) As XLWorkbook
        ' Shared read, so that a workbook the user still has open in Excel can be imported.
        Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Dim ms As New MemoryStream()
            fs.CopyTo(ms)
            ms.Position = 0
            Return New XLWorkbook(ms)
        End Using
    End Function

    Private Shared Function CellValue(cell As IXLCell) As Object
        Dim v = cell.Value
        Select Case v.Type
            Case XLDataType.Blank : Return DBNull.Value
            Case XLDataType.Number : Return v.GetNumber()
            Case XLDataType.DateTime : Return v.GetDateTime()
            Case XLDataType.Boolean : Return v.GetBoolean()
            Case XLDataType.Text
                Dim s = v.GetText()
                Return If(s.Trim() = "", CObj(DBNull.Value), s)
            Case Else : Return cell.GetFormattedString()
        End Select
    End Function
End Class
