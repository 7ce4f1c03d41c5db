' Edits one training-contract record in a modal Windows Forms dialog, either creating it or
' updating an existing one. The caller passes the entity and its id through the ShowDialog
' overload. On Load, a positive id copies the entity into the controls through setValueToUI;
' otherwise the controls keep their designer defaults. Text-change handlers reformat money boxes
' and keep derived totals in step: student count times fee feeds txtThanh_tien, which drives the
' contract total, and the installment boxes drive the paid total. Save reads the controls back
' through getValueFromUI and writes the main row through HopDongDaoTao_BLL, then writes the credit
' count and cost per credit in a separate call keyed by the same id.
Imports GarviLin.Entity
Imports GarviLin.Entity.Entity
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Public Class frmHopDongDaoTaoAdd

    ''' <summary>
    ''' Entity supplied by the caller. It is read once, in Load, and only when mID_hd is positive;
    ''' saving builds a fresh entity from the controls instead of changing this one.
    ''' </summary>
    Private mobjHD As HopDongDaoTao
    ''' <summary>
    ''' Zero means add mode and any positive value means editing that record. After an insert it
    ''' takes the id returned by Insert_HopDongDaoTao, so the credit write that follows targets the
    ''' new row.
    ''' </summary>
    Private mID_hd As Integer = 0

    ' Show dialog
    Public Overloads Sub ShowDialog(ByVal objHD As HopDongDaoTao, ByVal ID_hd As Integer)
        ' Both fields must be set before the inherited ShowDialog runs, because Load reads them as
        ' the form opens.
        mobjHD = objHD
        mID_hd = ID_hd
        ' Resolves to the parameterless inherited overload and blocks until the form closes.
        ' Opening the form without this overload leaves mID_hd at 0, so it starts in add mode.
        Me.ShowDialog()
    End Sub

    ' Load
    Private Sub frmHopDongDaoTaoAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only an edit populates the controls; with id 0 any entity that was passed is ignored.
        If (mID_hd > 0) Then
            setValueToUI(mobjHD)
        End If
    End Sub

    Private Sub frmHopDongDaoTaoAdd_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Angle 90 makes the gradient run top to bottom, from gBgColor1 to gBgColor2, across the
        ' form's full width and height.
        Dim sb As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(sb, 0, 0, Me.Width, Me.Height)
        ' The brush wraps a GDI+ object, so it is released right after the fill on every repaint.
        sb.Dispose()
    End Sub

    ' KeyDown
    Private Sub frmHopDongDaoTaoAdd_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form's KeyDown sees keys pressed inside child controls only when KeyPreview is on;
        ' on each Delete press the whole form is handed to HandleCombo_Delkey.
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ' cmdSave_Click
    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Any exception in the save sequence, including those from the BLL calls, reaches the
        ' single catch below, which shows the message and leaves the dialog open.
        Try
            Dim objhdr As New HopDongDaoTao, objbll As New HopDongDaoTao_BLL
            ' When a conversion fails, getValueFromUI shows its own message and returns Nothing.
            ' The Exit Sub then aborts without a second message and without touching the database.
            objhdr = getValueFromUI()
            If objhdr Is Nothing Then Exit Sub
            ' Both timestamps get the current time on every save, edits included; only the
            ' user-name field differs between the two branches.
            objhdr.CreateDate = Now()
            objhdr.ModifyDate = Now()
            ' A positive id updates that row in place; zero inserts a new one.
            If (mID_hd > 0) Then
                objhdr.ModifyUserName = gobjUser.UserName
                objbll.Update_HopDongDaoTao(objhdr, mID_hd)
            Else
                objhdr.CreateUserName = gobjUser.UserName
                ' Keeping the returned id matters if the credit write fails: the form stays open,
                ' and pressing Save again takes the update branch instead of inserting a duplicate
                ' row.
                mID_hd = objbll.Insert_HopDongDaoTao(objhdr)
            End If
            ' This runs after the contract row has been inserted or updated. If the credit count
            ' or cost per credit is empty or not a whole number, CInt throws and the catch shows
            ' the message. The form then stays open with the main record already saved.
            ' Blank credit boxes count as 0 (CInt("") threw after the contract was saved).
            objbll.Update_HopDongDaoTao_DHCNDA(mID_hd, If(txtSo_tin_chi.Text.Trim = "", 0, CInt(txtSo_tin_chi.Text)), If(txtChi_phi_tin_chi.Text.Trim = "", 0, CInt(txtChi_phi_tin_chi.Text)))
            ' Thông báo
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            ' Đóng form
            Me.Close()
        Catch ex As Exception
            ' The message is shown with the Information style, and the form stays open so the user
            ' can correct the input and retry.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ' cmdClose_Click
    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closes without saving, and nothing typed into the controls is kept.
        Me.Close()
    End Sub

    ' Get value from UI
    Private Function getValueFromUI() As HopDongDaoTao
        ' Declared outside the Try so the function can fall through after the catch. A VB function
        ' that ends without Return yields Nothing, and cmdSave_Click checks for that.
        Dim objHD As HopDongDaoTao
        Try
            objHD = New HopDongDaoTao
            objHD.So_HD = txtSo_HD.Text.Trim()
            ' Dates are copied only when the picker's checkbox is ticked. Otherwise the entity
            ' keeps its default Date value, which setValueToUI treats as unset.
            If dtpNgay_HD.Checked Then objHD.Ngay_ky_hd = dtpNgay_HD.Value
            objHD.Ma_lop = txtMa_lop.Text.Trim()
            objHD.Ten_lop = txtTen_lop.Text.Trim()
            objHD.Khoa = txtKhoa.Text.Trim()
            If dtpNgay_khai_giang.Checked Then objHD.Ngay_khai_giang = dtpNgay_khai_giang.Value
            objHD.Dia_chi = txtDia_chi.Text.Trim()
            objHD.Dien_thoai_lien_lac = txtDien_thoai_lien_lac.Text.Trim()
            ' Blank numeric boxes leave the property at its default. CInt accepts the grouped text
            ' produced by the N1 reformatting, so "1,500,000.0" becomes 1500000 under comma
            ' grouping, and it rounds halves to even, so "2.5" gives 2. Non-numeric or
            ' out-of-range text throws and lands in the catch below.
            If txtSo_hoc_vien.Text.Trim <> "" Then objHD.So_hoc_vien = CInt(txtSo_hoc_vien.Text.Trim())
            If txtMuc_hoc_phi.Text.Trim <> "" Then objHD.Muc_hoc_phi = CInt(txtMuc_hoc_phi.Text.Trim())
            If txtSo_tien_bo_sung1.Text.Trim <> "" Then objHD.So_tien_bo_sung1 = CInt(txtSo_tien_bo_sung1.Text.Trim())
            objHD.Dien_giai_bo_sung1 = txtDien_giai_bo_sung1.Text.Trim()
            If txtSo_tien_bo_sung2.Text.Trim <> "" Then objHD.So_tien_bo_sung2 = CInt(txtSo_tien_bo_sung2.Text.Trim())
            objHD.Dien_giai_bo_sung2 = txtDien_giai_bo_sung2.Text.Trim()
            ' The four installment values are assigned straight from the trimmed text, with no
            ' blank check, unlike the amount fields above.
            objHD.Thanh_toan_dot1 = txtThanh_toan_dot1.Text.Trim()
            objHD.Thanh_toan_dot2 = txtThanh_toan_dot2.Text.Trim()
            objHD.Thanh_toan_dot3 = txtThanh_toan_dot3.Text.Trim()
            objHD.Thanh_toan_dot4 = txtThanh_toan_dot4.Text.Trim()
            If dtpHan_thanh_toan_dot1.Checked Then objHD.Han_thanh_toan_dot1 = dtpHan_thanh_toan_dot1.Value
            If dtpHan_thanh_toan_dot2.Checked Then objHD.Han_thanh_toan_dot2 = dtpHan_thanh_toan_dot2.Value
            If dtpHan_thanh_toan_dot3.Checked Then objHD.Han_thanh_toan_dot3 = dtpHan_thanh_toan_dot3.Value
            If dtpHan_thanh_toan_dot4.Checked Then objHD.Han_thanh_toan_dot4 = dtpHan_thanh_toan_dot4.Value
            If txtSo_tien_tra_benA.Text.Trim <> "" Then objHD.So_tien_tra_benA = CInt(txtSo_tien_tra_benA.Text.Trim())
            objHD.Dien_giai_tra_benA = txtDien_giai_tra_benA.Text.Trim()
            objHD.Ghi_chu = txtGhi_chu.Text.Trim()

            ' Taken directly from the checkbox, so this flag is written on every save.
            objHD.Thanh_ly_hop_dong = chkThanh_ly_hop_dong.Checked
            ' Not trimmed, unlike the other text fields, so leading and trailing whitespace in the
            ' contract content is kept.
            objHD.Noi_dung_hop_dong = txtNoi_dung_hop_dong.Text
            If dtpNgay_ket_thuc_hop_dong.Checked Then objHD.Ngay_ket_thuc_hop_dong = dtpNgay_ket_thuc_hop_dong.Value
            ' Credit count and cost per credit are not copied into the entity; cmdSave_Click sends
            ' them in its own BLL call.
            Return objHD

        Catch ex As Exception
            ' After this message the function falls through and returns Nothing.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Function

    ' Set value to UI
    Private Sub setValueToUI(ByVal objsvHopDongDaoTao As HopDongDaoTao)
        Try
            txtSo_HD.Text = objsvHopDongDaoTao.So_HD
            ' #12:00:00 AM# is the default Date value and serves as the marker for a date that was
            ' never set. For the signing date, the picker then keeps its current value.
            If objsvHopDongDaoTao.Ngay_ky_hd <> #12:00:00 AM# Then dtpNgay_HD.Value = objsvHopDongDaoTao.Ngay_ky_hd
            txtMa_lop.Text = objsvHopDongDaoTao.Ma_lop
            txtTen_lop.Text = objsvHopDongDaoTao.Ten_lop
            txtKhoa.Text = objsvHopDongDaoTao.Khoa
            ' Unlike the signing date, an unset opening date fills the picker with the current
            ' time. Checked is never changed here, so whether getValueFromUI reads a date back
            ' depends on each picker's own checkbox state.
            If (objsvHopDongDaoTao.Ngay_khai_giang.ToString = "") Or objsvHopDongDaoTao.Ngay_khai_giang = #12:00:00 AM# Then
                dtpNgay_khai_giang.Value = Now()
            Else
                dtpNgay_khai_giang.Value = objsvHopDongDaoTao.Ngay_khai_giang
            End If
            txtDia_chi.Text = objsvHopDongDaoTao.Dia_chi
            txtDien_thoai_lien_lac.Text = objsvHopDongDaoTao.Dien_thoai_lien_lac
            ' Each Text assignment fires that box's TextChanged handler, so totals and amounts in
            ' words are rebuilt as the boxes fill. The fee is set after the student count, so the
            ' last recomputation of txtThanh_tien sees both values.
            txtSo_hoc_vien.Text = objsvHopDongDaoTao.So_hoc_vien.ToString()
            txtMuc_hoc_phi.Text = objsvHopDongDaoTao.Muc_hoc_phi.ToString()
            txtSo_tien_bo_sung1.Text = objsvHopDongDaoTao.So_tien_bo_sung1.ToString()
            txtDien_giai_bo_sung1.Text = objsvHopDongDaoTao.Dien_giai_bo_sung1.ToString()
            txtSo_tien_bo_sung2.Text = objsvHopDongDaoTao.So_tien_bo_sung2.ToString()
            txtDien_giai_bo_sung2.Text = objsvHopDongDaoTao.Dien_giai_bo_sung2.ToString()
            txtThanh_toan_dot1.Text = objsvHopDongDaoTao.Thanh_toan_dot1.ToString()
            txtThanh_toan_dot2.Text = objsvHopDongDaoTao.Thanh_toan_dot2.ToString()
            txtThanh_toan_dot3.Text = objsvHopDongDaoTao.Thanh_toan_dot3.ToString()
            txtThanh_toan_dot4.Text = objsvHopDongDaoTao.Thanh_toan_dot4.ToString()
            txtSo_tien_tra_benA.Text = objsvHopDongDaoTao.So_tien_tra_benA.ToString()
            ' The same default-date rule covers the four payment deadlines and the end date below:
            ' an unset value shows Now.
            If (objsvHopDongDaoTao.Han_thanh_toan_dot1.ToString = "") Or objsvHopDongDaoTao.Han_thanh_toan_dot1 = #12:00:00 AM# Then
                dtpHan_thanh_toan_dot1.Value = Now()
            Else
                dtpHan_thanh_toan_dot1.Value = objsvHopDongDaoTao.Han_thanh_toan_dot1
            End If

            If Not IsDate(objsvHopDongDaoTao.Han_thanh_toan_dot2) Or objsvHopDongDaoTao.Han_thanh_toan_dot2 = #12:00:00 AM# Then
                dtpHan_thanh_toan_dot2.Value = Now()
            Else
                dtpHan_thanh_toan_dot2.Value = objsvHopDongDaoTao.Han_thanh_toan_dot2
            End If

            If Not IsDate(objsvHopDongDaoTao.Han_thanh_toan_dot3) Or objsvHopDongDaoTao.Han_thanh_toan_dot3 = #12:00:00 AM# Then
                dtpHan_thanh_toan_dot3.Value = Now()
            Else
                dtpHan_thanh_toan_dot3.Value = objsvHopDongDaoTao.Han_thanh_toan_dot3
            End If

            If Not IsDate(objsvHopDongDaoTao.Han_thanh_toan_dot4) Or objsvHopDongDaoTao.Han_thanh_toan_dot4 = #12:00:00 AM# Then
                dtpHan_thanh_toan_dot4.Value = Now()
            Else
                dtpHan_thanh_toan_dot4.Value = objsvHopDongDaoTao.Han_thanh_toan_dot4
            End If

            txtDien_giai_tra_benA.Text = objsvHopDongDaoTao.Dien_giai_tra_benA
            txtGhi_chu.Text = objsvHopDongDaoTao.Ghi_chu
            ' These two boxes are filled from the entity, but getValueFromUI never reads them
            ' back; on save they reach the database only through Update_HopDongDaoTao_DHCNDA.
            txtSo_tin_chi.Text = objsvHopDongDaoTao.So_tin_chi.ToString()
            txtChi_phi_tin_chi.Text = objsvHopDongDaoTao.Chi_phi_tin_chi.ToString()
            chkThanh_ly_hop_dong.Checked = objsvHopDongDaoTao.Thanh_ly_hop_dong
            txtNoi_dung_hop_dong.Text = objsvHopDongDaoTao.Noi_dung_hop_dong
            If (objsvHopDongDaoTao.Ngay_ket_thuc_hop_dong.ToString = "") Or objsvHopDongDaoTao.Ngay_ket_thuc_hop_dong = #12:00:00 AM# Then
                dtpNgay_ket_thuc_hop_dong.Value = Now()
            Else
                dtpNgay_ket_thuc_hop_dong.Value = objsvHopDongDaoTao.Ngay_ket_thuc_hop_dong
            End If
        Catch ex As Exception
            ' A failure stops filling at that control, so the controls after it keep their
            ' designer values.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Recomputes the gross fee as student count times fee per student. For example, 30 students
    ''' and a fee box reading "1,500,000.0" give 45000000, shown as "45,000,000.0" under comma
    ''' grouping. A blank or non-numeric box counts as 0, and 0 formats as ".0". Writing
    ''' txtThanh_tien then fires the handler that rebuilds the contract total.
    ''' </summary>
    Private Sub txtSo_hoc_vien_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSo_hoc_vien.TextChanged
        Try
            Dim Muc_tien As Double = 0, So_hoc_vien As Integer = 0
            ' IsNumeric is checked first, so a partial entry such as "-" leaves the count at 0
            ' instead of throwing.
            If (txtSo_hoc_vien.Text <> "" AndAlso IsNumeric(txtSo_hoc_vien.Text)) Then So_hoc_vien = CInt(txtSo_hoc_vien.Text)
            If (txtMuc_hoc_phi.Text <> "" AndAlso IsNumeric(txtMuc_hoc_phi.Text)) Then Muc_tien = CDbl(txtMuc_hoc_phi.Text)
            txtThanh_tien.Text = Format(So_hoc_vien * Muc_tien, "###,###.0")
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Wired to txtThanh_tien and txtDien_giai_bo_sung2. It sums the gross fee and both surcharges
    ''' into txtTong_gia_tri and is the only handler that refreshes lblTien_chu. For example,
    ''' 45,000,000.0 + 2,000,000.0 + a blank second surcharge gives "47,000,000.0".
    ''' </summary>
    Private Sub txtSo_tien_bo_sung1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThanh_tien.TextChanged, txtDien_giai_bo_sung2.TextChanged
        Try
            Dim Thanh_tien As Double = 0, Tien_bo_sung1 As Double = 0, Tien_bo_sung2 As Double = 0
            If (txtThanh_tien.Text <> "" AndAlso IsNumeric(txtThanh_tien.Text)) Then Thanh_tien = CDbl(txtThanh_tien.Text)
            If (txtSo_tien_bo_sung1.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung1.Text)) Then Tien_bo_sung1 = CDbl(txtSo_tien_bo_sung1.Text)
            If (txtSo_tien_bo_sung2.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung2.Text)) Then Tien_bo_sung2 = CDbl(txtSo_tien_bo_sung2.Text)
            txtTong_gia_tri.Text = Format((Thanh_tien + Tien_bo_sung1 + Tien_bo_sung2), "###,###.0")
            ' CStr passes the unformatted sum, for example "47000000", so ChuyenChu receives no
            ' grouping separators.
            lblTien_chu.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_tien + Tien_bo_sung1 + Tien_bo_sung2)) & " đồng"
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Reformats the fee to N1 on each change and recomputes txtThanh_tien directly. Typing 1500000
    ''' becomes "1,500,000.0", and the caret goes two characters from the end, just before ".0", so
    ''' further digits extend the whole-number part.
    ''' </summary>
    Private Sub txtMuc_hoc_phi_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMuc_hoc_phi.TextChanged
        ' Non-numeric text, including a blank box, is left as typed, and the gross fee is not
        ' recomputed.
        If (IsNumeric(txtMuc_hoc_phi.Text.Trim)) Then
            Dim Muc_tien As Double
            Muc_tien = CDbl(txtMuc_hoc_phi.Text.Trim)
            ' Assigning Text raises TextChanged again. That pass parses "1,500,000.0" back to the
            ' same number and produces identical text, so the cycle stops.
            txtMuc_hoc_phi.Text = Format(Muc_tien, "N1")
            txtMuc_hoc_phi.SelectionStart = txtMuc_hoc_phi.TextLength - 2

            ' The new gross fee fires the total handler, so one keystroke here also updates the
            ' contract total and the amount in words.
            txtThanh_tien.Text = Format(If(IsNumeric(txtSo_hoc_vien.Text.Trim), CDbl(txtSo_hoc_vien.Text.Trim), 0) * Muc_tien, "###,###.0")
        End If
    End Sub

    ''' <summary>
    ''' Follows the fee box's reformat-and-caret pattern, then recomputes txtTong_gia_tri from the
    ''' gross fee and both surcharges. lblTien_chu is not touched here.
    ''' </summary>
    Private Sub txtSo_tien_bo_sung1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSo_tien_bo_sung1.TextChanged
        If (IsNumeric(txtSo_tien_bo_sung1.Text.Trim)) Then
            Dim Muc_tien As Double
            Muc_tien = CDbl(txtSo_tien_bo_sung1.Text.Trim)
            txtSo_tien_bo_sung1.Text = Format(Muc_tien, "N1")
            txtSo_tien_bo_sung1.SelectionStart = txtSo_tien_bo_sung1.TextLength - 2
            Dim Thanh_tien As Double = 0, Tien_bo_sung1 As Double = 0, Tien_bo_sung2 As Double = 0
            If (txtThanh_tien.Text <> "" AndAlso IsNumeric(txtThanh_tien.Text)) Then Thanh_tien = CDbl(txtThanh_tien.Text)
            ' Reads back the just-formatted text, such as "2,000,000.0", which IsNumeric and CDbl
            ' accept under comma grouping.
            If (txtSo_tien_bo_sung1.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung1.Text)) Then Tien_bo_sung1 = CDbl(txtSo_tien_bo_sung1.Text)
            If (txtSo_tien_bo_sung2.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung2.Text)) Then Tien_bo_sung2 = CDbl(txtSo_tien_bo_sung2.Text)
            txtTong_gia_tri.Text = Format((Thanh_tien + Tien_bo_sung1 + Tien_bo_sung2), "###,###.0")
        End If
    End Sub

    ''' <summary>
    ''' Same steps as the first surcharge handler, driven by the second surcharge box.
    ''' </summary>
    Private Sub txtSo_tien_bo_sung2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSo_tien_bo_sung2.TextChanged
        If (IsNumeric(txtSo_tien_bo_sung2.Text.Trim)) Then
            Dim Muc_tien As Double
            Muc_tien = CDbl(txtSo_tien_bo_sung2.Text.Trim)
            txtSo_tien_bo_sung2.Text = Format(Muc_tien, "N1")
            txtSo_tien_bo_sung2.SelectionStart = txtSo_tien_bo_sung2.TextLength - 2
            Dim Thanh_tien As Double = 0, Tien_bo_sung1 As Double = 0, Tien_bo_sung2 As Double = 0
            If (txtThanh_tien.Text <> "" AndAlso IsNumeric(txtThanh_tien.Text)) Then Thanh_tien = CDbl(txtThanh_tien.Text)
            If (txtSo_tien_bo_sung1.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung1.Text)) Then Tien_bo_sung1 = CDbl(txtSo_tien_bo_sung1.Text)
            If (txtSo_tien_bo_sung2.Text <> "" AndAlso IsNumeric(txtSo_tien_bo_sung2.Text)) Then Tien_bo_sung2 = CDbl(txtSo_tien_bo_sung2.Text)
            txtTong_gia_tri.Text = Format((Thanh_tien + Tien_bo_sung1 + Tien_bo_sung2), "###,###.0")
        End If
    End Sub

    ''' <summary>
    ''' Reformats installment 1, then recomputes the paid total from all four installment boxes
    ''' along with its amount in words. For example, 10,000,000.0 and 5,000,000.0 with the other two
    ''' boxes blank give "15,000,000.0", because blank boxes count as 0.
    ''' </summary>
    Private Sub txtThanh_toan_dot1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThanh_toan_dot1.TextChanged
        Try
            If (IsNumeric(txtThanh_toan_dot1.Text.Trim)) Then
                Dim Muc_tien As Double
                Muc_tien = CDbl(txtThanh_toan_dot1.Text.Trim)
                txtThanh_toan_dot1.Text = Format(Muc_tien, "N1")
                txtThanh_toan_dot1.SelectionStart = txtThanh_toan_dot1.TextLength - 2
                Dim Thanh_toan_dot1 As Double = 0, Thanh_toan_dot2 As Double = 0, Thanh_toan_dot3 As Double = 0, Thanh_toan_dot4 As Double = 0
                If (txtThanh_toan_dot1.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot1.Text)) Then Thanh_toan_dot1 = CDbl(txtThanh_toan_dot1.Text)
                If (txtThanh_toan_dot2.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot2.Text)) Then Thanh_toan_dot2 = CDbl(txtThanh_toan_dot2.Text)
                If (txtThanh_toan_dot3.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot3.Text)) Then Thanh_toan_dot3 = CDbl(txtThanh_toan_dot3.Text)
                If (txtThanh_toan_dot4.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot4.Text)) Then Thanh_toan_dot4 = CDbl(txtThanh_toan_dot4.Text)
                txtTong_tien_da_thanh_toan.Text = Format(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4, "###,###.0")
                lblTien_chu_thanh_toan.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4)) & " đồng"

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the installment 1 handler, driven by the installment 2 box.
    ''' </summary>
    Private Sub txtThanh_toan_dot2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThanh_toan_dot2.TextChanged
        Try
            If (IsNumeric(txtThanh_toan_dot2.Text.Trim)) Then
                Dim Muc_tien As Double
                Muc_tien = CDbl(txtThanh_toan_dot2.Text.Trim)
                txtThanh_toan_dot2.Text = Format(Muc_tien, "N1")
                txtThanh_toan_dot2.SelectionStart = txtThanh_toan_dot2.TextLength - 2
                Dim Thanh_toan_dot1 As Double = 0, Thanh_toan_dot2 As Double = 0, Thanh_toan_dot3 As Double = 0, Thanh_toan_dot4 As Double = 0
                If (txtThanh_toan_dot1.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot1.Text)) Then Thanh_toan_dot1 = CDbl(txtThanh_toan_dot1.Text)
                If (txtThanh_toan_dot2.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot2.Text)) Then Thanh_toan_dot2 = CDbl(txtThanh_toan_dot2.Text)
                If (txtThanh_toan_dot3.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot3.Text)) Then Thanh_toan_dot3 = CDbl(txtThanh_toan_dot3.Text)
                If (txtThanh_toan_dot4.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot4.Text)) Then Thanh_toan_dot4 = CDbl(txtThanh_toan_dot4.Text)
                txtTong_tien_da_thanh_toan.Text = Format(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4, "###,###.0")
                lblTien_chu_thanh_toan.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4)) & " đồng"

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the installment 1 handler, driven by the installment 3 box.
    ''' </summary>
    Private Sub txtThanh_toan_dot3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThanh_toan_dot3.TextChanged
        Try
            If (IsNumeric(txtThanh_toan_dot3.Text.Trim)) Then
                Dim Muc_tien As Double
                Muc_tien = CDbl(txtThanh_toan_dot3.Text.Trim)
                txtThanh_toan_dot3.Text = Format(Muc_tien, "N1")
                txtThanh_toan_dot3.SelectionStart = txtThanh_toan_dot3.TextLength - 2
                Dim Thanh_toan_dot1 As Double = 0, Thanh_toan_dot2 As Double = 0, Thanh_toan_dot3 As Double = 0, Thanh_toan_dot4 As Double = 0
                If (txtThanh_toan_dot1.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot1.Text)) Then Thanh_toan_dot1 = CDbl(txtThanh_toan_dot1.Text)
                If (txtThanh_toan_dot2.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot2.Text)) Then Thanh_toan_dot2 = CDbl(txtThanh_toan_dot2.Text)
                If (txtThanh_toan_dot3.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot3.Text)) Then Thanh_toan_dot3 = CDbl(txtThanh_toan_dot3.Text)
                If (txtThanh_toan_dot4.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot4.Text)) Then Thanh_toan_dot4 = CDbl(txtThanh_toan_dot4.Text)
                txtTong_tien_da_thanh_toan.Text = Format(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4, "###,###.0")
                lblTien_chu_thanh_toan.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4)) & " đồng"

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as the installment 1 handler, driven by the installment 4 box.
    ''' </summary>
    Private Sub txtThanh_toan_dot4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtThanh_toan_dot4.TextChanged
        Try
            If (IsNumeric(txtThanh_toan_dot4.Text.Trim)) Then
                Dim Muc_tien As Double
                Muc_tien = CDbl(txtThanh_toan_dot4.Text.Trim)
                txtThanh_toan_dot4.Text = Format(Muc_tien, "N1")
                txtThanh_toan_dot4.SelectionStart = txtThanh_toan_dot4.TextLength - 2
                Dim Thanh_toan_dot1 As Double = 0, Thanh_toan_dot2 As Double = 0, Thanh_toan_dot3 As Double = 0, Thanh_toan_dot4 As Double = 0
                If (txtThanh_toan_dot1.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot1.Text)) Then Thanh_toan_dot1 = CDbl(txtThanh_toan_dot1.Text)
                If (txtThanh_toan_dot2.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot2.Text)) Then Thanh_toan_dot2 = CDbl(txtThanh_toan_dot2.Text)
                If (txtThanh_toan_dot3.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot3.Text)) Then Thanh_toan_dot3 = CDbl(txtThanh_toan_dot3.Text)
                If (txtThanh_toan_dot4.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot4.Text)) Then Thanh_toan_dot4 = CDbl(txtThanh_toan_dot4.Text)
                txtTong_tien_da_thanh_toan.Text = Format(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4, "###,###.0")
                lblTien_chu_thanh_toan.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4)) & " đồng"

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Reformats the amount paid to party A, then recomputes the paid total from the four
    ''' installment boxes only. This box's own amount is not part of that sum, so editing it just
    ''' refreshes the same total.
    ''' </summary>
    Private Sub txtSo_tien_tra_benA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSo_tien_tra_benA.TextChanged
        Try
            If (IsNumeric(txtSo_tien_tra_benA.Text.Trim)) Then
                Dim Muc_tien As Double
                Muc_tien = CDbl(txtSo_tien_tra_benA.Text.Trim)
                txtSo_tien_tra_benA.Text = Format(Muc_tien, "N1")
                txtSo_tien_tra_benA.SelectionStart = txtSo_tien_tra_benA.TextLength - 2
                Dim Thanh_toan_dot1 As Double = 0, Thanh_toan_dot2 As Double = 0, Thanh_toan_dot3 As Double = 0, Thanh_toan_dot4 As Double = 0
                If (txtThanh_toan_dot1.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot1.Text)) Then Thanh_toan_dot1 = CDbl(txtThanh_toan_dot1.Text)
                If (txtThanh_toan_dot2.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot2.Text)) Then Thanh_toan_dot2 = CDbl(txtThanh_toan_dot2.Text)
                If (txtThanh_toan_dot3.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot3.Text)) Then Thanh_toan_dot3 = CDbl(txtThanh_toan_dot3.Text)
                If (txtThanh_toan_dot4.Text <> "" AndAlso IsNumeric(txtThanh_toan_dot4.Text)) Then Thanh_toan_dot4 = CDbl(txtThanh_toan_dot4.Text)
                txtTong_tien_da_thanh_toan.Text = Format(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4, "###,###.0")
                lblTien_chu_thanh_toan.Text = "Bằng chữ: " & ChuyenChu(CStr(Thanh_toan_dot1 + Thanh_toan_dot2 + Thanh_toan_dot3 + Thanh_toan_dot4)) & " đồng"

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
