Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

' Receipt entry and view: the constructor, the controls the designer creates that frmBienLaiThu.vb
' does not declare, and the handlers.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmBienLaiThu
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrintNhapHoc As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdPrintNhapHocHocPhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintNhapHocLePhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdViewChiTiet As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDangKyTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1, Label2, Label3, Label4, Label5, Label6, Label7, Label8, Label9, Label10, Label11, Label12,
        Label13, Label14, Label15, Label16, Label17, Label18, Label19, Label21, Label22, Label23, Label24, lblHeader, lblDot As System.Windows.Forms.Label
    Friend WithEvents Thieu_thua_ky_truoc, So_tien_mien_giam, So_tien_nop_ky, STT1, Ten_thu_chi1, So_tien_phai_nop2, So_tien_da_nop2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents chkPrint As System.Windows.Forms.CheckBox
    Friend WithEvents txtSo_tien As System.Windows.Forms.TextBox
    Friend WithEvents btnLoc_sv As System.Windows.Forms.Button

    Private components As System.ComponentModel.IContainer
    Dim mNhap_hoc, mTheoUser, mKhoiTao, Loader As Boolean
    Dim mID_lop As Integer
    Dim HoaDonDienTu_CongTy_TichHop As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Opens a stored receipt (ID_bien_lai &gt; 0) or a new one of kind Loai_thu, for ID_sv when given.</summary>
    Public Overloads Sub ShowDialog(ByVal ID_bien_lai As Integer, ByVal ID_sv As Integer, ByVal Loai_thu As Integer, ByVal Nhap_hoc As Boolean)
        mID_bien_lai = Math.Max(ID_bien_lai, 0)
        mID_sv = ID_sv
        mLoai_thu = Loai_thu
        mNhap_hoc = Nhap_hoc
        ShowDialog()
    End Sub

    ''' <summary>
    ''' Prepares the form without showing it (batch printing of frmBienLaiThuNganHangList): ID 0 only
    ''' sets the kind and numbering, another ID loads that receipt.
    ''' </summary>
    Public Sub ShowDialogInBienLai(ByVal ID_bien_lai As Integer, ByVal mode As Integer, ByVal theoUser As Boolean)
        mLoai_thu = mode
        mTheoUser = theoUser
        mID_bien_lai = ID_bien_lai
        KhoiTao()
        If ID_bien_lai > 0 Then LoadBienLai(ID_bien_lai)
    End Sub

    ''' <summary>The user's series header of this receipt kind for a Gian_thu (0 cash, 1 bank, 2 other).</summary>
    Public Function So_phieu_header(ByVal Gian_thu As Integer) As String
        Return New BienLaiThu_BLL().getSo_phieu_header(gobjUser.UserName, mLoai_thu, Gian_thu)
    End Function

    ' Combos, parameters and grids; once per form.
    Private Sub KhoiTao()
        If mKhoiTao Then Exit Sub
        mKhoiTao = True
        mclsBL = New BienLaiThu_BLL
        Dim objThamSo As New ThamSoHeThong_BLL
        Dim dv As DataView = objThamSo.Load_ThamSoHeThong(5).DefaultView
        Don_vi_su_dung = objThamSo.Doc_tham_so(dv, "Don_vi_su_dung")
        Url_address = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_Url")
        templateNo = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_templateNo")
        base64 = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_base64_string")
        Id_form_release = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_id_form_release")
        HoaDonDienTu_CongTy_TichHop = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_CongTy_TichHop")
        If objThamSo.Doc_tham_so(dv, "So_phieu_theo_user") = "1" Then mTheoUser = True
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        FillCombo(cmbID_thu_chi, mclsBL.Load_DanhMucLoaiThuChi_List(), "ID_thu_chi", "Ten_thu_chi")
        cmbID_thu_chi.SelectedIndex = -1
        SetUpDataGridView(grdViewBienLaiSub)
        SetUpDataGridView(grdViewTongHop)
        grdViewBienLaiSub.AutoGenerateColumns = False
        grdViewTongHop.AutoGenerateColumns = False
        cmdPrintNhapHoc.Visible = mNhap_hoc
    End Sub

    Private Sub frmBienLaiThu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            KhoiTao()
            If mID_bien_lai > 0 Then
                LoadBienLai(mID_bien_lai)
            Else
                BienLaiMoi()
            End If
            If mID_sv > 0 Then HienThiTongHocPhi()
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ' A new receipt: today, the signed-in cashier, term/year now, the student when given.
    Private Sub BienLaiMoi()
        EnableControl(True)
        dtpNgay_thu.Value = Now
        txtNguoi_thu.Text = gobjUser.FullName
        cmbHoc_ky.SelectedIndex = If(Today.Month >= 8 OrElse Today.Month = 1, 0, 1)
        cmbLan_thu.SelectedIndex = 0
        cmbDot_thu.SelectedIndex = 0
        cmbLoai_tien.SelectedIndex = 0
        cmbGian_thu.SelectedIndex = 0
        SoPhieu()
        NoiDung()
        If mID_sv > 0 Then
            Dim dt As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
            If dt.Rows.Count > 0 Then txtMa_sv.Text = dt.Rows(0)("Ma_sv").ToString()
            HienThiSinhVien()
        Else
            HienThiKhoanNop()
        End If
    End Sub

    ' Series header and next number of the signed-in user for this kind and payment method.
    Private Sub SoPhieu()
        Dim Gian_thu As Integer = Math.Max(cmbGian_thu.SelectedIndex, 0)
        lblKyHieuSoPhieu.Text = So_phieu_header(Gian_thu)
        txtSo_phieu.Text = mclsBL.getSo_phieu_thu(lblKyHieuSoPhieu.Text, Gian_thu, mLoai_thu, mTheoUser, gobjUser.FullName, gobjUser.UserName)
    End Sub

    Private Sub NoiDung()
        Dim ten() As String = {"Thu học phí, lệ phí", "Thu học phí", "Thu lệ phí", "Thu kinh phí đào tạo", "Thu học phí học phần",
                               "Thu học phí ngành 1", "Thu học phí ngành 2", "Thu phí thi lại", "Thu học phí học lại"}
        txtNoi_dung.Text = If(mLoai_thu >= 0 AndAlso mLoai_thu < ten.Length, ten(mLoai_thu), ten(0)) &
            If(mNhap_hoc, " nhập học", "") & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
    End Sub

    ' Finds the student of txtMa_sv; a new receipt then lists what they still owe.
    Friend Sub TimSinhVien()
        If mID_bien_lai > 0 OrElse txtMa_sv.Text.Trim = "" Then Exit Sub
        Dim ID_sv As Integer = mclsBL.getID_sv(txtMa_sv.Text.Trim)
        If ID_sv <= 0 Then
            mID_sv = 0
            labHo_ten.Text = "" : labTen_lop.Text = "" : labNgay_sinh.Text = ""
            grdViewBienLaiSub.DataSource = Nothing
            Thongbao("Không tìm thấy sinh viên có mã " & txtMa_sv.Text.Trim & " !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        If ID_sv = mID_sv AndAlso grdViewBienLaiSub.DataSource IsNot Nothing Then Exit Sub
        mID_sv = ID_sv
        HienThiSinhVien()
    End Sub

    Private Sub HienThiSinhVien()
        Dim dt As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
        If dt.Rows.Count = 0 Then Exit Sub
        labHo_ten.Text = dt.Rows(0)("Ho_ten").ToString()
        labTen_lop.Text = dt.Rows(0)("Ten_lop").ToString()
        labNgay_sinh.Text = If(IsDBNull(dt.Rows(0)("Ngay_sinh")), "", Format(dt.Rows(0)("Ngay_sinh"), "dd/MM/yyyy"))
        mID_lop = If(IsDBNull(dt.Rows(0)("ID_lop")), 0, CInt(dt.Rows(0)("ID_lop")))
        HienThiKhoanNop()
        HienThiTongHocPhi()
    End Sub

    ' Amounts still due of the receipt's kind for the chosen term, year and instalment.
    Private Sub HienThiKhoanNop()
        Dim dt As DataTable
        If mID_sv > 0 AndAlso cmbHoc_ky.SelectedIndex >= 0 AndAlso cmbNam_hoc.Text <> "" Then
            dt = mclsBL.Load_KhoanNop_SinhVien(mID_sv, cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, Math.Max(cmbDot_thu.SelectedIndex, 0) + 1, mLoai_thu)
        Else
            dt = mclsBL.Load_KhoanNop_SinhVien(0, 0, "", 0, mLoai_thu)
        End If
        grdViewBienLaiSub.DataSource = dt.DefaultView
        chkAll.Checked = False
        TinhTongTien()
    End Sub

    ' Total of the ticked lines, in figures and in words.
    Private Sub TinhTongTien()
        Dim dv As DataView = TryCast(grdViewBienLaiSub.DataSource, DataView)
        Dim tong As Double = 0
        If dv IsNot Nothing Then
            For i As Integer = 0 To dv.Count - 1
                If CBool(dv(i)("Chon")) AndAlso IsNumeric(dv(i)("So_tien_thuc_nop")) Then tong += CDbl(dv(i)("So_tien_thuc_nop"))
            Next
        End If
        If tong = 0 Then
            labTong_so_tien_nop.Text = ""
            lblSo_tien_chu_phai_nop.Text = ""
        Else
            labTong_so_tien_nop.Text = Format(tong, "###,###0")
            lblSo_tien_chu_phai_nop.Text = "(" + ChuyenChu(labTong_so_tien_nop.Text) + " đồng)"
        End If
    End Sub

    Private Sub txtMa_sv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa_sv.KeyDown
        If e.KeyCode = Keys.Enter Then TimSinhVien()
    End Sub

    Private Sub txtMa_sv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa_sv.Leave
        TimSinhVien()
    End Sub

    Private Sub btnLoc_sv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLoc_sv.Click
        If mID_bien_lai = 0 Then TimSinhVienDanhSach()
    End Sub

    ' In frmBienLaiThu.TimSinhVien.vb.
    Partial Private Sub TimSinhVienDanhSach()
    End Sub

    Private Sub cmbKy_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbDot_thu.SelectedIndexChanged
        If Not Loader OrElse mID_bien_lai > 0 Then Exit Sub
        NoiDung()
        HienThiKhoanNop()
        If Don_vi_su_dung = "TALDEZA" Then HienThiTongHocPhi()
    End Sub

    Private Sub cmbGian_thu_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGian_thu.SelectedIndexChanged
        If Loader AndAlso mID_bien_lai = 0 Then SoPhieu()
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Dim dv As DataView = TryCast(grdViewBienLaiSub.DataSource, DataView)
        If dv Is Nothing OrElse grdViewBienLaiSub.ReadOnly Then Exit Sub
        For i As Integer = 0 To dv.Count - 1
            dv(i)("Chon") = chkAll.Checked
        Next
        TinhTongTien()
    End Sub

    ' The grid edits only on a click: a tick toggles the line, an amount cell opens for typing.
    Private Sub grdViewBienLaiSub_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdViewBienLaiSub.CellClick
        If grdViewBienLaiSub.ReadOnly OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        Dim col As DataGridViewColumn = grdViewBienLaiSub.Columns(e.ColumnIndex)
        If col Is Chon Then
            Dim dv As DataView = CType(grdViewBienLaiSub.DataSource, DataView)
            dv(e.RowIndex)("Chon") = Not CBool(dv(e.RowIndex)("Chon"))
            TinhTongTien()
        ElseIf col Is So_tien_phai_nop OrElse col Is So_tien_mien_giam OrElse col Is So_tien_thuc_nop Then
            grdViewBienLaiSub.BeginEdit(True)
        End If
    End Sub

    Private Sub grdViewBienLaiSub_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles grdViewBienLaiSub.CellEndEdit
        Dim dv As DataView = CType(grdViewBienLaiSub.DataSource, DataView)
        Dim r As DataRowView = dv(e.RowIndex)
        If grdViewBienLaiSub.Columns(e.ColumnIndex) IsNot So_tien_thuc_nop Then
            r("So_tien_nop_ky") = Val(r("So_tien_phai_nop").ToString()) - Val(r("So_tien_mien_giam").ToString())
            r("So_tien_thuc_nop") = CDbl(r("So_tien_nop_ky")) - Val(r("So_tien_da_nop").ToString())
        End If
        TinhTongTien()
    End Sub

    Private Sub grdViewBienLaiSub_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles grdViewBienLaiSub.DataError
        Thongbao("Số tiền phải là số !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        e.Cancel = True
    End Sub

    ' Adds a fee item by hand, for an amount typed in txtSo_tien.
    Private Sub btnThemKhoanThu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnThemKhoanThu.Click
        Try
            If mID_sv <= 0 Then
                Thongbao("Bạn phải chọn sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtMa_sv.Focus()
            ElseIf cmbID_thu_chi.SelectedIndex < 0 Then
                Thongbao("Bạn phải chọn khoản thu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                cmbID_thu_chi.Focus()
            ElseIf Not IsNumeric(txtSo_tien.Text) OrElse CDbl(txtSo_tien.Text) <= 0 Then
                Thongbao("Số tiền phải lớn hơn 0 !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtSo_tien.Focus()
            Else
                Dim dv As DataView = CType(grdViewBienLaiSub.DataSource, DataView)
                Dim ID_thu_chi As Integer = CInt(cmbID_thu_chi.SelectedValue)
                If Check_khoan_thu(dv, mID_sv, ID_thu_chi, cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, cmbDot_thu.SelectedIndex + 1) Then
                    Thongbao("Khoản thu này đã có trong biên lai hoặc đã thu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Exit Sub
                End If
                Dim r As DataRow = dv.Table.NewRow()
                r("ID_thu_chi") = ID_thu_chi
                r("Ten_thu_chi") = cmbID_thu_chi.Text
                r("Dot") = cmbDot_thu.SelectedIndex + 1
                r("ID_mon") = 0
                r("Ten_mon") = ""
                r("Ghi_chu") = ""
                r("Thieu_thua_ky_truoc") = 0
                r("So_tien_phai_nop") = CDbl(txtSo_tien.Text)
                r("So_tien_mien_giam") = 0
                r("So_tien_nop_ky") = CDbl(txtSo_tien.Text)
                r("So_tien_da_nop") = 0
                r("So_tien_thuc_nop") = CDbl(txtSo_tien.Text)
                r("Chon") = True
                r("STT") = dv.Table.Rows.Count + 1
                dv.Table.Rows.Add(r)
                txtSo_tien.Text = ""
                TinhTongTien()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnXoaKhoanThu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnXoaKhoanThu.Click
        If grdViewBienLaiSub.CurrentRow Is Nothing Then Exit Sub
        CType(grdViewBienLaiSub.DataSource, DataView).Delete(grdViewBienLaiSub.CurrentRow.Index)
        TinhTongTien()
    End Sub

    ''' <summary>
    ''' Saves a new receipt with its ticked lines, numbered from the user's series at the moment of
    ''' saving; then the e-invoice (EFY) and the print when chkPrint is ticked. A stored receipt
    ''' (GARDERO, same day) only changes its Gian_thu.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If mID_bien_lai > 0 Then
                Dim dtBL As DataTable = mclsBL.Load_BienLaiThu(mID_bien_lai)
                Dim objBL As BienLaiThu = BienLaiTuManHinh()
                objBL.ID_sv = CInt(dtBL.Rows(0)("ID_sv"))
                objBL.ID_lop = CInt(dtBL.Rows(0)("ID_lop"))
                objBL.So_tien = CDbl(dtBL.Rows(0)("So_tien"))
                objBL.So_tien_chu = dtBL.Rows(0)("So_tien_chu").ToString()
                objBL.Nhap_hoc = CBool(dtBL.Rows(0)("Nhap_hoc"))
                objBL.Printed = CBool(dtBL.Rows(0)("Printed"))
                mclsBL.Update_BienLaiThu(objBL, mID_bien_lai)
                SaveLog(mdlEnumNConst.LoaiSuKien.Sua, "Sửa hình thức thu biên lai, số phiếu: " & txtSo_phieu.Text)
                Thongbao("Đã lưu biên lai !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If mID_sv <= 0 Then
                Thongbao("Bạn phải chọn sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtMa_sv.Focus()
                Exit Sub
            End If
            TinhTongTien()
            If Not CheckValidate() Then Exit Sub
            Dim obj As BienLaiThu = BienLaiTuManHinh()
            obj.So_phieu = CInt(mclsBL.getSo_phieu_thu(obj.So_phieu_header, obj.Gian_thu, mLoai_thu, mTheoUser, gobjUser.FullName, gobjUser.UserName))
            Dim lines As New List(Of BienLaiThuChiTiet)
            Dim dv As DataView = CType(grdViewBienLaiSub.DataSource, DataView)
            For i As Integer = 0 To dv.Count - 1
                If CBool(dv(i)("Chon")) Then
                    lines.Add(New BienLaiThuChiTiet With {.ID_thu_chi = CInt(dv(i)("ID_thu_chi")), .Dot = CInt(dv(i)("Dot")), .ID_mon = CInt(dv(i)("ID_mon")),
                        .Ten_mon = dv(i)("Ten_mon").ToString(), .Ghi_chu = dv(i)("Ghi_chu").ToString(), .Loai_khoan_nop = Val(dv(i)("Loai_khoan_nop").ToString()),
                        .Thieu_thua_ky_truoc = Val(dv(i)("Thieu_thua_ky_truoc").ToString()), .So_tien_phai_nop = Val(dv(i)("So_tien_phai_nop").ToString()),
                        .So_tien_mien_giam = Val(dv(i)("So_tien_mien_giam").ToString()), .So_tien_nop_ky = Val(dv(i)("So_tien_nop_ky").ToString()),
                        .So_tien_da_nop = Val(dv(i)("So_tien_da_nop").ToString()), .So_tien_thuc_nop = Val(dv(i)("So_tien_thuc_nop").ToString())})
                End If
            Next
            mID_bien_lai = mclsBL.Insert_BienLaiThu(obj, lines)
            txtSo_phieu.Text = obj.So_phieu.ToString()
            SaveLog(mdlEnumNConst.LoaiSuKien.Them, "Thêm biên lai, số phiếu: " & obj.So_phieu_header & obj.So_phieu.ToString())
            ' The e-invoice covers the tuition lines (BienLaiThuHoaDonDienTu_BLL.Load_BienLaiThu), so only a receipt with one gets it.
            If HoaDonDienTu_CongTy_TichHop.ToUpper = "EFY" AndAlso mclsBL.Load_BienLaiThu_In(mID_bien_lai, "Hoc_phi=1").Count > 0 Then TaoHoaDonDienTuEFY(mID_bien_lai)
            LoadBienLai(mID_bien_lai)
            HienThiTongHocPhi()
            If chkPrint.Checked Then cmdPrint_Click(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ' The header as the screen shows it (reverse of LoadBienLai).
    Private Function BienLaiTuManHinh() As BienLaiThu
        Return New BienLaiThu With {.ID_sv = mID_sv, .ID_lop = mID_lop, .Hoc_ky = cmbHoc_ky.SelectedIndex + 1, .Nam_hoc = cmbNam_hoc.Text,
            .Lan_thu = cmbLan_thu.SelectedIndex + 1, .Dot_thu = cmbDot_thu.SelectedIndex + 1, .Ngay_thu = dtpNgay_thu.Value,
            .Nguoi_thu = txtNguoi_thu.Text, .So_phieu_header = lblKyHieuSoPhieu.Text, .So_phieu = CInt(Val(txtSo_phieu.Text)),
            .Gian_thu = Math.Max(cmbGian_thu.SelectedIndex, 0), .Ngoai_te = cmbLoai_tien.Text, .Noi_dung = txtNoi_dung.Text,
            .So_tien = Val(labTong_so_tien_nop.Text.Replace(",", "")), .So_tien_chu = ChuyenChu(labTong_so_tien_nop.Text) & " đồng", .Loai_thu = mLoai_thu,
            .Thu_chi = 1, .Nhap_hoc = mNhap_hoc, .Username = gobjUser.UserName}
    End Function

    ' In frmBienLaiThu.HoaDonDienTu.vb.
    Partial Private Sub TaoHoaDonDienTuEFY(ByVal ID_bien_lai As Integer)
    End Sub

    ''' <summary>Prints the saved receipt through its stored layout (frmBienLaiThuNganHangList calls it too).</summary>
    Friend Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        If mID_bien_lai <= 0 Then
            Thongbao("Bạn phải lưu biên lai trước khi in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        InBienLai("BienLaiThu", "")
    End Sub

    ' Intake receipts printed in two parts: tuition lines, and the other fee lines.
    Private Sub cmdPrintNhapHoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintNhapHocHocPhi.Click, cmdPrintNhapHocLePhi.Click
        If mID_bien_lai <= 0 Then
            Thongbao("Bạn phải lưu biên lai trước khi in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        InBienLai("BienLaiThu", If(sender Is cmdPrintNhapHocHocPhi, "Hoc_phi=1", "Hoc_phi=0"))
    End Sub

    ' In frmBienLaiThu.In.vb.
    Partial Private Sub InBienLai(ByVal Ten_bao_cao As String, ByVal Loc As String)
    End Sub

    Private Sub cmdViewChiTiet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdViewChiTiet.Click
        If mID_sv > 0 Then XemTaiChinhSinhVien()
    End Sub

    ' In frmBienLaiThu.TaiChinh.vb.
    Partial Private Sub XemTaiChinhSinhVien()
    End Sub

    Private Sub cmdDangKyTinChi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDangKyTinChi.Click
        If mID_sv > 0 Then XemDangKyTinChi()
    End Sub

    ' In frmBienLaiThu.TinChi.vb.
    Partial Private Sub XemDangKyTinChi()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub frmBienLaiThu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Width, Height)
        Dim filBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(filBrush, 0, 0, Width, Height)
        filBrush.Dispose()
    End Sub
End Class
