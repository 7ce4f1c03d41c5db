' Shows and checks a fee receipt (bien lai thu) for one student, working through BienLaiThu_BLL.
' LoadBienLai reads a saved receipt and its detail lines into the header controls and the detail
' grid, and locks editing through EnableControl. HienThiTongHocPhi fills the summary grid and
' total labels, with the data source and row filter chosen by Don_vi_su_dung. CheckValidate gates
' saving by checking, in a fixed order, the term, year, attempt, batch, currency, content and
' total. Check_khoan_thu reports whether a fee item is already on the receipt or is already
' recorded for the student.
Imports GarviLin.BLL.Business
Partial Public Class frmBienLaiThu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' mID_sv and mID_bien_lai are set from the loaded receipt. The summary queries read mID_sv, so
    ''' it must hold the student before HienThiTongHocPhi runs.
    ''' </summary>
    Dim mID_sv, mID_bien_lai, mLoai_thu As Integer
    ''' <summary>
    ''' Don_vi_su_dung is compared with fixed unit names to switch behaviour in LoadBienLai and
    ''' HienThiTongHocPhi.
    ''' </summary>
    Dim Don_vi_su_dung, base64, Id_form_release, templateNo, Url_address As String
    ''' <summary>
    ''' HienThiTongHocPhi calls this instance without creating it, so it must already be assigned
    ''' when that method runs.
    ''' </summary>
    Dim mclsBL As BienLaiThu_BLL

    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents txtSo_phieu As System.Windows.Forms.TextBox
    Friend WithEvents dtpNgay_thu As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmbLoai_tien As System.Windows.Forms.ComboBox
    Friend WithEvents txtNoi_dung As System.Windows.Forms.TextBox
    Friend WithEvents grdViewBienLaiSub As System.Windows.Forms.DataGridView
    Friend WithEvents labTen_lop As System.Windows.Forms.Label
    Friend WithEvents labHo_ten As System.Windows.Forms.Label
    Friend WithEvents cmbLan_thu As System.Windows.Forms.ComboBox
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents labTong_so_tien_nop As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_chu_phai_nop As System.Windows.Forms.Label
    Friend WithEvents lblTong_thua_thieu As System.Windows.Forms.Label
    Friend WithEvents lblTong_da_nop As System.Windows.Forms.Label
    Friend WithEvents lblTong_phai_nop As System.Windows.Forms.Label
    Friend WithEvents grdViewTongHop As System.Windows.Forms.DataGridView
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmbGian_thu As System.Windows.Forms.ComboBox
    Friend WithEvents lblKyHieuSoPhieu As System.Windows.Forms.Label
    Friend WithEvents lblTong_hoan_tra As System.Windows.Forms.Label
    Friend WithEvents So_tien_hoan_tra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thieu_thua As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbID_thu_chi As System.Windows.Forms.ComboBox
    Friend WithEvents btnThemKhoanThu As System.Windows.Forms.Button
    Friend WithEvents btnXoaKhoanThu As System.Windows.Forms.Button
    Friend WithEvents txtNguoi_thu As System.Windows.Forms.TextBox
    Friend WithEvents cmbDot_thu As System.Windows.Forms.ComboBox
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_thu_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_phai_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_da_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thuc_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents labNgay_sinh As System.Windows.Forms.Label

    ''' <summary>
    ''' Loads one receipt into the form in read-only mode. The header comes from the first row of
    ''' Load_BienLaiThu, and the lines come from Load_BienLaiThuChiChiTiet. If the header has no
    ''' rows, the controls stay as they were but stay locked.
    ''' </summary>
    Private Sub LoadBienLai(ByVal ID_bien_lai As Integer)
        ' Locks the form first so that the unit-specific block below can re-enable only the
        ' payment method and Save.
        EnableControl(False)
        Dim cls As New BienLaiThu_BLL
        Dim MTien As Integer
        Dim dt As DataTable = cls.Load_BienLaiThu(ID_bien_lai)
        Dim dt1 As DataTable = cls.Load_BienLaiThuChiChiTiet(ID_bien_lai)
        If dt.Rows.Count > 0 Then
            ' Stored term, attempt and batch are 1-based, but combo indices are 0-based, so a
            ' stored Hoc_ky of 2 selects index 1.
            cmbHoc_ky.SelectedIndex = CInt(dt.Rows(0)("Hoc_ky").ToString()) - 1
            cmbNam_hoc.Text = dt.Rows(0)("Nam_hoc").ToString()
            cmbLan_thu.SelectedIndex = CInt(dt.Rows(0)("Lan_thu").ToString()) - 1
            cmbDot_thu.SelectedIndex = CInt(dt.Rows(0)("Dot_thu").ToString()) - 1
            txtMa_sv.Text = dt.Rows(0)("Ma_sv").ToString()
            mID_bien_lai = ID_bien_lai
            mID_sv = CInt(dt.Rows(0)("ID_sv"))
            dtpNgay_thu.Value = CDate(dt.Rows(0)("Ngay_thu").ToString())
            txtNguoi_thu.Text = dt.Rows(0)("Nguoi_thu").ToString()
            txtSo_phieu.Text = dt.Rows(0)("So_phieu").ToString()
            ' Gian_thu is used as the index directly, with no offset, unlike the three fields
            ' above.
            cmbGian_thu.SelectedIndex = CInt(dt.Rows(0)("Gian_thu"))
            lblKyHieuSoPhieu.Text = dt.Rows(0)("So_phieu_header").ToString()
            cmbLoai_tien.Text = dt.Rows(0)("Ngoai_te").ToString()
            txtNoi_dung.Text = dt.Rows(0)("Noi_dung").ToString()
            ' This stored total stays only when the receipt has no detail lines. Otherwise it is
            ' replaced by the recomputed sum below.
            labTong_so_tien_nop.Text = dt.Rows(0)("So_tien").ToString()
            lblSo_tien_chu_phai_nop.Text = dt.Rows(0)("So_tien_chu").ToString()
            txtSo_phieu.Text = dt.Rows(0)("So_phieu").ToString()
            labHo_ten.Text = dt.Rows(0)("Ho_ten").ToString()
            labNgay_sinh.Text = If(IsDBNull(dt.Rows(0)("Ngay_sinh")), "", Format(dt.Rows(0)("Ngay_sinh"), "dd/MM/yyyy"))
            labTen_lop.Text = dt.Rows(0)("Ten_lop").ToString()
            mLoai_thu = CInt(dt.Rows(0)("Loai_thu").ToString())
            ' Only for the unit named GARDERO: a receipt dated today gets its payment-method box
            ' and Save button back after EnableControl(False) locked them. Dates are compared as
            ' short-date strings, so the time of day is ignored.
            If Don_vi_su_dung = "GARDERO" Then
                If dtpNgay_thu.Value.ToShortDateString() = Date.Now.ToShortDateString Then
                    cmbGian_thu.Enabled = True
                    cmdSave.Enabled = True
                End If
            End If
        End If
        If dt1.Rows.Count > 0 Then
            Dim soTT As Integer = 1
            For i = 0 To dt1.Rows.Count - 1
                MTien += dt1.Rows(i)("So_tien_thuc_nop")
                dt1.Rows(i)("Chon") = True
                dt1.Rows(i)("STT") = soTT
                ' A non-empty Ten_mon replaces the fee name. A non-empty Ghi_chu is then appended
                ' in parentheses, for example "Ten (note)".
                If dt1.Rows(i)("Ten_mon").ToString() <> "" Then dt1.Rows(i)("Ten_thu_chi") = dt1.Rows(i)("Ten_mon")
                If dt1.DefaultView(i)("Ghi_chu").ToString <> "" Then dt1.DefaultView(i)("Ten_thu_chi") += "(" + dt1.DefaultView(i)("Ghi_chu") + ")"
                soTT += 1
            Next
            ' With lines of 1000000 and 500000, MTien is 1500000. Under a comma-separator culture
            ' it shows as 1,500,000, and ChuyenChu turns that text into the amount in words.
            labTong_so_tien_nop.Text = Format(MTien, "###,###0")
            lblSo_tien_chu_phai_nop.Text = "(" + ChuyenChu(labTong_so_tien_nop.Text) + " đồng)"
        End If
        ' The grid is bound to the default view, so the values written into dt1 above are what it
        ' shows.
        grdViewBienLaiSub.DataSource = dt1.DefaultView
    End Sub
    ''' <summary>
    ''' Checks the fields in order and stops at the first failure: it shows a message, focuses the
    ''' control and returns False. It returns True only when every field passes.
    ''' </summary>
    Private Function CheckValidate() As Boolean
        If cmbHoc_ky.SelectedIndex < 0 Then
            Thongbao("Bạn phải chọn học kỳ", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            cmbHoc_ky.Focus()
            Return False
        ElseIf cmbNam_hoc.Text = "" Then
            Thongbao("Bạn phải chọn năm học", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            cmbNam_hoc.Focus()
            Return False
        ElseIf cmbLan_thu.SelectedIndex = -1 Then
            Thongbao("Bạn phải chọn lần thu", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            cmbLan_thu.Focus()
            Return False
        ElseIf cmbDot_thu.SelectedIndex = -1 Then
            Thongbao("Bạn phải chọn đợt thu", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            cmbDot_thu.Focus()
            Return False
        ElseIf cmbLoai_tien.SelectedIndex = -1 Then
            Thongbao("Bạn phải chọn loại tiền", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            cmbLoai_tien.Focus()
            Return False
        ElseIf txtNoi_dung.Text = "" Then
            Thongbao("Bạn phải nhập nội dung", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            txtNoi_dung.Focus()
            Return False
        ElseIf labTong_so_tien_nop.Text.Trim = "" Then
            Thongbao("Bạn phải chọn khoản thu !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            labTong_so_tien_nop.Focus()
            Return False
        ElseIf Not IsNumeric(labTong_so_tien_nop.Text.Trim) Then
            Thongbao("Số tiền nộp bằng số !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            labTong_so_tien_nop.Focus()
            Return False
        ElseIf CInt(labTong_so_tien_nop.Text.Trim) <= 0 Then
            Thongbao("Số tiền phải lớn hơn 0 !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
            labTong_so_tien_nop.Focus()
            Return False
        Else
            Return True
        End If

    End Function
    ''' <summary>
    ''' Returns True when ID_thu_chi is already a row in dvKhoanThu, so the same fee is not added
    ''' twice to the receipt. Otherwise it returns True when the business layer finds that fee
    ''' already recorded for this student, term, year and batch. It returns False only if both
    ''' checks miss.
    ''' </summary>
    Public Function Check_khoan_thu(ByVal dvKhoanThu As DataView, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer) As Boolean
        Dim cls As New BienLaiThu_BLL
        ' Loops over the view rather than the table, so rows hidden by a RowFilter are not
        ' counted.
        For i = 0 To dvKhoanThu.Count - 1
            If dvKhoanThu(i)("ID_thu_chi") = ID_thu_chi Then Return True
        Next
        If cls.Check_khoan_thu(ID_sv, ID_thu_chi, Hoc_ky, Nam_hoc, Dot) Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Fills the summary grid and sums four money columns into the total labels. Any exception is
    ''' shown to the user rather than rethrown.
    ''' </summary>
    Private Sub HienThiTongHocPhi()
        Try
            Dim Phai_nop_thu_HP, Da_nop_HP, Da_nop_HB, Da_nop_SO As Integer
            Dim View As DataView
            ' Unit PELVILIO2 uses the per-term summary, and every other unit uses the overall
            ' summary.
            If Don_vi_su_dung = "PELVILIO2" Then
                View = mclsBL.Load_TongHopKhoanThuNopTheoKy(mID_sv).DefaultView
            Else
                View = mclsBL.Load_TongHopKhoanThuNop(mID_sv).DefaultView
            End If
            ' For PELVILIO, rows with a non-zero Khoan_thu_ktx are filtered out.
            If Don_vi_su_dung = "PELVILIO" Then
                View.RowFilter = "Khoan_thu_ktx=0"
            End If
            grdViewTongHop.DataSource = View
            ' The TALDEZA filter is set after binding. Because the grid shares the same view, the
            ' grid and the totals both keep only names containing "đợt " plus the selected batch
            ' text.
            If Don_vi_su_dung = "TALDEZA" Then
                View.RowFilter = "Ten_thu_chi LIKE '%đợt " + cmbDot_thu.Text + "%'"
            End If
            ' The totals cover only rows that pass the filter. A null cell converts to "" and is
            ' skipped, so it adds nothing.
            For i = 0 To View.Count - 1
                If View(i)("So_tien_phai_nop").ToString <> "" Then Phai_nop_thu_HP += View(i)("So_tien_phai_nop")
                If View(i)("So_tien_da_nop").ToString <> "" Then Da_nop_HP += View(i)("So_tien_da_nop")
                If View(i)("So_tien_hoan_tra").ToString <> "" Then Da_nop_HB += View(i)("So_tien_hoan_tra")
                If View(i)("So_tien_thieu_thua").ToString <> "" Then Da_nop_SO += View(i)("So_tien_thieu_thua")
            Next
            lblTong_phai_nop.Text = Format(Phai_nop_thu_HP, "###,###0")
            lblTong_da_nop.Text = Format(Da_nop_HP, "###,###0")
            lblTong_hoan_tra.Text = Format(Da_nop_HB, "###,###0")
            lblTong_thua_thieu.Text = Format(Da_nop_SO, "###,###0")
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the editing controls' Enabled to status, and sets the detail grid's ReadOnly to the
    ''' opposite value. So False makes the receipt view-only.
    ''' </summary>
    Private Sub EnableControl(ByVal status As Boolean)
        cmdSave.Enabled = status
        cmbLoai_tien.Enabled = status
        dtpNgay_thu.Enabled = status
        txtNoi_dung.Enabled = status
        cmbGian_thu.Enabled = status
        cmbLoai_tien.Enabled = status
        chkAll.Enabled = status
        btnThemKhoanThu.Enabled = status
        btnXoaKhoanThu.Enabled = status
        cmbID_thu_chi.Enabled = status
        grdViewBienLaiSub.ReadOnly = Not status
    End Sub
End Class
