' Builds and stores per-student credit fee lists for a chosen term, year, round (cmbDot) and fee
' item (cmbKhoan_thu). A registration summary fills grdDanhSachSinhVien, where the user ticks
' students. cmdAdd_Click prices each ticked student's course rows, stores course lines and one
' total per student, then reloads grdDanhSachHocPhi from stored data. The summary load compares
' against that second grid and drops students whose stored credits and course list already match.
' Both grids hand their DataViews to the filter checkboxes, name search, select-all boxes and
' print and export buttons, and the Loader flag keeps combo events from loading data before Form
' Load finishes.
Imports GarviLin.BLL.Business

Public Class frmLapDanhSachKhoanThuTinChi
    ''' <summary>
    ''' Stays False until the end of Form Load, so combo change events raised while Load fills and
    ''' sets the combos (such as cmbDot.SelectedIndex = 0) skip the data reload.
    ''' </summary>
    Dim Loader As Boolean = False
    Public mID_lops As String = ""
    ''' <summary>
    ''' These flags are set in Form Load from system parameters. Hoc_phi_Khoa_hoc and
    ''' Hoc_phi_Ngoai_gio are passed to both BLL loads that return registration and course rows.
    ''' </summary>
    Dim Hoc_phi_Khoa_hoc As Boolean = False
    Dim Hoc_phi_Ngoai_gio As Boolean = False
    Dim Hoc_phi_Bu_kinh_phi As Boolean = False

    ''' <summary>
    ''' Fills the fee-item combo and selects its first entry. With an empty table nothing is
    ''' selected, so cmbKhoan_thu.SelectedValue stays Nothing and cmdAdd_Click refuses to run.
    ''' </summary>
    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim objBLL As New DanhSachKhoanNopTinChi_BLL
            Dim tbl As DataTable = objBLL.Load_DanhMucLoaiThuChi_List()
            FillCombo(Me.cmbKhoan_thu, tbl)
            If cmbKhoan_thu.Items.Count > 0 Then
                cmbKhoan_thu.SelectedIndex = 0
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the registration summary for the current term, year, round, class list and fee item.
    ''' It then removes students whose stored fee row already matches, so only new or changed
    ''' students remain to be added.
    ''' </summary>
    Private Sub Load_danh_sach_sinh_vien_dang_ky_tin_chi()
        Try
            Dim objBLL As New DanhSachKhoanNopTinChi_BLL
            Dim dv As DataView = objBLL.DanhSachKhoanNopTinChiTongHopDangKy_Load_List(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, HeKhoaKhoaLop1.ID_lop_list, Me.cmbKhoan_thu.SelectedValue, Hoc_phi_Khoa_hoc, Hoc_phi_Ngoai_gio).DefaultView
            Dim dvOld As DataView = grdDanhSachHocPhi.DataSource
            ' Only rows visible in the fee grid's current view are compared. A student hidden
            ' there by the name search or the remaining-due filter is not matched and stays in
            ' this list.
            If (dvOld IsNot Nothing) Then
                For i As Integer = 0 To dvOld.Count - 1
                    ' Runs backwards because Delete takes the row out of the DataView and shifts
                    ' later indices. Going from the end keeps the unvisited rows at stable
                    ' positions.
                    For j As Integer = dv.Count - 1 To 0 Step -1
                        If dvOld.Item(i).Item("ID_sv").ToString = dv.Item(j).Item("ID_sv").ToString Then
                            ' A match needs the same ID_sv plus equal first-time credits, retake
                            ' credits and Mon_dang_ky text. For example, stored 15/3 credits
                            ' against a new 15/4 keeps the row, so the changed student can be
                            ' re-added.
                            If dvOld.Item(i).Item("So_tin_chi_hoc_di").ToString = dv.Item(j).Item("So_tin_chi_hoc_di").ToString And dvOld.Item(i).Item("So_tin_chi_hoc_lai").ToString = dv.Item(j).Item("So_tin_chi_hoc_lai").ToString And dvOld.Item(i).Item("Mon_dang_ky").ToString = dv.Item(j).Item("Mon_dang_ky").ToString Then
                                dv.Item(j).Delete()
                            End If
                        End If
                    Next
                Next
            End If
            ' Commits the deletions so the removed rows leave the table itself, not just the view,
            ' before the table is bound to the grid.
            dv.Table.AcceptChanges()
            If chkSVDangky.Checked = True Then
                ' Keeps students with credits in either column above zero. This is the same
                ' expression chkSVDangky_CheckedChanged applies.
                dv.RowFilter = "So_tin_chi>0 or So_tin_chi_chua_duyet>0"
            End If
            Me.grdDanhSachSinhVien.DataSource = dv
            txtSo_sv.Text = dv.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Reloads the stored fee rows for the term, year, round and class list into grdDanhSachHocPhi.
    ''' Every add, remove and combo change ends here, so this grid always reflects what is stored.
    ''' </summary>
    Private Sub Load_danh_sach_sinh_vien_khoan_nop_tin_chi()
        Try
            Dim tbl As DataTable
            Dim objBLL As New DanhSachKhoanNopTinChi_BLL
            tbl = objBLL.Load_DanhSachKhoanNopTinChi_List(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, HeKhoaKhoaLop1.ID_lop_list)
            ' A new table brings a fresh DefaultView. Only the remaining-due filter is reapplied;
            ' a name typed in txtHo_ten takes effect again only when its text changes.
            If chkSinhVienConNop.Checked = True Then tbl.DefaultView.RowFilter = "So_tien_con_nop>0"
            Me.grdDanhSachHocPhi.DataSource = tbl.DefaultView
            txtSo_sv_hp.Text = tbl.DefaultView.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Function CheckInputData() As Boolean
        Dim ctrl As Control = Nothing

        If ErrorProvider1 IsNot Nothing Then ErrorProvider1.Dispose()

        If cmbKhoan_thu.SelectedValue Is Nothing Then
            SetErrPro(cmbKhoan_thu, ErrorProvider1, "Bạn hãy chọn khoản nộp !", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbKhoan_thu

        End If
        If cmbHoc_ky.SelectedValue Is Nothing Then
            SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn hãy chọn học kỳ !", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbHoc_ky
        End If
        If cmbNam_hoc.Text = "" Then
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn hãy chọn năm học !", ErrorIconAlignment.MiddleLeft)
            If ctrl Is Nothing Then ctrl = cmbNam_hoc
        End If
        If ctrl IsNot Nothing Then
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            CheckInputData = False
            ctrl.Focus()
            Exit Function
        Else
            CheckInputData = True
        End If

    End Function
    ''' <summary>
    ''' Adjusts the form per gDon_vi_su_dung. Two values enable the fee-item combo; a third shows
    ''' the extra category and support-amount columns and both support print buttons. Any other
    ''' value leaves the designer settings as they are.
    ''' </summary>
    Private Sub TuyBienTheoDonViSudung()
        Select Case gDon_vi_su_dung
            Case "TALDEZA"
                Me.cmbKhoan_thu.Enabled = True
            Case "GARDERO"
                Me.cmbKhoan_thu.Enabled = True
            Case "PELVILIO"
                Me.grdDanhSachSinhVien.Columns("Ten_loai_chi_tieu").Visible = True
                Me.grdDanhSachHocPhi.Columns("Ten_loai_chi_tieu1").Visible = True
                Me.grdDanhSachHocPhi.Columns("So_tien_bu_kinh_phi").Visible = True
                Me.cmdPrintChiTietHoTroHP.Visible = True
                Me.cmdPrintChiTietHoTroHP2.Visible = True
        End Select
    End Sub
    ''' <summary>
    ''' Load order matters. System parameters set the fee flags first, then the class selector,
    ''' term, year and round combos are filled, then the fee-item list. Grid setup, access rights
    ''' and per-unit tweaks follow, and Loader is switched on last.
    ''' </summary>
    Private Sub frmLapDanhSachKhoanThuTinChi_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim objReliedParaBLL As New ThamSoHeThong_BLL()
        Dim ret As String = Nothing
        ret = objReliedParaBLL.Doc_tham_so("Hoc_phi_Khoa_hoc")
        ' Each flag becomes True only when its parameter reads exactly "1". Any other value,
        ' including Nothing, leaves it False.
        If ret = "1" Then Hoc_phi_Khoa_hoc = True

        ret = objReliedParaBLL.Doc_tham_so("Hoc_phi_Bu_kinh_phi")
        If ret = "1" Then Hoc_phi_Bu_kinh_phi = True

        ret = objReliedParaBLL.Doc_tham_so("Hoc_phi_Ngoai_gio")
        If ret = "1" Then Hoc_phi_Ngoai_gio = True

        Me.HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(Me.cmbHoc_ky)
        Add_Namhoc(Me.cmbNam_hoc)
        ' The first round entry is index 0. Every call in this form turns it into round number 1
        ' by adding one to SelectedIndex.
        cmbDot.SelectedIndex = 0
        Load_DanhMucLoaiThuChi_List()

        SetUpDataGridView(grdDanhSachSinhVien)
        SetUpDataGridView(grdDanhSachHocPhi)
        SetQuyenTruyCap(Nothing, cmdAdd, cmdRemove, Nothing)
        TuyBienTheoDonViSudung()

        ThietLapHienThiBaoCao(cmdPrint, Nothing)

        Loader = True
    End Sub

    Private Sub frmLapDanhSachKhoanThuTinChi_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint
        Dim rectangule1 As New Rectangle(0, 0, Me.Width, Me.Height)
        ' Paints a vertical gradient (90 degrees) from gBgColor1 at the top to gBgColor2 at the
        ' bottom over the whole client area. The Using block disposes the brush after each paint.
        Using br As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rectangule1, gBgColor1, gBgColor2, 90.0F)

            e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub frmLapDanhSachKhoanThuTinChi_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Sets Chon on each row the registration view currently shows. Rows hidden by the name or
    ''' registered filter keep their old tick and are still added by cmdAdd_Click if ticked earlier.
    ''' </summary>
    Private Sub chkAllHS_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllHS.CheckedChanged
        Try
            Dim dv As DataView = grdDanhSachSinhVien.DataSource
            If dv.Count <= 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To dv.Count - 1
                dv.Item(i).Item("Chon") = Me.chkAllHS.Checked
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the registration select-all but on the fee view, whose ticked rows drive
    ''' cmdRemove_Click.
    ''' </summary>
    Private Sub chkAllKT_CheckedChanged(sender As Object, e As EventArgs) Handles chkAllKT.CheckedChanged
        Try
            Dim dv As DataView = grdDanhSachHocPhi.DataSource
            If dv.Count <= 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To dv.Count - 1
                dv.Item(i).Item("Chon") = Me.chkAllKT.Checked
            Next
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Shared by all four selection combos. A change reloads only the stored fee list; the
    ''' registration summary is rebuilt only by cmdTongHopDangKyTC_Click.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbKhoan_thu.SelectedIndexChanged, cmbDot.SelectedIndexChanged
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                Load_danh_sach_sinh_vien_khoan_nop_tin_chi()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Applies one filter to both grids. The leading "1=1" lets the optional clause be appended
    ''' with " and" whether or not text was typed. Ma_sv must match exactly, while Ho_ten matches
    ''' anywhere in the name.
    ''' </summary>
    Private Sub txtHo_ten_TextChanged(sender As Object, e As EventArgs) Handles txtHo_ten.TextChanged
        Try
            Dim dv As DataView = grdDanhSachSinhVien.DataSource
            Dim dv2 As DataView = grdDanhSachHocPhi.DataSource
            Dim RowFilter As String = "1=1"
            ' Single quotes are doubled for the Ma_sv literal so a name containing an apostrophe
            ' still parses as a filter expression.
            If txtHo_ten.Text <> "" Then RowFilter += " and (Ma_sv='" & txtHo_ten.Text.Replace("'", "''") & "' OR Ho_ten like '%" & LikeText(txtHo_ten.Text) & "%')"
            If dv IsNot Nothing Then
                ' Assigning RowFilter replaces whatever filter the view held. The registered-only
                ' or remaining-due filter set by the checkboxes is dropped here, and the
                ' checkboxes in turn drop this name filter.
                dv.RowFilter = RowFilter
                txtSo_sv.Text = dv.Count
            End If
            If dv2 IsNot Nothing Then
                dv2.RowFilter = RowFilter
                txtSo_sv_hp.Text = dv2.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub chkSVDangky_CheckedChanged(sender As Object, e As EventArgs) Handles chkSVDangky.CheckedChanged
        Try
            If grdDanhSachSinhVien.DataSource IsNot Nothing Then
                Dim dv As DataView = grdDanhSachSinhVien.DataSource
                ' Unchecking clears the view's whole filter, not just the registered-only
                ' condition.
                If chkSVDangky.Checked = True Then dv.RowFilter = "So_tin_chi>0 or So_tin_chi_chua_duyet>0" Else dv.RowFilter = ""
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub chkSinhVienConNop_CheckedChanged(sender As Object, e As EventArgs) Handles chkSinhVienConNop.CheckedChanged
        Try
            If grdDanhSachHocPhi.DataSource IsNot Nothing Then
                Dim dv As DataView = grdDanhSachHocPhi.DataSource
                ' Unchecking clears the view's whole filter, including any name filter from
                ' txtHo_ten.
                If chkSinhVienConNop.Checked = True Then dv.RowFilter = "So_tien_con_nop>0" Else dv.RowFilter = ""
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdList_Click(sender As Object, e As EventArgs) Handles cmdList.Click
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor

                Dim tbl As DataTable = cmbKhoan_thu.DataSource
                Load_danh_sach_sinh_vien_khoan_nop_tin_chi()

                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the registration summary only when a term value above zero, a year, a round and a fee
    ''' item are chosen; otherwise it shows a message and loads nothing.
    ''' </summary>
    Private Sub cmdTongHopDangKyTC_Click(sender As Object, e As EventArgs) Handles cmdTongHopDangKyTC.Click
        Try
            If Loader = True Then
                If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbKhoan_thu.SelectedIndex >= 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    Load_danh_sach_sinh_vien_dang_ky_tin_chi()
                    Me.Cursor = Cursors.Default
                Else
                    Thongbao("Bạn phải chọn học kỳ, năm học, đơt đăng ký học, khoản thu học phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' For each ticked student: delete stored course lines, store freshly priced course lines,
    ''' total them into four credit and amount buckets, apply the unit cap, then update or insert
    ''' the student's total row. After all students, the fee grid is reloaded and one log entry
    ''' lists every Ma_sv processed.
    ''' </summary>
    Private Sub cmdAdd_Click(sender As Object, e As EventArgs) Handles cmdAdd.Click
        Try
            Try
                If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbKhoan_thu.SelectedValue > 0 Then
                    ' Pushes a pending checkbox edit into its row, so a tick the user just clicked
                    ' is already in Chon when the loop reads it.
                    grdDanhSachSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Dim objBLL As New DanhSachKhoanNopTinChi_BLL
                    Dim dv As DataView = grdDanhSachSinhVien.DataSource
                    ' Course rows for all selected classes are loaded once. The loop narrows this
                    ' single view to one student at a time with RowFilter instead of querying per
                    ' student.
                    Dim dv2 As DataView = objBLL.DanhSachKhoanNopTinChiMonDangKy_Load_List(HeKhoaKhoaLop1.ID_he, cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, HeKhoaKhoaLop1.ID_lop_list, cmbKhoan_thu.SelectedValue, Hoc_phi_Khoa_hoc, Hoc_phi_Ngoai_gio).DefaultView

                    Dim So_tc_hoc_di As Double = 0
                    Dim So_tc_hoc_lai As Double = 0
                    Dim So_tien_hoc_di As Integer = 0
                    Dim So_tien_hoc_lai As Integer = 0
                    Dim So_tc_hoc_di_nganh2 As Double = 0
                    Dim So_tc_hoc_lai_nganh2 As Double = 0
                    Dim So_tien_hoc_di_nganh2 As Integer = 0
                    Dim So_tien_hoc_lai_nganh2 As Integer = 0
                    Dim Mon_dang_ky As String = "Thêm mới và cập nhật khoản thu " & Me.cmbKhoan_thu.Text & " học kỳ " & Me.cmbHoc_ky.Text & " năm học " & Me.cmbNam_hoc.Text & ", gồm Mã sv: "
                    Dim So_tien_phai_nop As Integer = 0
                    Dim So_tien_mien_giam As Integer = 0
                    Dim So_tien_con_nop As Integer = 0
                    Dim So_tien_bu_kinh_phi As Integer = 0
                    ' Takes the value from each course row read, so after the inner loop it holds
                    ' the last row's cap. When a student has no course rows it keeps the previous
                    ' student's value, or 0 for the first.
                    Dim mien_giam_max As Integer
                    Dim DonVi As String = gDon_vi_su_dung
                    Me.Cursor = Cursors.WaitCursor
                    For i As Integer = 0 To dv.Count - 1
                        If CBool(dv.Item(i).Item("Chon")) Then
                            ' The ID is written without quotes, so the filter compares it as a
                            ' number against the ID_sv column.
                            dv2.RowFilter = "ID_sv=" & dv.Item(i).Item("ID_sv").ToString
                            ' All totals are reset per student, because the accumulators are
                            ' declared once outside the loop.
                            So_tien_phai_nop = 0
                            So_tien_mien_giam = 0
                            So_tien_con_nop = 0
                            So_tien_bu_kinh_phi = 0
                            So_tc_hoc_di = 0
                            So_tc_hoc_lai = 0
                            So_tc_hoc_di_nganh2 = 0
                            So_tc_hoc_lai_nganh2 = 0
                            So_tien_hoc_di = 0
                            So_tien_hoc_lai = 0
                            So_tien_hoc_di_nganh2 = 0
                            So_tien_hoc_lai_nganh2 = 0
                            ' The student's course lines are priced and stored afresh: earlier lines go first.
                            objBLL.Delete_DanhSachKhoanNopTinChiMon(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, dv.Item(i).Item("ID_sv"))
                            For j As Integer = 0 To dv2.Count - 1

                                Dim objAddInfo As New GarviLin.Entity.Entity.DanhSachKhoanNopTinChiMon
                                objAddInfo.Dot = Me.cmbDot.SelectedIndex + 1
                                objAddInfo.Hoc_ky = Me.cmbHoc_ky.SelectedValue
                                objAddInfo.Nam_hoc = Me.cmbNam_hoc.Text
                                objAddInfo.ID_sv = dv2.Item(j).Item("ID_sv")
                                objAddInfo.ID_mon = dv2.Item(j).Item("ID_mon")
                                objAddInfo.Hoc_lai = dv2.Item(j).Item("Hoc_lai")
                                objAddInfo.Chuyen_nganh2 = dv2.Item(j).Item("Chuyen_nganh2")
                                objAddInfo.So_tin_chi = dv2.Item(j).Item("So_tin_chi")
                                objAddInfo.Don_gia = dv2.Item(j).Item("Don_gia")
                                objAddInfo.So_tien_phai_nop = dv2.Item(j).Item("So_tien_phai_nop")
                                objAddInfo.So_tien_mien_giam = dv2.Item(j).Item("So_tien_mien_giam")
                                objAddInfo.So_tien_con_nop = dv2.Item(j).Item("So_tien_con_nop")
                                objAddInfo.So_tien_bu_kinh_phi = dv2.Item(j).Item("So_tien_bu_kinh_phi")
                                objAddInfo.Tinh_chat = dv2.Item(j).Item("Tinh_chat")
                                mien_giam_max = dv2.Item(j).Item("So_tien_mien_giam_max")
                                So_tien_phai_nop += objAddInfo.So_tien_phai_nop
                                So_tien_mien_giam += objAddInfo.So_tien_mien_giam
                                So_tien_con_nop += objAddInfo.So_tien_con_nop
                                So_tien_bu_kinh_phi += objAddInfo.So_tien_bu_kinh_phi
                                ' A course line is stored only when its due, exemption or
                                ' remaining amount is above zero. A line with only a support
                                ' amount is not stored, though that amount still counts in the
                                ' student total.
                                If objAddInfo.So_tien_phai_nop > 0 Or objAddInfo.So_tien_mien_giam > 0 Or objAddInfo.So_tien_con_nop > 0 Then
                                    objBLL.Insert_DanhSachKhoanNopTinChiMon(objAddInfo)
                                End If
                                ' Splits credits and remaining amounts into four buckets by the
                                ' Chuyen_nganh2 and Hoc_lai flags. For example, a 3-credit
                                ' first-time row with 900,000 remaining and a 2-credit retake row
                                ' with 600,000 remaining give So_tc_hoc_di 3, So_tien_hoc_di
                                ' 900,000, So_tc_hoc_lai 2 and So_tien_hoc_lai 600,000. The
                                ' buckets sum remaining amounts, not due amounts.
                                If objAddInfo.Chuyen_nganh2 = False Then
                                    If objAddInfo.Hoc_lai = False Then
                                        So_tc_hoc_di += objAddInfo.So_tin_chi
                                        So_tien_hoc_di += objAddInfo.So_tien_con_nop
                                    Else
                                        So_tc_hoc_lai += objAddInfo.So_tin_chi
                                        So_tien_hoc_lai += objAddInfo.So_tien_con_nop
                                    End If
                                Else
                                    If objAddInfo.Hoc_lai = False Then
                                        So_tc_hoc_di_nganh2 += objAddInfo.So_tin_chi
                                        So_tien_hoc_di_nganh2 += objAddInfo.So_tien_con_nop
                                    Else
                                        So_tc_hoc_lai_nganh2 += objAddInfo.So_tin_chi
                                        So_tien_hoc_lai_nganh2 += objAddInfo.So_tien_con_nop
                                    End If
                                End If

                            Next
                            ' The SELTETIA cap applies to the student's total exemption, not per
                            ' subject. Example: due 5,000,000, exempt 3,000,000, cap 2,000,000
                            ' gives exempt 2,000,000 and remaining 3,000,000. Without the cap,
                            ' remaining is the sum of the subject rows.
                            If DonVi = "SELTETIA" Then
                                ' The cap only lowers the exemption and recomputes the remaining
                                ' amount. The bucket amounts above keep their per-row remaining
                                ' values, so after capping they can total less than
                                ' So_tien_con_nop.
                                If So_tien_mien_giam > mien_giam_max Then
                                    So_tien_mien_giam = mien_giam_max
                                    So_tien_con_nop = So_tien_phai_nop - So_tien_mien_giam
                                End If
                            End If
                            Dim objInfo As New GarviLin.Entity.Entity.DanhSachKhoanNopTinChi
                            ' A DBNull column gives "" from ToString, so empty IDs leave the
                            ' entity's default value instead of failing the conversion.
                            If dv.Item(i).Item("ID_sv").ToString <> "" Then objInfo.ID_sv = dv.Item(i).Item("ID_sv")
                            If dv.Item(i).Item("ID_lop").ToString <> "" Then objInfo.ID_lop = dv.Item(i).Item("ID_lop")
                            If dv.Item(i).Item("ID_doi_tuong_hoc_phi").ToString <> "" Then objInfo.ID_doi_tuong_hoc_phi = dv.Item(i).Item("ID_doi_tuong_hoc_phi")
                            If dv.Item(i).Item("So_tin_chi_hoc_di").ToString <> "" Then objInfo.So_tc_hoc_di = dv.Item(i).Item("So_tin_chi_hoc_di")
                            If dv.Item(i).Item("So_tin_chi_hoc_lai").ToString <> "" Then objInfo.So_tc_hoc_lai = dv.Item(i).Item("So_tin_chi_hoc_lai")
                            ' Copies the course list text from the registration row. The summary
                            ' load compares it with the stored row to decide whether the student
                            ' still needs adding.
                            objInfo.Mon_dang_ky = dv.Item(i).Item("Mon_dang_ky").ToString
                            objInfo.So_tc_hoc_di = So_tc_hoc_di
                            objInfo.So_tc_hoc_lai = So_tc_hoc_lai
                            objInfo.So_tc_hoc_di_nganh2 = So_tc_hoc_di_nganh2
                            objInfo.So_tc_hoc_lai_nganh2 = So_tc_hoc_lai_nganh2
                            objInfo.So_tien_hoc_di = So_tien_hoc_di
                            objInfo.So_tien_hoc_lai = So_tien_hoc_lai
                            objInfo.So_tien_hoc_di_nganh2 = So_tien_hoc_di_nganh2
                            objInfo.So_tien_hoc_lai_nganh2 = So_tien_hoc_lai_nganh2
                            objInfo.So_tien_phai_nop = So_tien_phai_nop
                            objInfo.So_tien_mien_giam = So_tien_mien_giam
                            objInfo.So_tien_con_nop = So_tien_con_nop
                            objInfo.So_tien_bu_kinh_phi = So_tien_bu_kinh_phi
                            objInfo.Dot = Me.cmbDot.SelectedIndex + 1
                            objInfo.Hoc_ky = Me.cmbHoc_ky.SelectedValue
                            objInfo.Nam_hoc = Me.cmbNam_hoc.Text
                            objInfo.ID_thu_chi = Me.cmbKhoan_thu.SelectedValue
                            objInfo.Ngay_cap_nhat = Now
                            ' An existing stored row for this term, year, round and student is
                            ' always updated, even when every amount is now zero. A new row is
                            ' inserted only when some amount, the support amount included, is
                            ' above zero.
                            If objBLL.CheckExist_svDanhSachKhoanNopTinChi(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, dv.Item(i).Item("ID_sv")) = True Then
                                objBLL.Update_DanhSachKhoanNopTinChi(objInfo, objInfo.Hoc_ky, objInfo.Nam_hoc, Me.cmbDot.SelectedIndex + 1, objInfo.ID_sv)
                            Else
                                If objInfo.So_tien_phai_nop > 0 Or objInfo.So_tien_mien_giam > 0 Or objInfo.So_tien_con_nop > 0 Or objInfo.So_tien_bu_kinh_phi > 0 Then
                                    objBLL.Insert_DanhSachKhoanNopTinChi(objInfo)
                                End If
                            End If
                            Mon_dang_ky = Mon_dang_ky + dv.Item(i).Item("Ma_sv").ToString & ", "
                        End If
                    Next
                    ' Reloads the stored fee list so the grid shows the saved totals. A later
                    ' registration summary compares against this reloaded list.
                    Load_danh_sach_sinh_vien_khoan_nop_tin_chi()
                    SaveLog(LoaiSuKien.Them, Mon_dang_ky)
                    Me.Cursor = Cursors.Default
                    Thongbao("Đã thêm danh sách khoản phải nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Bạn phải chọn học kỳ, năm học, khoản thu phải nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the stored total for each ticked row in the fee view, keyed by term, year, round and
    ''' student only. The selected fee item is used only in the log text. The grid is reloaded and
    ''' one log entry lists the removed Ma_sv values.
    ''' </summary>
    Private Sub cmdRemove_Click(sender As Object, e As EventArgs) Handles cmdRemove.Click
        Try
            ' Commits a pending checkbox edit so the latest tick is seen in Chon.
            grdDanhSachHocPhi.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim objBLL As New DanhSachKhoanNopTinChi_BLL
            Dim dv As DataView = grdDanhSachHocPhi.DataSource
            Dim Mon_dang_ky As String = "Xóa khoản thu " & Me.cmbKhoan_thu.Text & " học kỳ " & Me.cmbHoc_ky.Text & " năm học " & Me.cmbNam_hoc.Text & ", gồm Mã sv: "
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To dv.Count - 1
                If CBool(dv.Item(i).Item("Chon")) Then
                    objBLL.Delete_DanhSachKhoanNopTinChi(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, dv.Item(i).Item("ID_sv"))
                    Mon_dang_ky = Mon_dang_ky + dv.Item(i).Item("Ma_sv").ToString & ", "
                End If
            Next
            Load_danh_sach_sinh_vien_khoan_nop_tin_chi()
            SaveLog(LoaiSuKien.Xoa, Mon_dang_ky)
            Me.Cursor = Cursors.Default
            Thongbao("Đã xóa danh sách khoản nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the registration detail for the student in the grid's current row. That row index is
    ''' used directly as the position in the bound DataView, so the same filtered and sorted order
    ''' is assumed.
    ''' </summary>
    Private Sub cmdDangKyTinChi_Click(sender As Object, e As EventArgs) Handles cmdDangKyTinChi.Click
        Try
            If grdDanhSachSinhVien.DataSource Is Nothing Then
                Thongbao("Bạn phải tổng hợp sinh viên đăng ký trước khi xem !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim objBLL As New DanhSachKhoanNopTinChi_BLL
                Dim dv As DataView = grdDanhSachSinhVien.DataSource
                Dim RowIndex As Integer
                Dim frm As frmLapDanhSachKhoanThuTinChiMonDangKy
                If grdDanhSachSinhVien.CurrentCell.RowIndex >= 0 Then
                    RowIndex = grdDanhSachSinhVien.CurrentCell.RowIndex
                    frm = New frmLapDanhSachKhoanThuTinChiMonDangKy
                    frm.ShowDialog(Me.cmbHoc_ky.SelectedIndex + 1, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, dv.Item(RowIndex).Item("ID_sv"))
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the stored course lines for the student in the fee grid's current row, indexed into
    ''' the bound DataView the same way as the registration detail.
    ''' </summary>
    Private Sub cmdKhoanNopTinChi_Click(sender As Object, e As EventArgs) Handles cmdKhoanNopTinChi.Click
        Try
            If grdDanhSachHocPhi.DataSource Is Nothing Then
                Thongbao("Bạn phải thêm sinh viên đăng ký xuống trước khi xem !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim objBLL As New DanhSachKhoanNopTinChi_BLL
                Dim dv As DataView = grdDanhSachHocPhi.DataSource
                Dim RowIndex As Integer
                Dim frm As frmLapDanhSachKhoanThuTinChiMonNop
                If grdDanhSachHocPhi.CurrentCell.RowIndex >= 0 Then
                    RowIndex = grdDanhSachHocPhi.CurrentCell.RowIndex
                    frm = New frmLapDanhSachKhoanThuTinChiMonNop
                    frm.ShowDialog(Me.cmbHoc_ky.SelectedIndex + 1, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, dv.Item(RowIndex).Item("ID_sv"))
                    frm.Dispose()
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the fee view as it stands, so its current filter and sort decide which students
    ''' appear.
    ''' </summary>
    Private Sub cmdPrintChiTiet_Click(sender As Object, e As EventArgs) Handles cmdPrintChiTiet.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "DANH SÁCH THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuChiTietTinChi"
            pFrom.ShowDialog(mReportFile, CType(dv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same data as the detail print, sent to the summary report layout.
    ''' </summary>
    Private Sub cmdPrintTongHop_Click(sender As Object, e As EventArgs) Handles cmdPrintTongHop.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "TỔNG HỢP THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuTongHopTinChi"
            pFrom.ShowDialog(mReportFile, CType(dv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same data and titles as the summary print, sent to the per-course-year summary layout.
    ''' </summary>
    Private Sub cmdPrintTongHopTheoKhoaHoc_Click(sender As Object, e As EventArgs) Handles cmdPrintTongHopTheoKhoaHoc.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "TỔNG HỢP THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuTongHopTinChiKhoaHoc"
            pFrom.ShowDialog(mReportFile, CType(dv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Works on a copy of the whole table, so the grid's own filters are not carried over and the
    ''' grid's view is left untouched. Only rows with an exemption above zero reach the report.
    ''' </summary>
    Private Sub cmdPrintChiTietMienGiam_Click(sender As Object, e As EventArgs) Handles cmdPrintChiTietMienGiam.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "DANH SÁCH MIỄN GIẢM HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuChiTietTinChiMienGiam"
            Dim gv As DataView = dv.Table.Copy.DefaultView
            gv.RowFilter = "So_tien_mien_giam>0"
            pFrom.ShowDialog(mReportFile, CType(gv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Copies the whole table and keeps only rows with a support amount above zero. Name and
    ''' remaining-due filters from the grid do not apply.
    ''' </summary>
    Private Sub cmdPrintChiTietHoTroHP_Click(sender As Object, e As EventArgs) Handles cmdPrintChiTietHoTroHP.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "DANH SÁCH HỖ TRỢ HỌC PHÍ HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuChiTietTinChiHoTroHocPhi"
            Dim gv As DataView = dv.Table.Copy.DefaultView
            gv.RowFilter = "So_tien_bu_kinh_phi>0"
            pFrom.ShowDialog(mReportFile, CType(gv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Sends a copy of the whole table without any filter to the second support report layout, so
    ''' every stored student appears.
    ''' </summary>
    Private Sub cmdPrintChiTietHoTroHP2_Click(sender As Object, e As EventArgs) Handles cmdPrintChiTietHoTroHP2.Click
        Try
            Dim dv As New DataView
            dv = grdDanhSachHocPhi.DataSource
            Me.Cursor = Cursors.WaitCursor

            Dim TieuDe As String = "DANH SÁCH HỖ TRỢ HỌC PHÍ HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim TieuDe3 As String = HeKhoaKhoaLop1.Tieu_de
            Dim pFrom As New frmReportView
            Dim mReportFile As String = "DanhSachKhoanThuChiTietTinChiHoTroHocPhiMau2"
            Dim gv As DataView = dv.Table.Copy.DefaultView
            pFrom.ShowDialog(mReportFile, CType(gv, Object), TieuDe, TieuDe2, TieuDe3, "", False)
            pFrom.Dispose()

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Exports from the grid control itself rather than its DataView, starting at row 1, column 1
    ''' in 12-point Times New Roman.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        Try
            If grdDanhSachHocPhi.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim Exporter As New GarviLin.UniLibrary.ExportToExcel
            Exporter.ExportFromDataGridViewToExcel(Me.grdDanhSachHocPhi, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the credit rate form for the current term value, year, round and the ID_he chosen in
    ''' the class selector.
    ''' </summary>
    Private Sub cmdDonGiaTinChi_Click(sender As Object, e As EventArgs) Handles cmdDonGiaTinChi.Click
        Try
            Dim frm As New frmDMMucHocPhiTinChi()
            frm.ShowDialog(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.cmbDot.SelectedIndex + 1, HeKhoaKhoaLop1.ID_he)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
