' A Windows Forms dialog for entering, saving and printing one payment voucher, either money
' received or money paid, that belongs to a training contract. The caller opens it through the
' ShowDialog overload, which stores the contract, its id, the voucher and the voucher id in
' fields. Load then reads those fields to fill the contract controls and, for a positive voucher
' id, the voucher controls. Save builds a fresh voucher from the controls and updates or inserts
' it through the business layer. Print needs a saved voucher id and adds system parameters to the
' loaded row before picking the report.
Imports GarviLin.Entity.Entity
Imports GarviLin.BLL.Business
Imports System.Data
Imports System.Data.SqlClient
Public Class frmHopDongDaoTaoChungTu
    Private mobjHD As HopDongDaoTao
    ''' <summary>
    ''' Zero means no contract context: Load skips the contract controls, but Save still writes this
    ''' value as the voucher's ID_hd.
    ''' </summary>
    Private mID_hd As Integer = 0
    Private mobjCT As HopDongDaoTaoThanhToan
    ''' <summary>
    ''' A value of zero or less marks a new voucher. Save closes the form after setting it, so Print
    ''' only works in a dialog opened with a positive id.
    ''' </summary>
    Private mID_CT As Integer = 0
    ''' <summary>
    ''' The fields must be assigned before Me.ShowDialog, because the Load handler reads them while
    ''' the dialog opens.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal objHD As HopDongDaoTao, _
                                    ByVal ID_hd As Integer, _
                                    ByVal objCT As HopDongDaoTaoThanhToan, _
                                    ByVal ID_CT As Integer)
        mobjHD = objHD
        mID_hd = ID_hd
        mobjCT = objCT
        mID_CT = ID_CT
        Me.ShowDialog()
    End Sub

    Private Sub frmHopDongDaoTaoChungTu_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub
    Private Sub frmHopDongDaoTaoAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If mID_hd > 0 Then
            txtSo_HD.Text = mobjHD.So_HD
            ' An unset date (Nothing) is below the pickers' MinDate: the picker keeps today.
            If mobjHD.Ngay_ky_hd <> Nothing Then dtpNgay_HD.Value = mobjHD.Ngay_ky_hd
            If mobjHD.Ngay_khai_giang <> Nothing Then dtpNgay_khai_giang.Value = mobjHD.Ngay_khai_giang
            txtMa_lop.Text = mobjHD.Ma_lop
            txtTen_lop.Text = mobjHD.Ten_lop
            txtKhoa.Text = mobjHD.Khoa
        End If
        If mID_CT > 0 Then
            ' With no voucher id, the voucher controls keep their designer defaults.
            Call setValueToUI(mobjCT)
        End If
    End Sub
    Private Sub frmHopDongDaoTaoChungTu_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' The brush spans the whole form and runs from gBgColor1 to gBgColor2 at 90 degrees, so
        ' the gradient goes from top to bottom.
        Using objBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(objBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Function getValueFromUI() As HopDongDaoTaoThanhToan
        Dim obj As HopDongDaoTaoThanhToan = New HopDongDaoTaoThanhToan
        Try

            obj.So_chung_tu = txtSo_chung_tu.Text.Trim()
            obj.Ngay_chung_tu = dtpNgay_chung_tu.Value
            obj.Nguoi_nop = txtNguoi_nop.Text.Trim()
            obj.Dia_chi = txtDia_chi.Text.Trim()
            obj.Noi_dung = txtNoi_dung.Text.Trim()
            ' Non-numeric or empty text leaves So_tien at its default. CInt rounds any fraction,
            ' and a value beyond the Integer range throws, which the Catch turns into a message
            ' and a Nothing result.
            If txtSo_tien.Text.Trim <> "" AndAlso IsNumeric(txtSo_tien.Text.Trim) Then obj.So_tien = CInt(txtSo_tien.Text.Trim)
            obj.Thu = radThu.Checked
            obj.Chi = radChi.Checked
            obj.Ghi_chu = txtGhi_chu.Text.Trim()
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Nothing tells cmdSave_Click to stop without saving.
            Return Nothing
        End Try
        Return obj
    End Function
    Private Sub setValueToUI(ByVal objsvHopDongDaoTaoThanhToan As HopDongDaoTaoThanhToan)
        Try
            txtSo_chung_tu.Text = objsvHopDongDaoTaoThanhToan.So_chung_tu
            dtpNgay_chung_tu.Value = objsvHopDongDaoTaoThanhToan.Ngay_chung_tu
            txtNguoi_nop.Text = objsvHopDongDaoTaoThanhToan.Nguoi_nop
            txtDia_chi.Text = objsvHopDongDaoTaoThanhToan.Dia_chi
            txtNoi_dung.Text = objsvHopDongDaoTaoThanhToan.Noi_dung
            ' Setting the text raises txtSo_tien_TextChanged, which reformats the amount and fills
            ' in the words label.
            txtSo_tien.Text = CStr(objsvHopDongDaoTaoThanhToan.So_tien)
            radThu.Checked = objsvHopDongDaoTaoThanhToan.Thu
            radChi.Checked = objsvHopDongDaoTaoThanhToan.Chi
            txtGhi_chu.Text = objsvHopDongDaoTaoThanhToan.Ghi_chu
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub txtSo_tien_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSo_tien.TextChanged
        Try
            If IsNumeric(txtSo_tien.Text.Trim) Then
                Dim SoTien As Double = CDbl(txtSo_tien.Text.Trim)
                ' Assigning Text raises this handler again. The formatted text is still numeric,
                ' so it is formatted again into the same string.
                txtSo_tien.Text = Format(SoTien, "N1")
                ' N1 always ends in a dot and one digit, so the caret lands before them. For
                ' example, "1,234.0" has length 7, so the caret goes to index 5, just after the 4.
                txtSo_tien.SelectionStart = txtSo_tien.TextLength - 2
                ' The words are built from the formatted text, not from the parsed number.
                lblTien_chu.Text = "Bằng chữ: " & ChuyenChu(txtSo_tien.Text) & " đồng"
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Dim obj As HopDongDaoTaoThanhToan = New HopDongDaoTaoThanhToan
            Dim objBLL As HopDongDaoTaoThanhToan_BLL = New HopDongDaoTaoThanhToan_BLL
            obj = getValueFromUI()
            If obj Is Nothing Then Exit Sub
            ' Both dates are stamped on every save, whether the voucher is updated or inserted.
            obj.CreateDate = Now
            obj.ModifyDate = Now
            obj.ID_hd = mID_hd
            ' A positive id updates that voucher. Otherwise the new row is inserted, and the id
            ' returned by Insert is kept.
            If mID_CT > 0 Then
                obj.ModifyUserName = gobjUser.UserName
                objBLL.Update_HopDongDaoTaoThanhToan(obj, mID_CT)
            Else
                obj.CreateUserName = gobjUser.UserName
                mID_CT = objBLL.Insert_HopDongDaoTaoThanhToan(obj)
            End If
            Call Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Me.Close()

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            If mID_CT <= 0 Then
                Call Thongbao("Bạn phải lưu chứng từ trước khi in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Using myForm As New frmReportView
                Dim objBLL As New HopDongDaoTaoThanhToan_BLL
                Dim tb As DataTable = objBLL.Load_HopDongDaoTaoThanhToanChungTu_List(mID_CT)
                'Ma số thuế
                Dim obj_ThamSo As New ThamSoHeThong_BLL

                Dim ma_so_thue As String = obj_ThamSo.Doc_tham_so("Ma_so_thue")
                Dim Mau_so As String = obj_ThamSo.Doc_tham_so("Mau_so")
                Dim So_phieu_header As String = obj_ThamSo.Doc_tham_so("So_phieu_header")

                ' Thông tin phiếu thu/chi
                Dim IsThuChi As Boolean = False

                ' These columns carry the header parameters, the amount in words and the cashier's
                ' name into the report. Only the first row is filled.
                tb.Columns.Add("Ma_so_thue")
                tb.Columns.Add("Mau_so")
                tb.Columns.Add("So_phieu_header")
                tb.Columns.Add("So_tien_chu")
                tb.Columns.Add("Nguoi_thu")

                If tb.Rows.Count > 0 Then
                    tb.Rows(0).Item("Ma_so_thue") = ma_so_thue
                    tb.Rows(0).Item("Mau_so") = Mau_so
                    tb.Rows(0).Item("So_phieu_header") = So_phieu_header
                    tb.Rows(0).Item("So_tien_chu") = ChuyenChu(CStr(tb.Rows(0).Item("So_tien")))
                    tb.Rows(0).Item("Nguoi_thu") = gobjUser.FullName
                    ' An empty table leaves IsThuChi False, so the disbursement template is used.
                    IsThuChi = CBool(tb.Rows(0).Item("Thu"))
                End If
                If IsThuChi Then
                    myForm.ShowDialog("PhieuThuHopDongDaoTao", tb, "", "", "", "", False)
                Else
                    myForm.ShowDialog("PhieuChiHopDongDaoTao", tb, "", "", "", "", False)
                End If
            End Using

        Catch ex As Exception
            ' The cursor is reset here so that a failure while preparing the report does not leave
            ' a busy cursor.
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
