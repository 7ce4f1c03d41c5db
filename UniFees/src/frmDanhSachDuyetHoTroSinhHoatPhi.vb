' Lists students approved for living-expense support in a chosen term and year, shows their amount
' for each month of a chosen range, and lets the user set or zero those amounts for checked
' students. The Load handler fills the combos and only then sets Loader, which gates both the list
' button and the shared filter routine. The loader builds a table from two business-layer queries,
' binds its DefaultView to the grid and applies the filter. Add and remove write one record per
' checked student and month, log the student codes and reload. Reports and the Excel export read
' the grid's current, filtered view.
Imports C1.C1Report
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity
Imports GarviLin.UniLibrary

Public Class frmDanhSachDuyetHoTroSinhHoatPhi
    ''' <summary>
    ''' Becomes True only as the last step of Load. Combo change events raised while Load fills and
    ''' resets the combos reach the filter before then, so the flag keeps them from touching a grid
    ''' with no data; the list button also waits on it.
    ''' </summary>
    Dim Loader As Boolean = False

    ''' <summary>
    ''' Rebuilds the grid table. Each approved student gets one column per month in the chosen range
    ''' plus a total. These are filled from a second query of per-month rows, and the screen filter
    ''' is then applied to the new view.
    ''' </summary>
    Private Sub Load_danh_sach_sinh_vien_ho_tro_sinh_hoat_phi()
        Try
            Dim oBllInsert As DanhSachHoTroSinhHoatPhi_BLL
            Dim dtDanhSach As DataTable
            Dim dvData As DataView
            Dim i As Integer
            Dim Temp As Integer
            Dim k As Integer

            oBllInsert = New DanhSachHoTroSinhHoatPhi_BLL
            ' Term is passed as SelectedIndex + 1, so the first item of cmbHoc_ky is term 1. The
            ' same mapping is used when saving in cmdAdd and cmdRemove.
            dtDanhSach = oBllInsert.Load_DanhSachHoTroSinhHoatPhi_DaDuyet_List(HeKhoaKhoaLop1.ID_lop_list, cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text)
            ' The per-month rows come from a second query whose class list has ",0" appended. Only
            ' its DefaultView is kept, so its RowFilter can be changed for each lookup below.
            dvData = oBllInsert.Load_DanhSachHoTroSinhHoatPhi_List(HeKhoaKhoaLop1.ID_lop_list & ",0", cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text).DefaultView
            ' Hides all twelve month columns of the grid first, so columns from an earlier, wider
            ' range do not stay visible.
            For i = 1 To 12
                grdViewDanhSachHoTroSHP.Columns("So_tien_thang" & i.ToString).Visible = False
            Next
            ' Them cot tien sinh hoat phi theo thang
            For i = CInt(cmbTu_thang.SelectedValue) To CInt(cmbDen_thang.SelectedValue)
                ' The month columns exist only on this new table. If the start month is after the
                ' end month, this loop does not run and every total below becomes 0.
                dtDanhSach.Columns.Add("So_tien_thang" & i.ToString, GetType(Integer))
                grdViewDanhSachHoTroSHP.Columns("So_tien_thang" & i.ToString).Visible = True
            Next
            ' Them cot tong tien sinh hoat phi
            dtDanhSach.Columns.Add("So_tien_sinh_hoat_phi", GetType(Integer))
            ' Ghi du lieu vao dtDanhSach
            For i = 0 To dtDanhSach.Rows.Count - 1
                ' Temp holds one student's running total and is reset for each row.
                Temp = 0
                ' Tim so tien theo tung thang
                For k = CInt(cmbTu_thang.SelectedValue) To CInt(cmbDen_thang.SelectedValue)
                    ' The view is re-filtered for each student and month, and only its first
                    ' matching row is used. Example: range 3 to 5, with stored rows of 500000 for
                    ' months 3 and 5. So_tien_thang3 and So_tien_thang5 get 500000, So_tien_thang4
                    ' stays DBNull and the total is 1000000.
                    dvData.RowFilter = "ID_sv=" & dtDanhSach.Rows(i).Item("ID_sv").ToString & " AND Thang=" & k.ToString
                    ' A month with no stored row leaves its cell empty and adds nothing to the
                    ' total.
                    If dvData.Count > 0 Then
                        dtDanhSach.Rows(i).Item("So_tien_thang" & k.ToString) = dvData(0).Item("So_tien_sinh_hoat_phi")
                        Temp += dvData(0).Item("So_tien_sinh_hoat_phi")
                    End If
                Next
                dtDanhSach.Rows(i).Item("So_tien_sinh_hoat_phi") = Temp
            Next
            ' The filter routine reads this same DefaultView back from DataSource and sets its
            ' RowFilter. Binding the view rather than the table is what lets it do that.
            grdViewDanhSachHoTroSHP.DataSource = dtDanhSach.DefaultView

            ' Loc theo dieu kien
            Call cmbThang_SelectedIndexChanged(Nothing, Nothing)

            ' Shows the row count of the view after the filter call above, so it counts only rows
            ' that pass the filter.
            txtSo_sv_dt_hp.Text = dtDanhSach.DefaultView.Count

        Catch ex As Exception
            ' Any failure is shown as a message box and the grid keeps whatever it held before.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the category combo whose value the filter compares with ID_loai_chi_tieu.
    ''' </summary>
    Private Sub Load_danh_muc_loai_chi_tieu()
        Dim oBllInsert As New DanhSachHoTroSinhHoatPhi_BLL
        Dim dtDanhSach As DataTable

        dtDanhSach = oBllInsert.Load_DanhMucLoaiChiTieu_List
        FillCombo(cmbID_loai_chi_tieu, dtDanhSach)
    End Sub

    ''' <summary>
    ''' Fills the province combo whose value the filter compares with ID_tinh_dau_thau.
    ''' </summary>
    Private Sub Load_danh_muc_tinh()
        Dim oBllInsert As New DanhSachHoTroSinhHoatPhi_BLL
        Dim dtDanhSach As DataTable

        dtDanhSach = oBllInsert.Load_danh_muc_tinh
        FillCombo(cmbID_tinh_dau_thau, dtDanhSach)
    End Sub

