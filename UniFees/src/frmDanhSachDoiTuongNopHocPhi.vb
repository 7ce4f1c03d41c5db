' Lets a user assign a tuition-fee category to students for a chosen term and school year, within
' the classes picked in HeKhoaKhoaLop1. Two grids are filled through DanhSachDoiTuongHocPhi_BLL:
' students with no category yet, filtered by the name box, and students who already have one,
' filtered by cmbDoi_tuong_hoc_phi. Add writes the combo's category for each checked row of the
' first grid, and Remove deletes the checked rows of the second; both then write a log entry and
' reload both grids. Copy duplicates a term's assignments into the following term, and the print
' and Excel buttons output the second grid's filtered rows. The Loader flag keeps the data
' handlers idle until Load has finished.
Imports GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
Imports GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi
Imports GarviLin.UniLibrary

Public Class frmDanhSachDoiTuongNopHocPhi
    ''' <summary>
    ''' Stays False until the last step of the Load handler; the category, term, year and List
    ''' handlers test it, so a selection change raised while Load fills the combos runs no query and
    ''' applies no filter.
    ''' </summary>
    Private Loader As Boolean = False

#Region "Private function"
    ''' <summary>
    ''' The combo filled here has two jobs: it filters the assigned grid, and it supplies the
    ''' category that Add writes.
    ''' </summary>
    Private Sub Load_danh_muc_doi_tuong_hoc_phi()
        Dim obj As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
        Dim dt As DataTable
        dt = obj.Load_DanhMucDoiTuongHocPhi_List()
        FillCombo(Me.cmbDoi_tuong_hoc_phi, dt)
    End Sub
    Private Sub Load_danh_sach_sinh_vien_chua_xac_dinh_doi_tuong()
        Try
            Dim objHocPhi As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
            Dim dtView As DataView
            ' The term comes from the combo's value, the year from the combo's text and the
            ' classes from the picker's ID list; the table's DefaultView is bound so that
            ' RowFilter can later be set on the same view the grid shows.
            dtView = objHocPhi.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.HeKhoaKhoaLop1.ID_lop_list).DefaultView
            Me.grdDanhSachSinhVien.DataSource = dtView
            ' This count is taken before any filter; the name-filter call below replaces it with
            ' the filtered count.
            Me.txtSo_sv.Text = dtView.Count
            ' The new view gets the name filter that the box still shows.
            Me.txtHo_ten_TextChanged(Nothing, Nothing)
        Catch ex As Exception
            ' Any failure, including one from the BLL, is shown as a message and not rethrown, so
            ' the grid keeps whatever source it had before.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
        Try
            Dim obj As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
            Dim dt As DataTable
            dt = obj.Load_DanhSachDoiTuongHocPhi_List(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.HeKhoaKhoaLop1.ID_lop_list)
            ' The grid is bound to the table's DefaultView, the same view object the category
            ' handler later casts back and filters.
            Me.grdViewDanhSachDoiTuongHP.DataSource = dt.DefaultView
            ' Reapplies the current category filter to the newly bound view; without it, a reload
            ' would show every category while the combo still shows one. It does nothing while
            ' Loader is False.
            Me.cmbDoi_tuong_hoc_phi_SelectedIndexChanged(Nothing, Nothing)
            ' dt.DefaultView is the view that was just filtered, so this shows the filtered count.
            Me.txtSo_sv_dt_hp.Text = dt.DefaultView.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' The Ten_loai_chi_tieu columns are shown only for the "PELVILIO" unit; other units keep the
    ''' designer's visibility.
    ''' </summary>
    Private Sub TuyBienTheoDonViSudung()
        Select Case gDon_vi_su_dung
            Case "PELVILIO"
                Me.grdDanhSachSinhVien.Columns("Ten_loai_chi_tieu").Visible = True
                ' The column is named differently in each grid, with a trailing 1 in the assigned
                ' grid, so each name must match its own grid.
                Me.grdViewDanhSachDoiTuongHP.Columns("Ten_loai_chi_tieu1").Visible = True
        End Select
    End Sub
#End Region

#Region "Form"
    ''' <summary>
    ''' Fills the class picker, the term and year combos and the category list, then sets up both
    ''' grids. No student list is queried here; the grids stay empty until the term or year changes
    ''' or List is pressed.
    ''' </summary>
    Private Sub frmDanhSachDoiTuongNopHocPhi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Call Add_Hocky(Me.cmbHoc_ky)
        Call Add_Namhoc(Me.cmbNam_hoc)
        Load_danh_muc_doi_tuong_hoc_phi()

        SetUpDataGridView(Me.grdDanhSachSinhVien)
        SetUpDataGridView(Me.grdViewDanhSachDoiTuongHP)
        SetQuyenTruyCap(Me.cmdCopy, Me.cmdAdd, Me.cmdRemove, Nothing)

        TuyBienTheoDonViSudung()
        ThietLapHienThiBaoCao(Me.cmdPrint, Nothing)
        ' Set last, so everything above runs while the guarded handlers are still inactive.
        Loader = True
    End Sub
    Private Sub frmDanhSachDoiTuongNopHocPhi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 degrees makes the gradient run vertically, from gBgColor1 at the top to
        ' gBgColor2 at the bottom, across the whole form.
        Dim brush As System.Drawing.Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)
        ' A new brush is created on every paint, so it is disposed here each time.
        brush.Dispose()
    End Sub
    Private Sub frmDanhSachDoiTuongNopHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub
