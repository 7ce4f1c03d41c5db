' Imports debt amounts for one fee type, semester, school year and collection period from an Excel
' sheet, and lists and deletes the amounts already stored for those keys. The caller's ShowDialog
' overload fills the module fields, and Load uses them to preselect the key combos. Opening a
' workbook fills the sheet combo, and picking a sheet binds its rows to the upper grid and offers
' its columns as the code and amount choices. Saving resolves each code to a student and class,
' then updates or inserts one amount per student. Save, delete and any key change reload the lower
' grid. The Loader flag keeps combo events from reloading while the form is still being filled.
Imports System.Windows.Forms
Imports System.Windows.Forms.Control


Public Class frmNhapKhoanThuExcel

    ''' <summary>
    ''' Stays False until Load has filled and preselected every combo, so the SelectedIndexChanged
    ''' handlers do nothing during setup; the sheet handler also clears it while rebinding the grid.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Path of the workbook last chosen in the open dialog; the sheet handler reads nothing while
    ''' it is blank.
    ''' </summary>
    Private xlsFileName As String = ""
    ''' <summary>
    ''' These four hold the caller's keys between the ShowDialog overload and Load, which turns them
    ''' into combo selections.
    ''' </summary>
    Private mHoc_ky As Int32 = 0
    Private mNam_hoc As String = ""
    Private mDot_thu As Int32 = 0
    Private mID_thu_chi As Int32 = 0
    ''' <summary>The sixth key part of the amounts due: 0 = first major, 1 = second major (set by the second-major screen).</summary>
    Public Loai_khoan_nop As Integer = 0
    ''' <summary>
    ''' The fields must be set before Me.ShowDialog, because Load runs inside that call and reads
    ''' them.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Int32, ByVal Nam_hoc As String, ByVal Dot_thu As Int32, ByVal ID_thu_chi As Int32)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mDot_thu = Dot_thu
        mID_thu_chi = ID_thu_chi
        Me.ShowDialog()
    End Sub
    Private Sub frmNhapDiemExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Đưa dữ liệu học kỳ, năm học, đợt vào combo box
        mdlCommon.Add_Hocky(cmbHoc_ky)
        mdlCommon.Add_Namhoc(cmbNam_hoc)
        ''Đưa dữ liệu khoản thu vào combo box
        Load_DanhMucLoaiThuChi_List()
        'Đưa dữ liệu font chữ vào combo box
        mdlConvetToUnicode.getFont(cmbFont)
        cmbFont.SelectedIndex = 0
        ' Semester and period are 1-based while indexes are 0-based, so semester 2 selects index
        ' 1; a value of 0 gives index -1, which leaves the combo empty.
        cmbHoc_ky.SelectedIndex = mHoc_ky - 1
        cmbNam_hoc.Text = mNam_hoc
        cmbDot.SelectedIndex = mDot_thu - 1
        ' The fee type is chosen by its ID value rather than by position, after
        ' Load_DanhMucLoaiThuChi_List has filled the combo and selected its first item.
        cmbKhoan_thu.SelectedValue = mID_thu_chi

        ''Set các cột của gridview
        mdlCommon.SetUpDataGridView(grdViewKhoanThu)

        ' Columns come from whatever sheet is bound, so they are generated from the DataTable
        ' instead of being designed.
        grdViewKhoanThu.AutoGenerateColumns = True
        grdViewKhoanThu.AutoResizeColumns()
        mdlCommon.SetQuyenTruyCap(Nothing, cmdSave, Nothing, Nothing)
        ''------------Set up phân quyền truy cập và phân quền chức năng------------

        HeKhoaKhoaLop1.Load_HeKhoaKhoa()

        ' From here on, key combo changes reload the lower grid through
        ' cmbHoc_ky_SelectedIndexChanged.
        Loader = True
    End Sub

    Private Sub frmNhapDiemExcel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 degrees gives a top-to-bottom gradient over the whole client size; the
        ' brush is disposed right after use.
        Dim b As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)

        e.Graphics.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        b.Dispose()
    End Sub

    Private Sub frmNhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then mdlCommon.HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>
    ''' Only the sheet list is read here; rows are loaded when a sheet is selected.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click

        Dim dt As DataTable
        With dlgOpenFile
            .Filter = "Tệp file Excel|*.xlsx"
            .FilterIndex = 1
        End With

        If dlgOpenFile.ShowDialog = DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            Try
                Dim xlsEx As New GarviLin.UniLibrary.ExportToExcel
                ''--------Bắt đầu lấy dữ liệu từ file Excel-------------
                dt = xlsEx.GetSheetNameTable(xlsFileName)
                FillCombo(cmbChonFile, dt.DefaultView, "SheetName", "SheetName1")
                ' Selecting the first sheet raises cmbChonFile_SelectedIndexChanged, which loads
                ' that sheet into the grid.
                cmbChonFile.SelectedIndex = 0
                Loader = True

            Catch ex As Exception
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Rebinds the upper grid to the chosen sheet and rebuilds both column combos from its header
    ''' names.
    ''' </summary>
    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Not Loader Then Exit Sub
        Dim dt As DataTable
        If cmbChonFile.SelectedIndex < 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If xlsFileName.Trim <> "" Then
            Try
                ' Loader is cleared for the rebuild and restored on both the success and the
                ' exception path.
                Loader = False
                grdViewKhoanThu.DataSource = Nothing
                cmbCot_ma.Items.Clear()
                cmbCot_sotien.Items.Clear()
                ''--------Bắt đầu lấy dữ liệu từ file Excel-------------
                Dim xlsEx As New GarviLin.UniLibrary.ExportToExcel
                Dim dtExcel As New DataTable
                ' The third argument is passed as 1 to the library's sheet reader.
                dtExcel = xlsEx.GetDataTable(xlsFileName, cmbChonFile.Text, 1)

                ''------Bắt đầu load Datagridview------'

                grdViewKhoanThu.DataSource = dtExcel

                ''---------Nhập dữ liệu vào các combobox-------------

                If dtExcel.Columns.Count > 0 Then
                    ' Both combos get the columns in table order, so a combo's SelectedIndex
                    ' equals the column index; the save and ID lookup depend on this.
                    For i As Int32 = 0 To dtExcel.Columns.Count - 1

                        cmbCot_ma.Items.Add(dtExcel.Columns.Item(i).ColumnName)
                        cmbCot_sotien.Items.Add(dtExcel.Columns.Item(i).ColumnName)

                        ' Columns are made writable so CapNhatIDSinhVien can later fill values
                        ' into this same table.
                        dtExcel.Columns(i).ReadOnly = False
                    Next

                End If

                Loader = True
            Catch ex As Exception
                Loader = True
                mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Converts the text of the bound sheet from the chosen source font with Convert_font; it needs
    ''' both a font name and loaded data, and otherwise reports which one is missing.
    ''' </summary>
    Private Sub cmdFontFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmbFont.Text <> "" Then
            If grdViewKhoanThu.DataSource IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                Convert_font(cmbFont.Text, grdViewKhoanThu.DataSource)
                Me.Cursor = Cursors.Default
            Else
                mdlMsg.Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            mdlMsg.Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbFont.Focus()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all four key combos, because the lower list depends on semester, year,
    ''' period and fee type together.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbDot.SelectedIndexChanged, cmbKhoan_thu.SelectedIndexChanged
        Try
            If Loader = False Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            Load_danh_sach_hoc_sinh_khoan_nop()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Validates the choices, maps codes to student IDs, then writes one amount per matched row,
    ''' logs the student IDs and reports any codes that found no student.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If Not Check_valid() Then Exit Sub
            Dim daKT As New GarviLin.BLL.Business.DanhSachKhoanNopNienChe_BLL
            ' This is the table bound to the upper grid, so the ID columns added by
            ' CapNhatIDSinhVien also show up there.
            Dim dt As DataTable = grdViewKhoanThu.DataSource

            Dim strLy_do As String = "Nhập khẩu dữ liệu từ excel khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm ID sv: "
            Me.Cursor = Cursors.WaitCursor
            dt = CapNhatIDSinhVien(dt)
            Dim svKT As GarviLin.Entity.Entity.DanhSachKhoanNopNienChe
            Dim strKhongCo As String = ""
            For i As Int32 = 0 To dt.Rows.Count - 1
                ' A code that matches no student is skipped and reported, not saved with student 0.
                If CInt(dt.Rows(i).Item("ID_sv")) <= 0 Then
                    ' The unmatched code is read from the column picked in cmbCot_ma, by index.
                    strKhongCo &= dt.Rows(i).Item(cmbCot_ma.SelectedIndex).ToString() & ", "
                    Continue For
                End If
                svKT = New GarviLin.Entity.Entity.DanhSachKhoanNopNienChe
                svKT.ID_sv = dt.Rows(i).Item("ID_sv")
                svKT.ID_lop = dt.Rows(i).Item("ID_lop")
                svKT.Hoc_ky = CInt(cmbHoc_ky.SelectedValue)
                svKT.Nam_hoc = cmbNam_hoc.Text
                ' The period stored is the 1-based position, while the semester is taken from the
                ' combo's SelectedValue.
                svKT.Dot = cmbDot.SelectedIndex + 1
                svKT.ID_thu_chi = cmbKhoan_thu.SelectedValue
                svKT.Loai_khoan_nop = Loai_khoan_nop
                ' The ID is added to the log text even when the amount check below skips the row.
                strLy_do &= dt.Rows(i).Item("ID_sv").ToString() & ", "
                ''-------------------Nếu tồn tại thì Update, ngược lại thì Insert lại---'
                If IsNumeric(dt.Rows(i).Item(cmbCot_sotien.SelectedIndex).ToString()) And dt.Rows(i).Item(cmbCot_sotien.SelectedIndex).ToString() <> "0" Then
                    svKT.So_tien = dt.Rows(i).Item(cmbCot_sotien.SelectedIndex)
                    ' A record is identified by semester, year, period, student, fee type and
                    ' Loai_khoan_nop; an existing one is overwritten with the new amount, and
                    ' otherwise a new one is inserted.
                    If daKT.CheckExist_svDanhSachKhoanNopNienChe(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, dt.Rows(i).Item("ID_sv"), cmbKhoan_thu.SelectedValue, Loai_khoan_nop) Then
                        daKT.Update_DanhSachKhoanNopNienChe(svKT, svKT.Hoc_ky, svKT.Nam_hoc, svKT.Dot, svKT.ID_sv, svKT.ID_thu_chi, Loai_khoan_nop)
                    Else
                        daKT.Insert_DanhSachKhoanNopNienChe(svKT)
                    End If
                End If

            Next
            ''------Load lại danh sách khoản thu----
            Load_danh_sach_hoc_sinh_khoan_nop()

            SaveLog(mdlEnumNConst.LoaiSuKien.Them, strLy_do)
            Me.Cursor = Cursors.Default
            If strKhongCo <> "" Then
                ' Trailing comma and space left by the loop are trimmed, so codes "A1, B2, " are
                ' shown as "A1, B2".
                mdlMsg.Thongbao("Đã thêm danh sách khoản phải nộp. Không tìm thấy sinh viên có mã: " & strKhongCo.TrimEnd(" "c, ","c), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                mdlMsg.Thongbao("Đã thêm danh sách khoản phải nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the stored amount of each ticked row in the lower grid, using the current combo keys
    ''' rather than values taken from the row.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' All four keys must be chosen; the sheet and column choices do not matter here.
            If cmbHoc_ky.SelectedValue > 0 And Not cmbNam_hoc.Text = "" And cmbDot.SelectedIndex >= 0 And cmbKhoan_thu.SelectedValue > 0 Then
                Dim daKT As New GarviLin.BLL.Business.DanhSachKhoanNopNienChe_BLL
                Dim dv As DataView = grdDanhSachKhoanNopNienChe.DataSource

                Dim strLy_do As String = "Nhập khẩu từ Excle Xóa khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "
                Me.Cursor = Cursors.WaitCursor

                For i As Int32 = 0 To dv.Count - 1
                    ' Only rows whose Chon column is true are deleted. The view is reloaded only
                    ' after the loop, so it does not change while being walked.
                    If dv(i).Item("Chon") Then
                        daKT.Delete_DanhSachKhoanNopNienChe(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, dv(i).Item("ID_sv"), cmbKhoan_thu.SelectedValue, Loai_khoan_nop)
                        strLy_do &= dv(i).Item("Ma_sv").ToString() & ", "
                    End If
                Next
                ''------Load lại danh sách khoản thu----
                Load_danh_sach_hoc_sinh_khoan_nop()

                SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, strLy_do)
                Me.Cursor = Cursors.Default
                mdlMsg.Thongbao("Đã xóa danh sách khoản nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                mdlMsg.Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu phải nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Lists the stored amounts for the current keys, limited to the classes chosen in
    ''' HeKhoaKhoaLop1, and shows how many rows there are.
    ''' </summary>
    Private Sub Load_danh_sach_hoc_sinh_khoan_nop()
        Try
            Dim daKT As New GarviLin.BLL.Business.DanhSachKhoanNopNienChe_BLL
            Dim dt As DataTable = daKT.Load_DanhSachKhoanNopNienChe_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbKhoan_thu.SelectedValue, HeKhoaKhoaLop1.ID_lop_list, Loai_khoan_nop)
            grdDanhSachKhoanNopNienChe.DataSource = dt.DefaultView
            ''-----Load số sinh viên phải nộp----
            txtSo_sv_nop.Text = dt.DefaultView.Count
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Adds ID_sv and ID_lop columns if they are missing and fills them for every row from the code
    ''' in the column chosen in cmbCot_ma. The table is changed in place and also returned.
    ''' </summary>
    Private Function CapNhatIDSinhVien(ByRef dtKhoanThu As DataTable) As DataTable
        Dim daSv As New GarviLin.BLL.Business.BienLaiThu_BLL
        Dim id_sv As Int32 = 0
        Dim id_lop As Int32 = 0
        '---Nếu không tồn tại thì add thêm vào---
        ' Each column is added when missing (a sheet may bring ID_sv without ID_lop).
        If Not dtKhoanThu.Columns.Contains("ID_sv") Then dtKhoanThu.Columns.Add("ID_sv", GetType(Int32))
        ' New columns are appended after the sheet's own columns, so the indexes held by cmbCot_ma
        ' and cmbCot_sotien still point at the same columns.
        If Not dtKhoanThu.Columns.Contains("ID_lop") Then dtKhoanThu.Columns.Add("ID_lop", GetType(Int32))

        For i As Int32 = 0 To dtKhoanThu.Rows.Count - 1
            ''-----Lấy ID sinh viên--
            id_sv = daSv.getID_sv(dtKhoanThu.Rows(i).Item(Me.cmbCot_ma.SelectedIndex).ToString)
            ' The class is looked up from the student ID just found, so a code with no student
            ' gets whatever getID_lop returns for that ID; the save loop then skips that row
            ' because its ID_sv is not positive.
            id_lop = daSv.getID_lop(id_sv)
            dtKhoanThu.Rows(i).Item("ID_sv") = id_sv
            dtKhoanThu.Rows(i).Item("ID_lop") = id_lop
        Next
        Return dtKhoanThu
    End Function
    ''' <summary>
    ''' Fills the fee type combo from the fee type list and selects its first entry when there is
    ''' one.
    ''' </summary>
    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim daDMHocPhi As New GarviLin.BLL.Business.DanhSachMienGiamHocPhi_BLL
            Dim dt As DataTable = daDMHocPhi.Load_DanhMucLoaiThuChi_List()
            mdlCommon.FillCombo(cmbKhoan_thu, dt)
            If cmbKhoan_thu.Items.Count > 0 Then cmbKhoan_thu.SelectedIndex = 0
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Marks every missing choice with the error provider instead of stopping at the first one,
    ''' then focuses the first invalid control in screen order and returns False; it returns True
    ''' only when nothing was flagged.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim obj As Control = Nothing
        If Not (ErrorProvider1 Is Nothing) Then ErrorProvider1.Dispose()

        If cmbHoc_ky.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn phải chọn học kỳ", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbHoc_ky
        End If
        If cmbNam_hoc.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn phải chọn năm học", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbNam_hoc
        End If
        If cmbDot.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbDot, ErrorProvider1, "Bạn phải chọn đợt", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbDot
        End If
        If cmbKhoan_thu.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbKhoan_thu, ErrorProvider1, "Bạn phải chọn khoản thu", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbKhoan_thu
        End If
        If cmbChonFile.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbChonFile
        End If
        If cmbCot_ma.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbCot_ma, ErrorProvider1, "Bạn phải chọn cột mã", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbCot_ma
        End If
        If cmbCot_sotien.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbCot_sotien, ErrorProvider1, "Bạn phải chọn cột điểm", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbCot_sotien
        End If

        ' The code and amount columns must be different columns; a blank code text is not counted
        ' as a clash.
        If cmbCot_ma.Text.Trim <> "" And cmbCot_ma.Text = cmbCot_sotien.Text Then
            mdlCommon.SetErrPro(cmbCot_ma, ErrorProvider1, "Cột mã và cột điểm không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            mdlCommon.SetErrPro(cmbCot_sotien, ErrorProvider1, "Cột mã và cột điểm không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            If obj Is Nothing Then obj = cmbCot_ma
        End If


        If obj Is Nothing Then Return True
        Beep()
        mdlMsg.Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
        Check_valid = False
        Call obj.Focus()
    End Function

    ''' <summary>
    ''' Returns True only when both tables exist, have the same row count and hold equal ID_mon
    ''' values row by row in the same order; a null table, any difference or an exception gives
    ''' False.
    ''' </summary>
    Private Function CompareData(ByVal dt As DataTable, ByVal dt1 As DataTable) As Boolean
        Try

            If dt Is Nothing Or dt1 Is Nothing Then Return False
            If dt.Rows.Count <> dt1.Rows.Count Then Return False
            For i As Int32 = 0 To dt.Rows.Count - 1
                If dt.Rows(i).Item("ID_mon") <> dt1.Rows(i).Item("ID_mon") Then Return False

            Next


            Return True
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End Try
    End Function

End Class
