' The form imports a student list from an Excel sheet and assigns every matched student one
' tuition-fee category for a chosen semester and school year; it also deletes checked assignments
' from the current list. The overloaded ShowDialog stores the semester and year, and Load
' preselects them. Opening a workbook fills the sheet combo, and choosing a sheet loads its rows
' into grdViewSinhVien and its column names into cmbCot_ma. Saving turns each code in the chosen
' column into student and class IDs, then inserts or updates records and reloads the lower grid.
' The shared Loader flag keeps the combo handlers from running while the form or a sheet is being
' filled.
Imports GarviLin.Entity.Entity
Imports GarviLin.BLL.Business
Public Class frmNhapDoiTuongHocPhiExcel

    ''' <summary>
    ''' False until Load finishes, so the SelectedIndex changes made during Load do not reach the
    ''' sheet or semester/year handlers; the sheet handler clears it while it rebuilds and sets it
    ''' back afterwards.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Path of the workbook picked in cmdOpen_Click; while it is blank the sheet handler loads
    ''' nothing.
    ''' </summary>
    Private xlsFileName As String = ""
    ''' <summary>
    ''' Semester passed to ShowDialog; Load selects item mHoc_ky - 1, so semester 2 selects the
    ''' second item and the default 0 gives index -1, which leaves no selection.
    ''' </summary>
    Dim mHoc_ky As Int32 = 0
    Dim mNam_hoc As String = ""
    Dim mDot_thu As Int32 = 0
    Dim mID_thu_chi As Int32 = 0

    ''' <summary>
    ''' Stores the values before calling the inherited parameterless ShowDialog, so they are already
    ''' set when the Load handler reads them.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot_thu As Integer, ByVal ID_thu_chi As Int32)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mDot_thu = Dot_thu
        mID_thu_chi = ID_thu_chi
        Me.ShowDialog()
    End Sub


    Private Sub frmNhapDiemExcel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Add_Hocky(Me.cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        Load_danh_muc_doi_tuong_hoc_phi()
        getFont(Me.cmbFont)

        'load mac dinh
        Me.cmbFont.SelectedIndex = 0

        Me.cmbHoc_ky.SelectedIndex = Me.mHoc_ky - 1
        Me.cmbNam_hoc.Text = Me.mNam_hoc

        ' AutoGenerateColumns lets the grid show whatever columns the chosen sheet has.
        Call SetUpDataGridView(Me.grdViewSinhVien)
        Call SetUpDataGridView(Me.grdViewDanhSachDoiTuongHP)
        Me.grdViewSinhVien.AutoGenerateColumns = True
        Me.grdViewSinhVien.AutoResizeColumns()
        Call SetQuyenTruyCap(Nothing, Me.cmdSave, Nothing, Nothing)

        ' The class list filled here supplies ID_lop_list, which filters the lower grid in
        ' Load_danh_sach_sinh_vien_doi_tuong_hoc_phi.
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()

        ' Set last so the combo selections above do not reload the list; the lower grid stays
        ' empty until semester or year is changed, or a save or delete runs.
        Loader = True
    End Sub

    'Them hinh nen cho form
    Private Sub frmNhapDiemExcel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim r As Rectangle = New Rectangle(0, 0, Width, Height)
        ' A vertical gradient between gBgColor1 and gBgColor2 over the whole form; Using disposes
        ' the brush after each paint.
        Using b As Brush = New Drawing2D.LinearGradientBrush(r, gBgColor1, gBgColor2, 90.0!)
            e.Graphics.FillRectangle(b, 0, 0, Width, Height)
        End Using
    End Sub

    'Ham lam cho co phim delete khi an vao thi xoa
    Private Sub frmNhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Nếu ấn phím Delete thì xóa.
        If (e.KeyCode = Keys.Delete) Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .Filter = "Tệp file Excel|*.xlsx" 'chi chap nhan doi bang Excel
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor

            xlsFileName = Me.dlgOpenFile.FileName
            Dim excel As GarviLin.UniLibrary.ExportToExcel
            Try
                Dim dt As DataTable
                excel = New GarviLin.UniLibrary.ExportToExcel
                dt = excel.GetSheetNameTable(xlsFileName)
                FillCombo(Me.cmbChonFile, dt.DefaultView, "SheetName", "SheetName1")
                ' Selecting the first sheet lets the sheet handler load its rows; a workbook with
                ' no sheets makes this throw, and the catch shows the message.
                Me.cmbChonFile.SelectedIndex = 0
                Loader = True
            Catch ex As Exception
                Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
            ' Placed after the Try block so the cursor is restored on failure as well.
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Not Loader Then Exit Sub

        If Me.cmbChonFile.SelectedIndex >= 0 Then
            Me.Cursor = Cursors.WaitCursor
            If xlsFileName.Trim <> "" Then

                Try
                    ' Cleared while the grid and the column combo are rebuilt, so any
                    ' Loader-checking handler raised meanwhile does nothing.
                    Loader = False
                    Me.grdViewSinhVien.DataSource = Nothing
                    Me.cmbCot_ma.Items.Clear()

                    Dim excel As New GarviLin.UniLibrary.ExportToExcel
                    Dim dt As New DataTable
                    dt = excel.GetDataTable(xlsFileName, Me.cmbChonFile.Text, 1)
                    Me.grdViewSinhVien.DataSource = dt
                    Me.txtSo_sv.Text = dt.Rows.Count
                    If dt.Columns.Count > 0 Then
                        For i As Integer = 0 To dt.Columns.Count - 1
                            ' Names are added in column order, so cmbCot_ma.SelectedIndex equals
                            ' the column index that CapNhatIDSinhVien reads the student code from.
                            cmbCot_ma.Items.Add(dt.Columns(i).ColumnName)
                            ' Columns are made writable because CapNhatIDSinhVien writes Ma_sv,
                            ' ID_sv and ID_lop, which may already exist as sheet columns.
                            dt.Columns(i).ReadOnly = False
                        Next
                    End If

                    Loader = True
                Catch ex As Exception
                    ' Restored in the error path too; otherwise the sheet and semester/year
                    ' handlers would stay switched off.
                    Loader = True
                    Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End Try
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs both a chosen font and loaded grid data; otherwise it shows a message and, for a
    ''' missing font, focuses the font combo.
    ''' </summary>
    Private Sub cmdFontFile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.cmbFont.Text <> "" Then
            If Me.grdViewSinhVien.DataSource IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                Convert_font(cmbFont.Text, Me.grdViewSinhVien.DataSource)
                Me.Cursor = Cursors.Default
            Else
                Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Me.cmbFont.Focus()
        End If
    End Sub


    ''' <summary>
    ''' One handler serves both the semester and the year combo, and it reloads the lower grid only
    ''' after Load has finished.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged

        Try
            If Loader Then
                Me.Cursor = Cursors.WaitCursor


                Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()

                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub chkAllKT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllKT.CheckedChanged
        Dim i As Int32
        Try
            Dim dv As DataView = CType(grdViewDanhSachDoiTuongHP.DataSource, DataView)
            For i = 0 To dv.Count - 1
                ' Sets Chon on every row the view shows; with no list loaded dv is Nothing, and
                ' the resulting error is shown as a message.
                dv.Item(i).Item("Chon") = chkAllKT.Checked
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try

            If Not Check_valid() Then Exit Sub
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            Dim dt As DataTable
            Dim chuoi_log As String
            Dim i As Int32
            Dim entity As DanhSachDoiTuongHocPhi
            dt = CType(Me.grdViewSinhVien.DataSource, DataTable)
            chuoi_log = "Thêm đối tượng học phí từ excel học kỳ " & cmbHoc_ky.SelectedValue.ToString & _
                " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "

            Me.Cursor = Cursors.WaitCursor
            ' The sheet table is filled in place and the same object is returned, so the added ID
            ' columns stay visible in the grid.
            dt = CapNhatIDSinhVien(dt)
            Dim sKhong_co As String = ""
            For i = 0 To dt.Rows.Count - 1
                ' The ToString check skips empty ID values before the numeric test; a row whose
                ' code resolved to 0 or blank is reported, and a row with a blank code is passed
                ' over silently.
                If dt.Rows(i).Item("ID_sv").ToString <> "" AndAlso dt.Rows(i).Item("ID_sv") > 0 Then
                    entity = New DanhSachDoiTuongHocPhi
                    entity.ID_sv = dt.Rows(i).Item("ID_sv")
                    entity.ID_lop = dt.Rows(i).Item("ID_lop")
                    entity.Hoc_ky = cmbHoc_ky.SelectedValue
                    entity.Nam_hoc = cmbNam_hoc.Text
                    entity.ID_doi_tuong_hoc_phi = Me.cmbDoi_tuong_hoc_phi.SelectedValue
                    ' One record per student, semester and year: an existing one is updated to the
                    ' chosen category, otherwise a new one is inserted, and only inserted codes go
                    ' into the log text.
                    If bll.CheckExist_svDanhSachDoiTuongHocPhi(entity.ID_sv, entity.Hoc_ky, entity.Nam_hoc) Then
                        bll.Update_DanhSachDoiTuongHocPhi(entity, entity.ID_sv, entity.Hoc_ky, entity.Nam_hoc)

                    Else
                        bll.Insert_DanhSachDoiTuongHocPhi(entity)
                        chuoi_log = chuoi_log & dt.Rows(i).Item("Ma_sv").ToString & "; "
                    End If
                ElseIf dt.Rows(i).Item("Ma_sv").ToString.Trim <> "" Then
                    ' A code that is not found is reported.
                    sKhong_co = sKhong_co & dt.Rows(i).Item("Ma_sv").ToString & "; "
                End If

            Next
            ' Written once after the loop, even when no row was inserted.
            SaveLog(LoaiSuKien.Them, chuoi_log)
            Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
            Me.Cursor = Cursors.Default
            ' Codes that could not be matched are appended after the success text, e.g. "SV01;
            ' SV07; ".
            Thongbao("Đã thêm danh sách đối tượng học phí thành công !" & If(sKhong_co = "", "", vbCrLf & "Không tìm thấy mã sinh viên (không nhập): " & sKhong_co), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' Needs a semester value above 0 and non-empty year text before asking for
            ' confirmation.
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" Then

                If Thongbao("Chắc chắn bạn muốn xóa danh sách đối tượng học phí không?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    Dim bll As New DanhSachDoiTuongHocPhi_BLL
                    Dim dv As DataView
                    Dim chuoi_log As String
                    Dim i As Int32
                    dv = CType(Me.grdViewDanhSachDoiTuongHP.DataSource, DataView)

                    chuoi_log = "Nhập khẩu từ Excle Xóa đối tượng học phí" & " học kỳ " & Me.cmbHoc_ky.Text & _
                        " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "

                    Me.Cursor = Cursors.WaitCursor

                    ' Each checked row is deleted by its ID_sv together with the semester and year
                    ' currently selected in the combos.
                    For i = 0 To dv.Count - 1
                        If CType(dv.Item(i).Item("Chon"), Boolean) Then
                            bll.Delete_DanhSachDoiTuongHocPhi(CType(dv.Item(i).Item("ID_sv"), Int32), Me.cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
                            chuoi_log = chuoi_log & dv.Item(i).Item("Ma_sv").ToString & ", "

                        End If

                    Next
                    ' The list is reloaded before the log is written, so the grid shows the
                    ' remaining records.
                    Call Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
                    Call SaveLog(LoaiSuKien.Xoa, chuoi_log)
                    Me.Cursor = Cursors.Default
                    Thongbao("Đã xóa danh sách đối tượng học phí thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                mdlMsg.Thongbao("Bạn phải chọn học kỳ, năm học !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#Region "Ham ho tro"
    ''' <summary>
    ''' Adds ID_sv, Ma_sv and ID_lop when missing (a repeat save finds them and skips adding), then
    ''' for each row reads the code from column cmbCot_ma.SelectedIndex, gets ID_sv from it and
    ''' ID_lop from that ID; appended columns do not shift that index.
    ''' </summary>
    Private Function CapNhatIDSinhVien(ByRef dtKhoanThu As DataTable) As DataTable
        Dim bllBienLaiThu As New BienLaiThu_BLL
        Dim ID_sv_b As Int32 = 0
        Dim ID_lop As Int32 = 0
        Dim i As Int32
        If Not dtKhoanThu.Columns.Contains("ID_sv") Then dtKhoanThu.Columns.Add("ID_sv", GetType(Integer))
        If Not dtKhoanThu.Columns.Contains("Ma_sv") Then dtKhoanThu.Columns.Add("Ma_sv", GetType(String))
        If Not dtKhoanThu.Columns.Contains("ID_lop") Then dtKhoanThu.Columns.Add("ID_lop", GetType(Integer))
        For i = 0 To dtKhoanThu.Rows.Count - 1
            ID_sv_b = bllBienLaiThu.getID_sv(dtKhoanThu.Rows(i).Item(Me.cmbCot_ma.SelectedIndex).ToString)
            ID_lop = bllBienLaiThu.getID_lop(ID_sv_b)
            dtKhoanThu.Rows(i).Item("ID_sv") = ID_sv_b
            dtKhoanThu.Rows(i).Item("Ma_sv") = dtKhoanThu.Rows(i).Item(Me.cmbCot_ma.SelectedIndex).ToString
            dtKhoanThu.Rows(i).Item("ID_lop") = ID_lop
        Next

        Return dtKhoanThu
    End Function

#End Region

#Region "Load"
    Private Sub Load_danh_muc_doi_tuong_hoc_phi()
        Dim bll As New DanhSachDoiTuongHocPhi_BLL
        Dim dt As DataTable
        ' The category list used by cmbDoi_tuong_hoc_phi, whose SelectedValue is written into each
        ' saved record.
        dt = bll.Load_DanhMucDoiTuongHocPhi_List
        FillCombo(Me.cmbDoi_tuong_hoc_phi, dt)
    End Sub

    Private Sub Load_danh_sach_sinh_vien_doi_tuong_hoc_phi()
        Try
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            Dim dt As DataTable
            ' Filtered by semester value, year text and the classes chosen in HeKhoaKhoaLop1; any
            ' error is shown rather than thrown to the caller.
            dt = bll.Load_DanhSachDoiTuongHocPhi_List(Me.cmbHoc_ky.SelectedValue, Me.cmbNam_hoc.Text, Me.HeKhoaKhoaLop1.ID_lop_list)
            Me.grdViewDanhSachDoiTuongHP.DataSource = dt.DefaultView
            ' Count of rows in the view, i.e. students with a category for this semester and year.
            txtSo_sv_dt_hp.Text = dt.DefaultView.Count
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

#Region "Kiem tra su hop le"
    ''' <summary>
    ''' Checks each required combo in turn, marks every empty one, and focuses the first of them;
    ''' returns True only when none is empty.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim ctrlfocus As Control = Nothing
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()

        If Me.cmbHoc_ky.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(Me.cmbHoc_ky, Me.ErrorProvider1, "Bạn phải chọn học kỳ", ErrorIconAlignment.MiddleLeft)
            If ctrlfocus Is Nothing Then ctrlfocus = Me.cmbHoc_ky
        End If

        ' Load sets the year through Text, so a year that is not in the list leaves the index at
        ' -1 and blocks saving here.
        If Me.cmbNam_hoc.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(Me.cmbNam_hoc, Me.ErrorProvider1, "Bạn phải chọn năm học", ErrorIconAlignment.MiddleLeft)
            If ctrlfocus Is Nothing Then ctrlfocus = Me.cmbNam_hoc
        End If

        If Me.cmbDoi_tuong_hoc_phi.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(Me.cmbDoi_tuong_hoc_phi, Me.ErrorProvider1, "Bạn phải chọn đối tượng học phí", ErrorIconAlignment.MiddleLeft)
            If ctrlfocus Is Nothing Then ctrlfocus = Me.cmbDoi_tuong_hoc_phi
        End If
        If Me.cmbChonFile.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(Me.cmbChonFile, Me.ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            If ctrlfocus Is Nothing Then ctrlfocus = Me.cmbChonFile
        End If

        If Me.cmbCot_ma.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(Me.cmbCot_ma, Me.ErrorProvider1, "Bạn phải chọn cột mã sinh viên", ErrorIconAlignment.MiddleLeft)
            If ctrlfocus Is Nothing Then ctrlfocus = Me.cmbCot_ma
        End If

        ' ctrlfocus is still Nothing only when no combo above was marked.
        If ctrlfocus Is Nothing Then
            Check_valid = True
            Exit Function
        Else
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Check_valid = False
            ctrlfocus.Focus()
        End If

    End Function
#End Region

End Class