#End Region

#Region "Event"
    Private Sub chkAllHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllSV.CheckedChanged
        Try
            ' Check All Items in grid
            Dim dt As DataView = CType(Me.grdDanhSachSinhVien.DataSource, DataView)
            Dim i As Integer
            ' Only the rows in the current view are ticked. For example, with a name filter
            ' leaving 3 of 40 rows visible, only those 3 get Chon set, and the hidden rows keep
            ' their old value.
            If dt.Count > 0 Then
                Cursor = Cursors.WaitCursor
                For i = 0 To dt.Count - 1
                    dt(i).Item("Chon") = Me.chkAllSV.Checked
                Next
                Cursor = Cursors.Default
            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub chkAllHP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllHP.CheckedChanged
        Try
            ' Check All Items in grid
            Dim dt As DataView = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)
            Dim i As Integer
            If dt.Count > 0 Then
                Cursor = Cursors.WaitCursor
                For i = 0 To dt.Count - 1
                    ' As in the other grid, only the rows left visible by the category filter are
                    ' ticked or cleared.
                    dt(i).Item("Chon") = Me.chkAllHP.Checked
                Next
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub txtHo_ten_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged
        Try
            Dim dt As DataView
            Dim str As String
            If Not Me.grdDanhSachSinhVien.DataSource Is Nothing Then
                dt = CType(Me.grdDanhSachSinhVien.DataSource, DataView)
                str = ""
                If Me.txtHo_ten.Text <> "" Then
                    ' Single quotes are doubled only for the exact Ma_sv comparison, so O'Neil
                    ' becomes Ma_sv='O''Neil'. The three LIKE parts use LikeText on the raw text
                    ' instead.
                    Dim tu_khoa As String = Me.txtHo_ten.Text.Replace("'", "''")
                    ' A row matches when the text equals its student code exactly, or appears
                    ' anywhere in its name, household registration or graduation ranking column.
                    str = "Ma_sv='" & tu_khoa & "' OR Ho_ten LIKE '%" & LikeText(Me.txtHo_ten.Text) & "%' OR Ho_khau_tt LIKE '%" & LikeText(Me.txtHo_ten.Text) & "%' OR Xep_loai_tot_nghiep LIKE '%" & LikeText(Me.txtHo_ten.Text) & "%'"
                End If
                ' When the box is empty, str stays "" and clearing RowFilter shows every row
                ' again.
                dt.RowFilter = str
                Me.txtSo_sv.Text = dt.Count
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmbDoi_tuong_hoc_phi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDoi_tuong_hoc_phi.SelectedIndexChanged
        Try
            'Lọc sinh viên theo điều kiện học phí
            If Loader AndAlso Not Me.grdViewDanhSachDoiTuongHP.DataSource Is Nothing Then
                Dim dt As DataView
                Dim ss As String
                dt = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)
                ' Starting from "1=1" lets the category test be appended with AND. With nothing
                ' selected (SelectedIndex -1) the filter stays "1=1" and shows all rows; with
                ' value 5 it becomes "1=1 AND ID_doi_tuong_hoc_phi=5".
                ss = "1=1"
                If Me.cmbDoi_tuong_hoc_phi.SelectedIndex >= 0 Then
                    ss = ss & " AND ID_doi_tuong_hoc_phi=" & Me.cmbDoi_tuong_hoc_phi.SelectedValue.ToString
                End If
                dt.RowFilter = ss
                ' The same view is assigned back to the grid; the filter itself already took
                ' effect on the line above.
                Me.grdViewDanhSachDoiTuongHP.DataSource = dt
                Me.txtSo_sv_dt_hp.Text = dt.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Handles both the term combo and the year combo, so changing either one reloads both grids
    ''' for the new pair.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader Then
                Cursor = Cursors.WaitCursor
                Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
                Call Load_danh_sach_sinh_vien_chua_xac_dinh_doi_tuong()
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            If Loader Then
                Cursor = Cursors.WaitCursor
                Load_danh_sach_sinh_vien_chua_xac_dinh_doi_tuong()
                Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
                Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim objBLL As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
            Dim dt As DataView
            Dim str_LS As String
            dt = CType(Me.grdDanhSachSinhVien.DataSource, DataView)
            ' Requires a term value above 0, a non-empty year and a category value above 0;
            ' otherwise nothing is written and the warning below is shown.
            If Me.cmbHoc_ky.SelectedValue > 0 And Me.cmbNam_hoc.Text <> "" And Me.cmbDoi_tuong_hoc_phi.SelectedValue > 0 Then
                str_LS = "Thêm đối tượng học phí học kỳ " & Me.cmbHoc_ky.SelectedValue.ToString & " năm học " & Me.cmbNam_hoc.Text & " gồm những sinh viên sau: "
                Dim i As Integer
                Dim obj As GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi
                Me.Cursor = Cursors.WaitCursor
                ' Pushes a pending checkbox edit into the DataView, so a tick made just before
                ' clicking Add is seen by the Chon test below.
                Me.grdDanhSachSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
                ' Insert sinh viên chưa xác định đối tượng.
                For i = 0 To dt.Count - 1
                    If dt.Item(i).Item("Chon") Then
                        ' If the student already has a record for this term and year, that record
                        ' is switched to the chosen category; otherwise a new one is inserted. Add
                        ' therefore also reassigns.
                        If objBLL.CheckExist_svDanhSachDoiTuongHocPhi(dt.Item(i).Item("ID_sv"), Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text) Then
                            Dim obj_update As New GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi
                            obj_update.ID_sv = dt.Item(i).Item("ID_sv")
                            obj_update.ID_lop = dt.Item(i).Item("ID_lop")
                            obj_update.Hoc_ky = Me.cmbHoc_ky.SelectedValue
                            obj_update.Nam_hoc = Me.cmbNam_hoc.Text
                            obj_update.ID_doi_tuong_hoc_phi = Me.cmbDoi_tuong_hoc_phi.SelectedValue
                            objBLL.Update_DanhSachDoiTuongHocPhi(obj_update, obj_update.ID_sv, obj_update.Hoc_ky, obj_update.Nam_hoc)
                        Else
                            obj = New GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi
                            obj.ID_sv = dt.Item(i).Item("ID_sv")
                            obj.ID_lop = dt.Item(i).Item("ID_lop")
                            obj.Hoc_ky = Me.cmbHoc_ky.SelectedValue
                            obj.Nam_hoc = Me.cmbNam_hoc.Text
                            obj.ID_doi_tuong_hoc_phi = Me.cmbDoi_tuong_hoc_phi.SelectedValue
                            objBLL.Insert_DanhSachDoiTuongHocPhi(obj)
                            ' Only students who were inserted are added to the log text; students
                            ' whose record was updated are not listed.
                            str_LS = str_LS & dt.Item(i).Item("Ma_sv").ToString & "; "
                        End If
                    End If
                Next
                'Write to log
                SaveLog(LoaiSuKien.Them, str_LS)

                ' Update form
                Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
                Call Load_danh_sach_sinh_vien_chua_xac_dinh_doi_tuong()
                Me.Cursor = Cursors.Default
                Thongbao("Đã thêm danh sách đối tượng học phí thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học, đối tượng học phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            Dim objBLL As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
            Dim dt As DataView
            Dim str_LS As String
            dt = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)
            str_LS = "Xóa đối tượng học phí học kỳ " & Me.cmbHoc_ky.SelectedValue.ToString & " năm học " & Me.cmbNam_hoc.Text & " gồm những sinh viên sau: "
            Dim i As Integer
            Me.Cursor = Cursors.WaitCursor
            ' Commits any pending checkbox edit so the last tick in the assigned grid counts.
            Me.grdViewDanhSachDoiTuongHP.CommitEdit(DataGridViewDataErrorContexts.Commit)
            ' Delete sinh viên
            For i = 0 To dt.Count - 1
                If dt.Item(i).Item("Chon") Then
                    ' The delete is keyed by student, term and year; the category shown in the
                    ' combo is not passed.
                    objBLL.Delete_DanhSachDoiTuongHocPhi(dt.Item(i).Item("ID_sv"), Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text)
                    str_LS = str_LS & dt.Item(i).Item("Ma_sv").ToString & "; "
                End If
            Next
            'Write to log
            SaveLog(LoaiSuKien.Xoa, str_LS)
            ' Update form
            Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
            Call Load_danh_sach_sinh_vien_chua_xac_dinh_doi_tuong()
            Me.Cursor = Cursors.Default
            Thongbao("Đã xóa danh sách đối tượng học phí thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Try
            Dim objBLL As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
            Dim Hoc_ky, Hoc_ky_moi As Integer
            Dim Hoc_ky_cu As Object
            Dim Nam_hoc_moi, Nam_hoc_hk_moi As String
            Dim Nam_hoc_cu As Object
            Dim str_LS As String
            ' The source term and year are whatever is currently selected on the form; the handler
            ' itself does not check them.
            Hoc_ky_cu = Me.cmbHoc_ky.SelectedValue
            Nam_hoc_cu = Me.cmbNam_hoc.Text
            Hoc_ky_moi = 0
            Nam_hoc_hk_moi = ""

            ' Term 1 maps to term 2 of the same year; any other term maps to term 1 of the next
            ' year. For example, term 2 of 2020-2021 becomes term 1 of 2021-2022.
            If Hoc_ky_cu = 1 Then
                Hoc_ky = 2
                Nam_hoc_moi = Nam_hoc_cu
            Else
                Hoc_ky = 1
                Dim Nam1, Nam2 As Integer
                ' Only the first four characters are read as the start year, so the year text must
                ' begin with a four-digit year, or CInt throws into the catch below.
                Nam1 = CInt(Mid(Nam_hoc_cu, 1, 4)) + 1
                Nam2 = CInt(Mid(Nam_hoc_cu, 1, 4)) + 2
                Nam_hoc_moi = Nam1.ToString & "-" & Nam2.ToString
                ' This question is asked before the main confirmation. A Yes also copies into term
                ' 3 of the source year, so term 2 of 2020-2021 goes to term 3 of 2020-2021 as
                ' well.
                If Thongbao("Bạn có sao chép sang học kỳ 3 nữa không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    Hoc_ky_moi = 3
                    Nam_hoc_hk_moi = Nam_hoc_cu
                End If
            End If

            If Thongbao("Chắc chắn bạn muốn sao chép sang học kỳ " & Hoc_ky.ToString & " năm hoc " & Nam_hoc_moi & " không?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                ' The arguments are the source term and year, then the target term and year.
                objBLL.Coppy_DanhSachDoiTuongHocPhi(Hoc_ky_cu, Nam_hoc_cu, Hoc_ky, Nam_hoc_moi)
                str_LS = "Sao chép đối tượng học phí từ học kỳ" + Hoc_ky_cu.ToString + " năm học " + Nam_hoc_cu + " sang học kỳ " + Hoc_ky.ToString + " năm học " + Nam_hoc_moi
                SaveLog(LoaiSuKien.Them, str_LS)
                Thongbao("Đã sao chép danh sách đối tượng học phí sang học kỳ " & Hoc_ky.ToString & " năm hoc " & Nam_hoc_moi & " sau thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            ' This copy runs whenever term 3 was chosen, whatever the answer to the main
            ' confirmation, and it writes no log entry.
            If Hoc_ky_moi = 3 Then
                objBLL.Coppy_DanhSachDoiTuongHocPhi(Hoc_ky_cu, Nam_hoc_cu, Hoc_ky_moi, Nam_hoc_hk_moi)
                Thongbao("Đã sao chép danh sách đối tượng học phí sang học kỳ " & Hoc_ky_moi.ToString & " năm hoc " & Nam_hoc_hk_moi & " sau thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Does nothing when the filtered view is empty. The report receives the rows on screen (the
    ''' category filter applied).
    ''' </summary>
    Private Sub cmdPrintChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTiet.Click
        Try
            Dim dt As New DataView
            dt = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)
            If dt.Count = 0 Then Exit Sub

            Cursor = Cursors.WaitCursor
            Dim tieu_de_chinh As String = "DANH SÁCH ĐỐI TƯỢNG NỘP HỌC PHÍ HỌC KỲ " & Me.cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & Me.cmbNam_hoc.Text
            Dim tieu_de_phu, Nguoi_ky As String
            tieu_de_phu = ""
            Nguoi_ky = " "
            tieu_de_phu = Me.HeKhoaKhoaLop1.Tieu_de
            Dim rptViewer As frmReportView = New frmReportView
            Dim Reportname As String = "DanhSachDoiTuongHocPhiChiTiet"
            ' ToTable copies only the rows that pass the current RowFilter, in view order, into a
            ' new table for the report.
            rptViewer.ShowDialog(Reportname, dt.ToTable(), tieu_de_chinh, tieu_de_phu, Nguoi_ky, "", False)
            rptViewer.Dispose()
            Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same data rules as the detailed report: the rows on screen are passed, and an empty view
    ''' means no report.
    ''' </summary>
    Private Sub cmdPrintTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHop.Click
        Try
            Dim dt As New DataView
            dt = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)
            If dt.Count = 0 Then Exit Sub

            Cursor = Cursors.WaitCursor
            Dim tieu_de_chinh As String = "TỔNG HỢP CÁC ĐỐI TƯỢNG NỘP HỌC PHÍ HỌC KỲ " & Me.cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & Me.cmbNam_hoc.Text
            Dim tieu_de_phu, Nguoi_ky As String
            tieu_de_phu = ""
            Nguoi_ky = " "
            tieu_de_phu = Me.HeKhoaKhoaLop1.Tieu_de
            Dim rptViewer As frmReportView = New frmReportView
            Dim Reportname As String = "DanhSachDoiTuongHocPhiTongHop"
            ' Only the report name and the main title differ from the detailed report; the data is
            ' the same filtered copy.
            rptViewer.ShowDialog(Reportname, dt.ToTable(), tieu_de_chinh, tieu_de_phu, Nguoi_ky, "", False)
            rptViewer.Dispose()
            Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportExcel.Click
        Try
            Dim frm As New frmNhapDoiTuongHocPhiExcel
            ' The import dialog is modal. The grids are not reloaded here, so imported rows show
            ' up only at the next reload.
            frm.ShowDialog()
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            ' The assigned grid has no source until a term or year change or List loads it, so
            ' this guards exports made before any load.
            If Me.grdViewDanhSachDoiTuongHP.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim ex As New ExportToExcel
                ' The grid control itself is passed rather than its view, so the export works from
                ' what the grid currently holds, including the active category filter.
                ex.ExportFromDataGridViewToExcel(Me.grdViewDanhSachDoiTuongHP, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
#End Region
End Class
