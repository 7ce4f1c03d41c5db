' A Windows form for maintaining tuition-fee exemption lists for one term, school year and fee
' item. It shows two grids bound to DataViews: students returned by the not-yet-determined list
' call, and students already on the exemption list. The user ticks rows through the "Chon" column
' to insert or update records from the first grid, or delete records from the second; both grids
' are then reloaded from the business layer. A name/code box and two category combos filter both
' views on the client side. The Loader flag keeps change handlers idle until Load has filled every
' combo.
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Windows.Forms


Imports GarviLin.BLL
Imports GarviLin.Entity.Entity

Imports GarviLin.Catalogue.modCatalogue
Imports GarviLin.Entity
Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32.RegistryKey
Imports System.Security.Permissions
Imports System.Security.AccessControl
Public Class frmDanhSachMienGiamHocPhi
    ''' <summary>
    ''' Stays False while Load fills the combos, so the SelectedIndexChanged events raised by
    ''' filling them neither reload the grids nor apply filters; Load sets it True as its last step.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' The class selector and the term, year, category and fee-item combos are filled before Loader
    ''' is set, so the first real selection change finds every input ready; the grids stay empty
    ''' until the user changes a key combo or presses List.
    ''' </summary>
    Private Sub frmLapDanhSachMienGiam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        Load_DanhMucDoiTuongChinhSach_List()
        Load_danh_muc_doi_tuong_hoc_phi()
        Load_DanhMucLoaiThuChi_List()
        SetUpDataGridView(grdDanhSachSinhVien)
        SetUpDataGridView(grdDanhSachMienGiam)
        SetQuyenTruyCap(cmdCopy, cmdAdd, cmdRemove, Nothing)
        ThietLapHienThiBaoCao(cmdPrint, Nothing)
        Loader = True
    End Sub
    ''' <summary>
    ''' Fills the whole client area with a 90-degree gradient, which runs vertically between the two
    ''' shared background colours; the brush is created and disposed on every paint.
    ''' </summary>
    Private Sub frmLapDanhSachMienGiam_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim meBrush As Brush = New LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(meBrush, 0, 0, Me.Width, Me.Height)
        meBrush.Dispose()
    End Sub
    Private Sub frmDanhSachMienGiamHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' A failure here is reported in a message box and leaves the category combo unfilled, while
    ''' Load carries on.
    ''' </summary>
    Private Sub Load_DanhMucDoiTuongChinhSach_List()
        Try
            Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
            Dim dtDanhSach As DataTable = lDsMg.Load_DanhMucDoiTuongChinhSach_List()
            FillCombo(cmbDoi_tuong, dtDanhSach)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike its neighbours this loader has no Try, so a failure propagates out of the Load
    ''' handler.
    ''' </summary>
    Private Sub Load_danh_muc_doi_tuong_hoc_phi()
        Dim lDoituongHocphi As New DanhSachDoiTuongHocPhi_BLL
        Dim dtDoituongHocphi As DataTable = lDoituongHocphi.Load_DanhMucDoiTuongHocPhi_List()
        FillCombo(cmbDoi_tuong_hoc_phi, dtDoituongHocphi)
    End Sub
    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
            Dim dtDanhSach As DataTable = lDsMg.Load_DanhMucLoaiThuChi_List()
            FillCombo(cmbKhoan_thu, dtDanhSach)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Queries with the selected term value, the year text, the selected fee item and the class
    ''' list from the class selector. The grid is bound to the new table's DefaultView, which has no
    ''' RowFilter, so any name or category filter is not reapplied until one of those controls
    ''' changes again.
    ''' </summary>
    Private Sub Load_danh_sach_sinh_vien_chua_xac_dinh_mien_giam()
        Try
            Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
            Dim dtDanhSach As DataView = lDsMg.Load_DanhSachMienGiamHocPhiChuaXacDinh_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue, HeKhoaKhoaLop1.ID_lop_list).DefaultView
            grdDanhSachSinhVien.DataSource = dtDanhSach
            txtSo_sv.Text = dtDanhSach.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Fills the exemption grid with the same four keys; its DataView is what the remove, print and
    ''' filter code later read back from DataSource.
    ''' </summary>
    Private Sub Load_danh_sach_sinh_vien_mien_giam()
        Try
            Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
            Dim dtDanhSach As DataTable = lDsMg.Load_DanhSachMienGiamHocPhi_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue, HeKhoaKhoaLop1.ID_lop_list)
            grdDanhSachMienGiam.DataSource = dtDanhSach.DefaultView
            txtSo_sv_mg.Text = dtDanhSach.DefaultView.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Indexing a DataView walks only rows that pass its current RowFilter, so "select all" ticks
    ''' just the filtered rows; hidden rows keep their old Chon value.
    ''' </summary>
    Private Sub chkAllHS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllSV.CheckedChanged
        Try
            Dim dataView As DataView = grdDanhSachSinhVien.DataSource
            If dataView.Count > 0 Then
                For i As Integer = 0 To dataView.Count - 1
                    dataView(i)("Chon") = chkAllSV.Checked
                Next i
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the select-all above, applied to the rows currently visible in the exemption grid.
    ''' </summary>
    Private Sub chkAllMG_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllMG.CheckedChanged
        Try
            Dim dataView As DataView = grdDanhSachMienGiam.DataSource
            If dataView.Count > 0 Then
                For i As Integer = 0 To dataView.Count - 1
                    dataView(i)("Chon") = chkAllMG.Checked
                Next i
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Builds one RowFilter expression and applies it to both grids, so both views must expose
    ''' Ho_ten, Ma_sv, ID_doi_tuong_TS and ID_doi_tuong_hoc_phi. Starting from "1=1" lets every
    ''' clause be appended with " AND ". Example: text "SV01", no policy category selected, fee
    ''' category value 2 gives "1=1 AND (Ho_ten like '%…%' OR Ma_sv='SV01') AND
    ''' ID_doi_tuong_hoc_phi=2".
    ''' </summary>
    Private Sub txtHo_ten_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged, cmbDoi_tuong.SelectedIndexChanged, cmbDoi_tuong_hoc_phi.SelectedIndexChanged
        Try
            Dim sFilter As String = "1=1"
            If txtHo_ten.Text <> "" Then
                ' The code match is exact while the name match is a substring LIKE; single quotes
                ' in the code are doubled so the expression still parses.
                sFilter += " AND (Ho_ten like '%" & LikeText(txtHo_ten.Text) & "%' OR Ma_sv='" & txtHo_ten.Text.Replace("'", "''") & "')"
            End If
            ' Any selected index adds the clause, so the first category filters as soon as it
            ' holds a selection.
            If cmbDoi_tuong.SelectedIndex >= 0 Then
                sFilter += " AND ID_doi_tuong_TS=" & cmbDoi_tuong.SelectedValue.ToString
            End If
            ' Late-bound comparison: a selected value of 0 or less, or no selection, adds no
            ' fee-category clause.
            If cmbDoi_tuong_hoc_phi.SelectedValue > 0 Then
                sFilter += " AND ID_doi_tuong_hoc_phi=" & cmbDoi_tuong_hoc_phi.SelectedValue.ToString
            End If
            ' The view is filtered in place and rebound, and the count box shows the number of
            ' rows left after filtering.
            If Loader = True AndAlso grdDanhSachSinhVien.DataSource IsNot Nothing Then
                Dim dvDanhSachSinhVien As DataView = grdDanhSachSinhVien.DataSource
                dvDanhSachSinhVien.RowFilter = sFilter
                grdDanhSachSinhVien.DataSource = dvDanhSachSinhVien
                txtSo_sv.Text = dvDanhSachSinhVien.Count
            End If
            If Loader = True AndAlso grdDanhSachMienGiam.DataSource IsNot Nothing Then
                Dim dvDanhSachSinhVien As DataView = grdDanhSachMienGiam.DataSource
                dvDanhSachSinhVien.RowFilter = sFilter
                grdDanhSachMienGiam.DataSource = dvDanhSachSinhVien
                txtSo_sv_mg.Text = dvDanhSachSinhVien.Count
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Any change of fee item, term or year reloads both grids once Load has finished.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbKhoan_thu.SelectedIndexChanged, cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                Load_danh_sach_sinh_vien_chua_xac_dinh_mien_giam()
                Load_danh_sach_sinh_vien_mien_giam()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Performs the same reload as a key-combo change, on demand.
    ''' </summary>
    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                Dim dt As DataTable = cmbKhoan_thu.DataSource
                Load_danh_sach_sinh_vien_chua_xac_dinh_mien_giam()
                Load_danh_sach_sinh_vien_mien_giam()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Needs a positive term, a non-empty year and a positive fee item before writing anything.
    ''' Only ticked rows of the filtered candidate view are processed; each becomes an update when a
    ''' record already exists for that student, term, year and fee item, and an insert otherwise.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbKhoan_thu.SelectedValue > 0 Then
                Me.Cursor = Cursors.WaitCursor
                ' Pushes a checkbox still in edit mode into the view, so the last click is seen
                ' when Chon is read.
                grdDanhSachSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
                Dim ds As DataView = grdDanhSachSinhVien.DataSource
                Dim sLogs As String = "Thêm đối tượng miễn giảm học kỳ " & cmbHoc_ky.SelectedValue.ToString() & " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "
                For i = 0 To ds.Count - 1
                    ' Chon is read as a Boolean; a row whose Chon holds no value would fail this
                    ' conversion and end the loop through the Catch.
                    If ds(i)("Chon") Then
                        Dim tItem As DanhSachMienGiamHocPhi
                        If lDsMg.CheckExist_svDanhSachMienGiamHocPhi(CInt(ds(i)("ID_sv")), cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue) Then
                            'đã tồn tại update lại
                            tItem = New DanhSachMienGiamHocPhi
                            tItem.ID_sv = ds(i)("ID_sv")
                            tItem.ID_lop = ds(i)("ID_lop")
                            tItem.Hoc_ky = cmbHoc_ky.SelectedValue
                            tItem.Nam_hoc = cmbNam_hoc.Text
                            tItem.ID_thu_chi = cmbKhoan_thu.SelectedValue
                            tItem.Ghi_chu_mien_giam = txtGhi_chu_mien_giam.Text
                            ' The text is compared with numbers after conversion, so only values
                            ' above 0 and at most 100 are accepted: "50" passes, while "0" and
                            ' "150" fail. On this update path a rejected or blank entry falls back
                            ' to the percentage already on the row, e.g. 150 typed with 50 stored
                            ' keeps 50.
                            If txtPhan_tram_mien_giam.Text <> "" AndAlso IsNumeric(txtPhan_tram_mien_giam.Text) AndAlso txtPhan_tram_mien_giam.Text > 0 AndAlso txtPhan_tram_mien_giam.Text <= 100 Then
                                tItem.Phan_tram_mien_giam = txtPhan_tram_mien_giam.Text
                            ElseIf ds(i)("Phan_tram_mien_giam").ToString <> "" Then
                                tItem.Phan_tram_mien_giam = CDbl(ds(i)("Phan_tram_mien_giam").ToString)
                            End If
                            ' The amount is taken whenever it is numeric, without a range check;
                            ' otherwise the property is left unset.
                            If txtSo_tien_mien_giam.Text <> "" AndAlso IsNumeric(txtSo_tien_mien_giam.Text) Then
                                tItem.So_tien_mien_giam = txtSo_tien_mien_giam.Text
                            End If
                            ' The record is located by student, term, year and fee item; the item
                            ' carries the same four values plus the new percentage, amount and
                            ' note.
                            lDsMg.Update_DanhSachMienGiamHocPhi(tItem, tItem.ID_sv, tItem.Hoc_ky, tItem.Nam_hoc, tItem.ID_thu_chi)
                            sLogs += ds(i)("Ma_sv").ToString & "; "
                        Else
                            tItem = New DanhSachMienGiamHocPhi
                            tItem.ID_sv = ds(i)("ID_sv")
                            tItem.ID_lop = ds(i)("ID_lop")
                            tItem.Hoc_ky = cmbHoc_ky.SelectedValue
                            tItem.Nam_hoc = cmbNam_hoc.Text
                            tItem.ID_thu_chi = cmbKhoan_thu.SelectedValue
                            tItem.Ghi_chu_mien_giam = txtGhi_chu_mien_giam.Text
                            ' On the insert path there is no fallback, so an out-of-range
                            ' percentage leaves the property unset on the new record.
                            If txtPhan_tram_mien_giam.Text <> "" AndAlso IsNumeric(txtPhan_tram_mien_giam.Text) AndAlso txtPhan_tram_mien_giam.Text > 0 AndAlso txtPhan_tram_mien_giam.Text <= 100 Then
                                tItem.Phan_tram_mien_giam = txtPhan_tram_mien_giam.Text
                            End If
                            If txtSo_tien_mien_giam.Text <> "" AndAlso IsNumeric(txtSo_tien_mien_giam.Text) Then
                                tItem.So_tien_mien_giam = txtSo_tien_mien_giam.Text
                            End If
                            lDsMg.Insert_DanhSachMienGiamHocPhi(tItem)
                            sLogs += ds(i)("Ma_sv").ToString & "; "
                        End If
                    End If
                Next
                ' One log entry lists every processed student code separated by "; ", and it is
                ' written even when no row was ticked.
                SaveLog(LoaiSuKien.Them, sLogs)
                ' Both grids are reloaded because a student who was just added may leave the
                ' candidate list and appear in the exemption list.
                Load_danh_sach_sinh_vien_mien_giam()
                Load_danh_sach_sinh_vien_chua_xac_dinh_mien_giam()
                Me.Cursor = Cursors.Default
                Thongbao("Đã thêm danh sách miễn giảm thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học, khoản thu được miễn giảm !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike Add, no term, year or fee-item check runs first; each ticked row is deleted using the
    ''' row's student ID plus the values currently selected in the combos.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            grdDanhSachMienGiam.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
            Dim ds As DataView = grdDanhSachMienGiam.DataSource
            Dim sLogs As String = "Xóa đối tượng miễn giảm học kỳ " & cmbHoc_ky.SelectedValue.ToString() & " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "
            For i = 0 To ds.Count - 1
                If ds(i)("Chon") Then
                    lDsMg.Delete_DanhSachMienGiamHocPhi(CInt(ds(i)("ID_sv")), cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue)
                    sLogs += ds(i)("Ma_sv").ToString & "; "
                End If
            Next
            SaveLog(LoaiSuKien.Xoa, sLogs)
            Load_danh_sach_sinh_vien_mien_giam()
            Load_danh_sach_sinh_vien_chua_xac_dinh_mien_giam()
            Me.Cursor = Cursors.Default
            Thongbao("Đã xóa danh sách miễn giảm thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Works out the target term: term 1 copies to term 2 of the same year, and any other term
    ''' copies to term 1 of the next year. For term 2 only, the user is first asked whether to also
    ''' copy into term 3 of the same year.
    ''' </summary>
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Try
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbKhoan_thu.SelectedValue > 0 Then
                Dim lDsMg As New DanhSachMienGiamHocPhi_BLL
                Dim lhockyNext As Integer
                Dim snamhocNext As String
                Dim hocky As Object = cmbHoc_ky.SelectedValue
                Dim namhoc As Object = cmbNam_hoc.Text
                Dim lhockyNext2 As Integer = 0
                Dim snamhocNext2 As String = ""
                If hocky = 1 Then
                    lhockyNext = 2
                    snamhocNext = namhoc
                Else
                    lhockyNext = 1
                    ' The year text must start with four digits Y; the result is "(Y+1)-(Y+2)", so
                    ' "2020-2021" becomes "2021-2022". A non-numeric prefix makes CInt throw, and
                    ' the message box reports it.
                    snamhocNext = CInt(Mid(namhoc, 1, 4)) + 1 & "-" & CInt(Mid(namhoc, 1, 4)) + 2
                    If hocky <> 3 AndAlso Thongbao("Bạn có sao chép sang học kỳ 3 không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                        lhockyNext2 = 3
                        snamhocNext2 = namhoc
                    End If
                End If
                If Thongbao("Chắc chắn bạn muốn sao chép sang học kỳ " & lhockyNext.ToString() & " năm hoc " & snamhocNext & " không?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    ' Copies only the selected fee item from the current term and year into the
                    ' target.
                    lDsMg.Coppy_DanhSachMienGiamHocPhi(hocky, namhoc, lhockyNext, snamhocNext, cmbKhoan_thu.SelectedValue)
                    Dim str As String = "Sao chép đối tượng miễn giảm từ học kỳ" + hocky.ToString() + " năm học " + namhoc + " sang học kỳ " + lhockyNext.ToString() + " năm học " + snamhocNext
                    SaveLog(LoaiSuKien.Them, str)
                    Thongbao("Đã sao chép danh sách miễn giảm sang học kỳ " & lhockyNext.ToString() & " năm hoc " & snamhocNext & "  thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
                ' This term-3 copy runs whether or not the main copy was confirmed above, and it
                ' writes no log entry.
                If lhockyNext2 = 3 Then
                    lDsMg.Coppy_DanhSachMienGiamHocPhi(hocky, namhoc, lhockyNext2, snamhocNext2, cmbKhoan_thu.SelectedValue)
                    Thongbao("Đã sao chép danh sách miễn giảm sang học kỳ " & lhockyNext2.ToString() & " năm hoc " & snamhocNext2 & "  thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học, khoản thu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the detailed report from the exemption view; an empty view returns before the wait
    ''' cursor is set. The title is built from the term and year, the subtitle from the fee item's
    ''' text, and the unit heading from the class selector.
    ''' </summary>
    Private Sub cmdPrintChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTiet.Click
        Try
            Dim dtMienGiam As New DataView
            dtMienGiam = grdDanhSachMienGiam.DataSource
            If dtMienGiam.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim pTitle As String = "DANH SÁCH ĐỐI TƯỢNG MIỄN GIẢM HỌC PHÍ HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString() & " NĂM HỌC " & cmbNam_hoc.Text
            Dim pSubTitle As String = "Khoản miễn giảm " + cmbKhoan_thu.Text

            Dim pDonvi As String = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView
            Dim sTenBaocao As String = "DanhSachMienGiamChiTiet"
            ' The report receives the rows on screen (the filters applied).
            frm.ShowDialog(sTenBaocao, dtMienGiam.ToTable(), pTitle, pSubTitle, pDonvi, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Prints the summary report from the same filtered rows. Here the selector's heading goes in
    ''' the subtitle slot, and a single space fills the slot the detail report uses for the unit
    ''' heading.
    ''' </summary>
    Private Sub cmdPrintTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHop.Click
        Try
            Dim dtMienGiam As New DataView
            dtMienGiam = grdDanhSachMienGiam.DataSource
            If dtMienGiam.Count = 0 Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Dim pTitle As String = "TỔNG HỢP ĐỐI TƯỢNG MIỄN GIẢM HỌC PHÍ HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString() & " NĂM HỌC " & cmbNam_hoc.Text
            Dim pSubTitle As String = ""
            Dim pNguoiKy As String = " "
            pSubTitle = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView
            Dim sTenBaocao As String = "DanhSachMienGiamTongHop"
            frm.ShowDialog(sTenBaocao, dtMienGiam.ToTable(), pTitle, pSubTitle, pNguoiKy, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Opens the Excel import dialog modally; the grids are not reloaded afterwards, so imported
    ''' rows appear only after a reload.
    ''' </summary>
    Private Sub cmdImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportExcel.Click
        Dim frm As New frmNhapMienGiamExcel
        frm.ShowDialog()
        frm.Dispose()
    End Sub
    ''' <summary>
    ''' Exports the exemption grid control itself, so the output follows the grid's displayed rows
    ''' and columns; the only check is that the grid has been bound.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            If grdDanhSachMienGiam.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim dCls As New ExportToExcel
                dCls.ExportFromDataGridViewToExcel(grdDanhSachMienGiam, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