#Region " Sau nay can tuy bien cho tung don vi "

    ''' <summary>
    ''' Selects per-unit adjustments by the unit name held in gDon_vi_su_dung.
    ''' </summary>
    Private Sub TuyBienTheoDonViSudung()
        Dim sBitName As String = ""
        sBitName = gDon_vi_su_dung
        Select Case sBitName
            Case "PELVILIO"
        End Select
    End Sub

#End Region

    ''' <summary>
    ''' The order matters. Combos are filled, cleared and given their start index while Loader is
    ''' still False, so the change events this raises do nothing. Loader is set last.
    ''' </summary>
    Private Sub frmDanhSachDoiTuongNopHocPhi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The class selector is loaded first, because the loader later reads its ID_lop_list and
        ' reports read its Tieu_de.
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        Add_Thang(cmbTu_thang)
        Add_Thang(cmbDen_thang)
        Load_danh_muc_loai_chi_tieu()
        Load_danh_muc_tinh()
        ' No category or province chosen = every one (Delete clears a choice again).
        cmbID_loai_chi_tieu.SelectedIndex = -1
        cmbID_tinh_dau_thau.SelectedIndex = -1
        SetUpDataGridView(grdViewDanhSachHoTroSHP)
        ' Index 0 of cmbHienThi adds no status condition, so the list starts with every status
        ' shown.
        cmbHienThi.SelectedIndex = 0
        ' Tuy bien theo don vi su dung
        TuyBienTheoDonViSudung()
        ' Phan quyen in
        ThietLapHienThiBaoCao(cmdPrint, Nothing)
        Loader = True
    End Sub

    ''' <summary>
    ''' Fills the whole form with a vertical gradient between the two global background colours, and
    ''' disposes of the brush after drawing.
    ''' </summary>
    Private Sub frmDanhSachDoiTuongNopHocPhi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim oRect As Rectangle = New Rectangle(0, 0, Width, Height)
        Dim oBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(oRect, gBgColor1, gBgColor2, 90.0!)
        e.Graphics.FillRectangle(oBrush, 0, 0, Me.Width, Me.Height)
        oBrush.Dispose()
    End Sub

    Private Sub frmDanhSachDoiTuongNopHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Go bo du lieu
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Sets or clears the Chon check on each row of the grid's current view. Rows hidden by the
    ''' filter keep their value, so add and remove act only on what the user can see.
    ''' </summary>
    Private Sub chkAllHP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllHP.CheckedChanged
        Try
            Dim dv As DataView = grdViewDanhSachHoTroSHP.DataSource
            Dim i As Integer

            ' An empty view is left alone and the cursor is not changed.
            If dv.Count <= 0 Then Exit Sub
            Cursor = Cursors.WaitCursor

            For i = 0 To dv.Count - 1
                dv.Item(i).Item("Chon") = (chkAllHP.Checked)

            Next
            Cursor = Cursors.Default

        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub txtHo_ten_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged
        ' The name condition is part of the screen's filter.
        cmbThang_SelectedIndexChanged(sender, e)
    End Sub

    ''' <summary>
    ''' Filters by status, category, province and the name box: run by the list loader and by
    ''' changes of those three combos (no combo cmbThang exists).
    ''' </summary>
    Private Sub cmbThang_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHienThi.SelectedIndexChanged, cmbID_loai_chi_tieu.SelectedIndexChanged, cmbID_tinh_dau_thau.SelectedIndexChanged
        Try
            ' Does nothing until Load has finished and a list has been bound. The status, category
            ' and province combos can change before that.
            If Loader AndAlso grdViewDanhSachHoTroSHP.DataSource IsNot Nothing Then
                Dim dvDanhSach As DataView = grdViewDanhSachHoTroSHP.DataSource
                Dim sFilter As String

                ' Trang_thai=1 is always required. Each choice below adds an AND condition.
                ' Example: status index 2 with category value 3 gives "Trang_thai=1 AND Dang_hoc=0
                ' AND Da_tot_nghiep=0 AND ID_loai_chi_tieu=3".
                sFilter = "Trang_thai=1"
                ' Hien thi theo doi tuong dang hoc, bao luu , tot nghiep
                If cmbHienThi.SelectedIndex = 1 Then
                    ' Dang hoc
                    sFilter = sFilter & " AND Dang_hoc=1"
                ElseIf cmbHienThi.SelectedIndex = 2 Then
                    ' Bao luu
                    sFilter = sFilter & " AND Dang_hoc=0 AND Da_tot_nghiep=0"
                ElseIf cmbHienThi.SelectedIndex = 3 Then
                    ' Tot nghiep
                    sFilter = sFilter & " AND Da_tot_nghiep>0"
                End If

                ' SelectedIndex -1, the state after Load or after Delete, means no condition for
                ' that combo.
                If cmbID_loai_chi_tieu.SelectedIndex >= 0 Then
                    sFilter = sFilter & " AND ID_loai_chi_tieu=" & cmbID_loai_chi_tieu.SelectedValue.ToString
                End If
                If cmbID_tinh_dau_thau.SelectedIndex >= 0 Then
                    sFilter = sFilter & " AND ID_tinh_dau_thau=" & cmbID_tinh_dau_thau.SelectedValue.ToString
                End If
                ' The text must equal Ma_sv exactly or appear anywhere in Ho_ten. Single quotes
                ' are doubled for the code match, so O'Hara becomes 'O''Hara'; the name part goes
                ' through LikeText.
                If txtHo_ten.Text <> "" Then
                    Dim sHo_ten As String = txtHo_ten.Text.Replace("'", "''")
                    sFilter = sFilter & " AND (Ma_sv='" & sHo_ten & "' OR Ho_ten LIKE '%" & LikeText(txtHo_ten.Text) & "%')"
                End If
                dvDanhSach.RowFilter = sFilter
                grdViewDanhSachHoTroSHP.DataSource = dvDanhSach
                ' Shows how many rows pass the filter.
                txtSo_sv_dt_hp.Text = dvDanhSach.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            ' Ignored until the Load handler has finished.
            If Loader = True Then
                Cursor = Cursors.WaitCursor
                Call Load_danh_sach_sinh_vien_ho_tro_sinh_hoat_phi()
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' For each checked row of the current view, writes the entered amount for every month in the
    ''' range, then logs the student codes and reloads. Example: three checked students and months 9
    ''' to 12 give twelve Update calls, and the message reports 3 students.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Dim sSv As String
        Dim i As Integer
        Dim Temp As Integer
        Dim entDanhSachHoTroSinhHoatPhi As DanhSachHoTroSinhHoatPhi
        Dim k As Integer
        Try
            Dim oBllInsert As New DanhSachHoTroSinhHoatPhi_BLL
            Dim dvDanhSach As DataView = grdViewDanhSachHoTroSHP.DataSource
            sSv = "Thêm hỗ trợ sinh hoạt phí gồm những sinh viên sau: "
            Temp = 0
            ' Kiem tra du lieu
            If txtSo_tien_sinh_hoat_phi.Text.Trim = "" OrElse IsNumeric(txtSo_tien_sinh_hoat_phi.Text.Trim) = False Then
                Thongbao("Bạn phải nhật số tiền hỗ trợ kinh phí sinh hoạt phải là số !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                txtSo_tien_sinh_hoat_phi.Focus()
                Exit Sub
            End If
            ' Needs both months chosen with start not after end, a term and a year. Otherwise
            ' nothing is written and the user is told which choices are needed.
            If (cmbTu_thang.SelectedIndex >= 0 And cmbDen_thang.SelectedIndex >= 0 And cmbTu_thang.SelectedValue <= cmbDen_thang.SelectedValue) _
            And cmbHoc_ky.SelectedIndex >= 0 And cmbNam_hoc.Text <> "" Then
                Cursor = Cursors.WaitCursor
                ' commit end edit
                grdViewDanhSachHoTroSHP.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Xu ly luu
                For i = 0 To dvDanhSach.Count - 1
                    If dvDanhSach(i).Item("Chon") Then
                        For k = CInt(cmbTu_thang.SelectedValue) To CInt(cmbDen_thang.SelectedValue)
                            entDanhSachHoTroSinhHoatPhi = New DanhSachHoTroSinhHoatPhi()

                            entDanhSachHoTroSinhHoatPhi.ID_sv = dvDanhSach(i).Item("ID_sv")
                            entDanhSachHoTroSinhHoatPhi.Hoc_ky = cmbHoc_ky.SelectedIndex + 1
                            entDanhSachHoTroSinhHoatPhi.Nam_hoc = cmbNam_hoc.Text
                            entDanhSachHoTroSinhHoatPhi.Thang = k
                            entDanhSachHoTroSinhHoatPhi.So_tien_sinh_hoat_phi = CInt(txtSo_tien_sinh_hoat_phi.Text)
                            oBllInsert.Update_DanhSachHoTroSinhHoatPhi(entDanhSachHoTroSinhHoatPhi)

                        Next
                        ' Luu vao chuoi
                        Temp += 1
                        sSv = sSv & dvDanhSach(i).Item("Ma_sv").ToString & "; "
                    End If
                Next
                SaveLog(LoaiSuKien.Them, sSv)
                ' The reload rebuilds the table from stored data, so the grid shows the amounts
                ' just saved.
                Call Load_danh_sach_sinh_vien_ho_tro_sinh_hoat_phi()
                Cursor = Cursors.Default
                If Temp > 0 Then
                    Thongbao("Đã cập nhật " & Temp.ToString & " sinh viên được hỗ trợ sinh hoạt phí thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Bạn hãy chọn sinh viên để cập nhật hỗ trợ sinh hoạt phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                End If
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học, từ tháng, đến tháng để hỗ trợ sinh hoạt phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Removal is done by writing an amount of 0 for each checked student and each month in the
    ''' range, through the same Update call that cmdAdd uses.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Dim sSv As String
        Dim i As Integer
        Dim Temp As Integer
        Dim entDanhSachHoTroSinhHoatPhi As DanhSachHoTroSinhHoatPhi
        Dim k As Integer
        Try
            Dim oBllInsert As New DanhSachHoTroSinhHoatPhi_BLL
            Dim dvDanhSach As DataView = grdViewDanhSachHoTroSHP.DataSource
            sSv = "Xóa hỗ trợ sinh hoạt phí gồm những sinh viên sau: "
            Temp = 0
            ' As in cmdAdd: without a term, a year and a month range nothing would be removed.
            If Not (cmbTu_thang.SelectedIndex >= 0 And cmbDen_thang.SelectedIndex >= 0 AndAlso cmbTu_thang.SelectedValue <= cmbDen_thang.SelectedValue _
                    And cmbHoc_ky.SelectedIndex >= 0 And cmbNam_hoc.Text <> "") Then
                Thongbao("Bạn phải chọn học kỳ, năm học, từ tháng, đến tháng để xóa hỗ trợ sinh hoạt phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Cursor = Cursors.WaitCursor
            ' commit end edit
            grdViewDanhSachHoTroSHP.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Xu ly luu
            For i = 0 To dvDanhSach.Count - 1
                If dvDanhSach(i).Item("Chon") Then
                    For k = CInt(cmbTu_thang.SelectedValue) To CInt(cmbDen_thang.SelectedValue)
                        entDanhSachHoTroSinhHoatPhi = New DanhSachHoTroSinhHoatPhi()

                        entDanhSachHoTroSinhHoatPhi.ID_sv = dvDanhSach(i).Item("ID_sv")
                        entDanhSachHoTroSinhHoatPhi.Hoc_ky = cmbHoc_ky.SelectedIndex + 1
                        entDanhSachHoTroSinhHoatPhi.Nam_hoc = cmbNam_hoc.Text
                        entDanhSachHoTroSinhHoatPhi.Thang = k
                        entDanhSachHoTroSinhHoatPhi.So_tien_sinh_hoat_phi = 0
                        oBllInsert.Update_DanhSachHoTroSinhHoatPhi(entDanhSachHoTroSinhHoatPhi)
                    Next
                    Temp += 1
                    ' The codes of affected students are appended to the text passed to SaveLog.
                    sSv = sSv & dvDanhSach(i).Item("Ma_sv").ToString & "; "
                End If
            Next
            SaveLog(LoaiSuKien.Xoa, sSv)
            Call Load_danh_sach_sinh_vien_ho_tro_sinh_hoat_phi()
            Cursor = Cursors.Default
            If Temp > 0 Then
                Thongbao("Đã xóa " & Temp.ToString & " sinh viên hỗ trợ sinh hoạt phí thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn hãy chọn sinh viên để xóa hỗ trợ sinh hoạt phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the detailed report on C1Report1 from the grid's current view, so only filtered rows
    ''' are printed. The chosen month range is passed on, and the same report name and view are then
    ''' handed to the viewer.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVien.Click
        Try
            Dim dt As DataView = grdViewDanhSachHoTroSHP.DataSource
            Dim sTieu_de As String = ""
            Dim sKhoa_Lop As String = ""
            Dim sTen_nhom As String = ""
            Dim sUsername As String = ""

            ' Tieu de bao cao
            sTieu_de = "BÁO CÁO DANH SÁCH HỖ TRỢ "
            ' Lay ten khoa, lop
            sKhoa_Lop = HeKhoaKhoaLop1.Tieu_de
            TaoBaoCaoDanhSachDuyetHoTroSinhHoatPhi(C1Report1, 2220, 6034, 360, 360, _
                                                  "DanhSachHoTroTienSinhHoatPhiChiTiet", _
                                                  dt, _
                                                  sTieu_de, _
                                                  sKhoa_Lop, _
                                                  sTen_nhom, _
                                                  cmbTu_thang.SelectedValue, cmbDen_thang.SelectedValue)
            Dim frm As frmReportView
            frm = New frmReportView
            frm.mReportName = "DanhSachHoTroTienSinhHoatPhiChiTiet"
            frm.mdtData = dt
            frm.ShowDialog(C1Report1)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same as the detailed report, using the second report layout name.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVienMau2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVienMau2.Click
        Try
            Dim dt As DataView = grdViewDanhSachHoTroSHP.DataSource
            Dim sTieu_de As String = ""
            Dim sKhoa_Lop As String = ""
            Dim sTen_nhom As String = ""
            Dim sUsername As String = ""

            ' Tieu de bao cao
            sTieu_de = "BÁO CÁO DANH SÁCH HỖ TRỢ "
            ' Lay ten khoa, lop
            sKhoa_Lop = HeKhoaKhoaLop1.Tieu_de
            TaoBaoCaoDanhSachDuyetHoTroSinhHoatPhi(C1Report1, 2220, 6034, 360, 360, _
                                                  "DanhSachHoTroTienSinhHoatPhiChiTietMau2", _
                                                  dt, _
                                                  sTieu_de, _
                                                  sKhoa_Lop, _
                                                  sTen_nhom, _
                                                  cmbTu_thang.SelectedValue, cmbDen_thang.SelectedValue)
            Dim frm As frmReportView
            frm = New frmReportView
            frm.mReportName = "DanhSachHoTroTienSinhHoatPhiChiTietMau2"
            frm.mdtData = dt
            frm.ShowDialog(C1Report1)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the summary report straight through the viewer with the current view, the title and
    ''' the class title. No month range is passed.
    ''' </summary>
    Private Sub cmdBaoCaoTongHopTheoLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoTongHopTheoLop.Click
        Try
            Dim sTieu_de As String = ""
            Dim sKhoa_Lop As String = ""
            Dim sTen_nhom As String = ""
            Dim sUsername As String = ""

            ' Tieu de bao cao
            sTieu_de = "BÁO CÁO DANH SÁCH HỖ TRỢ "
            ' Lay ten khoa, lop
            sKhoa_Lop = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView

            Dim dv As DataView = grdViewDanhSachHoTroSHP.DataSource
            frm.ShowDialog("DanhSachHoTroTienSinhHoatPhiTongHop", _
            dv, sTieu_de, sKhoa_Lop, sTen_nhom, "", False)
            frm.Dispose()


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Exports the grid as shown, using a Times New Roman 12 font. The cursor is reset after the
    ''' Try, so it returns to normal on success and on failure.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Cursor = Cursors.WaitCursor
        Try

            Dim _xl As New ExportToExcel
            Dim sExcelFile As String = ""
            _xl.ExportFromDataGridViewToExcel(grdViewDanhSachHoTroSHP, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
