Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary

''' <summary>
''' Clears students' dues (gạch nợ) against the payments a bank received: the bank's list (.xlsx,
''' first sheet; columns Ma_sv, So_tien, Ma_don_hang and optionally Ngay_thu) is read into the grid,
''' and each payment becomes an unprinted bank receipt (Gian_thu 1, the bank in Nguoi_thu) of the
''' chosen term and year, which frmBienLaiThuNganHangList lists. Ket_qua tells what became of each row.
''' (Written plain, without a designer.)
''' </summary>
Public Class frmBienLaiThuNganHangGachNo
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmbNganHang As New ComboBox With {.Location = New Point(90, 10), .Width = 180}
    Friend WithEvents cmbHoc_ky As New ComboBox With {.Location = New Point(350, 10), .Width = 60, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmbNam_hoc As New ComboBox With {.Location = New Point(480, 10), .Width = 100, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents dtpNgay_thu As New DateTimePicker With {.Location = New Point(670, 10), .Width = 110, .Format = DateTimePickerFormat.Custom, .CustomFormat = "dd/MM/yyyy"}
    Friend WithEvents cmdOpen As New Button With {.Location = New Point(10, 40), .Width = 180, .Text = "Mở danh sách ngân hàng"}
    Friend WithEvents cmdGachNo As New Button With {.Location = New Point(200, 40), .Width = 100, .Text = "Gạch nợ"}
    Friend WithEvents cmdClose As New Button With {.Location = New Point(310, 40), .Width = 80, .Text = "Đóng"}
    Friend WithEvents lblKet_qua As New Label With {.Location = New Point(400, 44), .AutoSize = True}
    Friend WithEvents grdViewGiaoDich As New DataGridView With {.Location = New Point(10, 75), .Size = New Size(860, 400), .AllowUserToAddRows = False, .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
        .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Private ReadOnly dlgOpenFile As New OpenFileDialog With {.Filter = "Tệp file Excel|*.xlsx;*.XLSX"}
    Private ReadOnly NganHang() As String = {"Vietcombank", "BIDV", "VietinBank", "Agribank", "Techcombank", "MB Bank", "ACB", "Sacombank", "VPBank", "TPBank", "SHB"}

    Public Sub New()
        Text = "Gạch nợ giao dịch ngân hàng"
        ClientSize = New Size(880, 485)
        StartPosition = FormStartPosition.CenterParent
        Dim x() As Integer = {10, 290, 420, 600}
        Dim t() As String = {"Ngân hàng", "Học kỳ", "Năm học", "Ngày thu"}
        For i As Integer = 0 To 3
            Controls.Add(New Label With {.Text = t(i), .Location = New Point(x(i), 13), .AutoSize = True})
        Next
        Controls.AddRange(New Control() {cmbNganHang, cmbHoc_ky, cmbNam_hoc, dtpNgay_thu, cmdOpen, cmdGachNo, cmdClose, lblKet_qua, grdViewGiaoDich})
        cmbNganHang.Items.AddRange(NganHang)
    End Sub

    Private Sub frmBienLaiThuNganHangGachNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        cmbNganHang.SelectedIndex = 0
        dtpNgay_thu.Value = Today
        SetUpDataGridView(grdViewGiaoDich)
        grdViewGiaoDich.AutoGenerateColumns = True
        SetQuyenTruyCap(Nothing, cmdGachNo, Nothing, Nothing)
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        If dlgOpenFile.ShowDialog() = DialogResult.OK Then NapTep(dlgOpenFile.FileName)
    End Sub

    ''' <summary>Reads the first sheet of the bank's list into the grid, with an empty Ket_qua column.</summary>
    Friend Sub NapTep(ByVal fileName As String)
        Try
            Dim objExcel As New ExportToExcel
            Dim dt As DataTable = objExcel.GetDataTable(fileName, objExcel.GetSheetNameTable(fileName).Rows(0)("SheetName1").ToString(), 1)
            For Each col As String In {"Ma_sv", "So_tien"}
                If Not dt.Columns.Contains(col) Then
                    Thongbao("Danh sách ngân hàng phải có cột " & col & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
            Next
            If Not dt.Columns.Contains("Ma_don_hang") Then dt.Columns.Add("Ma_don_hang", GetType(String))
            If Not dt.Columns.Contains("Ket_qua") Then dt.Columns.Add("Ket_qua", GetType(String))
            For Each c As DataColumn In dt.Columns
                c.ReadOnly = False
            Next
            grdViewGiaoDich.DataSource = dt
            Dim ten As New Dictionary(Of String, String) From {{"Ma_sv", "Mã SV"}, {"So_tien", "Số tiền"}, {"Ma_don_hang", "Mã đơn hàng"}, {"Ngay_thu", "Ngày thu"}, {"Ket_qua", "Kết quả"}}
            For Each c As DataGridViewColumn In grdViewGiaoDich.Columns
                If ten.ContainsKey(c.DataPropertyName) Then c.HeaderText = ten(c.DataPropertyName)
            Next
            grdViewGiaoDich.Columns("So_tien").DefaultCellStyle = New DataGridViewCellStyle With {.Format = "N0", .Alignment = DataGridViewContentAlignment.MiddleRight}
            lblKet_qua.Text = dt.Rows.Count & " giao dịch"
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdGachNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdGachNo.Click
        Dim dt As DataTable = TryCast(grdViewGiaoDich.DataSource, DataTable)
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then
            Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        If cmbNganHang.Text.Trim() = "" Then
            Thongbao("Bạn phải chọn ngân hàng !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        Try
            Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThu_BLL
            Dim count As Integer = 0
            Dim log As String = "Gạch nợ giao dịch ngân hàng " & cmbNganHang.Text & ", gồm ID_bien_lai: "
            For Each r As DataRow In dt.Rows
                Dim ID_sv As Integer = clsBL.getID_sv(r("Ma_sv").ToString())
                Dim So_tien As Double = If(IsNumeric(r("So_tien").ToString()), CDbl(r("So_tien")), 0)
                Dim Ngay_thu As Date = dtpNgay_thu.Value.Date
                If dt.Columns.Contains("Ngay_thu") AndAlso IsDate(r("Ngay_thu").ToString()) Then Ngay_thu = CDate(r("Ngay_thu").ToString())
                If ID_sv = 0 Then
                    r("Ket_qua") = "Không có sinh viên"
                    Continue For
                End If
                Dim ID_bien_lai As Integer = clsBL.GachNo_NganHang(ID_sv, CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text, 1, So_tien, r("Ma_don_hang").ToString().Trim(),
                                                                   cmbNganHang.Text, Ngay_thu, gobjUser.UserName)
                If ID_bien_lai > 0 Then
                    r("Ket_qua") = "Đã gạch nợ"
                    log &= ID_bien_lai & ", "
                    count += 1
                Else
                    r("Ket_qua") = If(ID_bien_lai < 0, "Giao dịch đã gạch nợ", "Không có khoản nợ")
                End If
            Next
            Cursor = Cursors.Default
            If count > 0 Then mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Them, log)
            lblKet_qua.Text = "Đã gạch nợ " & count & "/" & dt.Rows.Count & " giao dịch"
            Thongbao("Đã gạch nợ " & count & " giao dịch !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
