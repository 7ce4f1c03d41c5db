Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

''' <summary>
''' Payment (refund) voucher: frmBienLaiThu's counterpart with Thu_chi = 0. A new voucher lists what
''' the student has paid per fee item, with the overpaid part as the proposed refund; a stored one
''' opens read-only.
''' </summary>
Public Class frmBienLaiChi
    Dim mID_bien_lai, mID_sv, mID_lop As Integer
    Dim mclsBL As New BienLaiThu_BLL

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overloads Sub ShowDialog(ByVal ID_bien_lai As Integer, ByVal ID_sv As Integer)
        mID_bien_lai = Math.Max(ID_bien_lai, 0)
        mID_sv = ID_sv
        ShowDialog()
    End Sub

    Private Sub frmBienLaiChi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            SetUpDataGridView(grdViewBienLaiSub)
            grdViewBienLaiSub.AutoGenerateColumns = False
            If mID_bien_lai > 0 Then
                LoadBienLai()
            Else
                cmbHoc_ky.SelectedIndex = 0
                dtpNgay_chi.Value = Now
                txtSo_phieu.Text = mclsBL.getSo_phieu_chi().ToString()
                If mID_sv > 0 Then
                    Dim dt As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
                    If dt.Rows.Count > 0 Then txtMa_sv.Text = dt.Rows(0)("Ma_sv").ToString()
                    HienThiSinhVien()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub LoadBienLai()
        Dim dt As DataTable = mclsBL.Load_BienLaiThu(mID_bien_lai)
        If dt.Rows.Count = 0 Then Exit Sub
        Dim r As DataRow = dt.Rows(0)
        mID_sv = CInt(r("ID_sv"))
        txtMa_sv.Text = r("Ma_sv").ToString()
        labHo_ten.Text = r("Ho_ten").ToString() & " - " & r("Ten_lop").ToString()
        cmbHoc_ky.SelectedIndex = CInt(r("Hoc_ky")) - 1
        cmbNam_hoc.Text = r("Nam_hoc").ToString()
        dtpNgay_chi.Value = CDate(r("Ngay_thu"))
        txtSo_phieu.Text = r("So_phieu_header").ToString() & r("So_phieu").ToString()
        txtNoi_dung.Text = r("Noi_dung").ToString()
        Dim dtCT As DataTable = mclsBL.Load_BienLaiThuChiChiTiet(mID_bien_lai)
        For Each ct As DataRow In dtCT.Rows
            ct("Chon") = True
        Next
        grdViewBienLaiSub.DataSource = dtCT.DefaultView
        TinhTongTien()
        For Each c As Control In New Control() {txtMa_sv, cmbHoc_ky, cmbNam_hoc, dtpNgay_chi, txtNoi_dung}
            c.Enabled = False
        Next
        grdViewBienLaiSub.ReadOnly = True
        cmdSave.Enabled = False
    End Sub

    Friend Sub TimSinhVien()
        If mID_bien_lai > 0 OrElse txtMa_sv.Text.Trim = "" Then Exit Sub
        mID_sv = mclsBL.getID_sv(txtMa_sv.Text.Trim)
        If mID_sv <= 0 Then
            labHo_ten.Text = ""
            grdViewBienLaiSub.DataSource = Nothing
            Thongbao("Không tìm thấy sinh viên có mã " & txtMa_sv.Text.Trim & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        HienThiSinhVien()
    End Sub

    ' What the student paid per fee item; the overpaid part is proposed as the refund.
    Private Sub HienThiSinhVien()
        Dim dt As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
        If dt.Rows.Count = 0 Then Exit Sub
        labHo_ten.Text = dt.Rows(0)("Ho_ten").ToString() & " - " & dt.Rows(0)("Ten_lop").ToString()
        mID_lop = If(IsDBNull(dt.Rows(0)("ID_lop")), 0, CInt(dt.Rows(0)("ID_lop")))
        If txtNoi_dung.Text = "" Then txtNoi_dung.Text = "Chi trả tiền thừa cho sinh viên " & dt.Rows(0)("Ho_ten").ToString()
        Dim dtKT As DataTable = mclsBL.Load_TongHopKhoanThuNop(mID_sv)
        dtKT.Columns.Add("So_tien_thuc_nop", GetType(Double))
        For Each r As DataRow In dtKT.Rows
            r("So_tien_thuc_nop") = Math.Max(CDbl(r("So_tien_thieu_thua")), 0)
        Next
        dtKT.DefaultView.RowFilter = "So_tien_da_nop > 0"
        grdViewBienLaiSub.DataSource = dtKT.DefaultView
        TinhTongTien()
    End Sub

    Private Function TongTien() As Double
        Dim dv As DataView = TryCast(grdViewBienLaiSub.DataSource, DataView)
        Dim tong As Double = 0
        If dv Is Nothing Then Return 0
        For i As Integer = 0 To dv.Count - 1
            If CBool(dv(i)("Chon")) AndAlso IsNumeric(dv(i)("So_tien_thuc_nop")) Then tong += CDbl(dv(i)("So_tien_thuc_nop"))
        Next
        Return tong
    End Function

    Private Sub TinhTongTien()
        Dim tong As Double = TongTien()
        labTong_so_tien.Text = "Tổng tiền chi: " & Format(tong, "###,###0") & If(tong > 0, " (" & ChuyenChu(tong) & " đồng)", "")
    End Sub

    Private Sub txtMa_sv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa_sv.KeyDown
        If e.KeyCode = Keys.Enter Then TimSinhVien()
    End Sub

    Private Sub txtMa_sv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa_sv.Leave
        TimSinhVien()
    End Sub

    Private Sub grdViewBienLaiSub_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdViewBienLaiSub.CellValueChanged
        If e.RowIndex >= 0 Then TinhTongTien()
    End Sub

    Private Sub grdViewBienLaiSub_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewBienLaiSub.CurrentCellDirtyStateChanged
        If grdViewBienLaiSub.IsCurrentCellDirty Then grdViewBienLaiSub.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim tong As Double = TongTien()
            If mID_sv <= 0 Then
                Thongbao("Bạn phải chọn sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtMa_sv.Focus()
            ElseIf cmbHoc_ky.SelectedIndex < 0 OrElse cmbNam_hoc.Text = "" Then
                Thongbao("Bạn phải chọn học kỳ, năm học", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ElseIf txtNoi_dung.Text.Trim = "" Then
                Thongbao("Bạn phải nhập nội dung", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtNoi_dung.Focus()
            ElseIf tong <= 0 Then
                Thongbao("Bạn phải chọn khoản chi !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim obj As New BienLaiThu With {.ID_sv = mID_sv, .ID_lop = mID_lop, .Hoc_ky = cmbHoc_ky.SelectedIndex + 1, .Nam_hoc = cmbNam_hoc.Text,
                    .Ngay_thu = dtpNgay_chi.Value, .Noi_dung = txtNoi_dung.Text.Trim, .So_tien = tong, .So_tien_chu = ChuyenChu(tong) & " đồng",
                    .Nguoi_thu = gobjUser.FullName, .Thu_chi = 0, .So_phieu = mclsBL.getSo_phieu_chi(), .Username = gobjUser.UserName}
                Dim lines As New List(Of BienLaiThuChiTiet)
                Dim dv As DataView = CType(grdViewBienLaiSub.DataSource, DataView)
                For i As Integer = 0 To dv.Count - 1
                    If CBool(dv(i)("Chon")) AndAlso Val(dv(i)("So_tien_thuc_nop").ToString()) > 0 Then
                        lines.Add(New BienLaiThuChiTiet With {.ID_thu_chi = CInt(dv(i)("ID_thu_chi")), .So_tien_da_nop = CDbl(dv(i)("So_tien_da_nop")),
                            .So_tien_thuc_nop = CDbl(dv(i)("So_tien_thuc_nop"))})
                    End If
                Next
                mID_bien_lai = mclsBL.Insert_BienLaiThu(obj, lines)
                SaveLog(mdlEnumNConst.LoaiSuKien.Them, "Thêm phiếu chi, số phiếu: " & obj.So_phieu.ToString())
                LoadBienLai()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmBienLaiChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Width, Height)
        Dim filBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(filBrush, 0, 0, Width, Height)
        filBrush.Dispose()
    End Sub
End Class
