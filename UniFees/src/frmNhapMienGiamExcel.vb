' Imports fee records from an Excel sheet into DanhSachMienGiamHocPhi_BLL for a chosen Hoc_ky,
' Nam_hoc and fee item, and lists what is already stored. Opening a file fills cmbChonFile with
' sheet names; choosing a sheet loads it into grdViewSinhVien and fills the three column pickers.
' Saving maps each row's code to a student through CapNhatIDSinhVien, then inserts or updates one
' record per row and reloads grdDanhSachMienGiam. The Loader flag keeps the combo handlers from
' running while the form or a sheet is still being set up, and xlsFileName carries the opened path
' from cmdOpen to the sheet handler.
Imports GarviLin.UniLibrary
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity
Public Class frmNhapMienGiamExcel
    ''' <summary>
    ''' False until Load finishes, and False again while a sheet is being reloaded; handlers gated
    ''' on it do nothing in those windows.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim xlsFileName As String = ""
    Dim mHoc_ky As Integer = 0
    Dim mNam_hoc As String = ""
    Dim mDot_thu As Integer = 0
    Dim mID_thu_chi As Integer = 0
    ''' <summary>
    ''' Stores the caller's term, year, batch and fee item before the form opens, because
    ''' frmNhapDiemExcel_Load reads them. Calling the base ShowDialog directly leaves them at 0 and
    ''' "".
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, _
                                    ByVal Nam_hoc As String, _
                                    ByVal Dot_thu As Integer, _
                                    ByVal ID_thu_chi As Integer)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mDot_thu = Dot_thu
        mID_thu_chi = ID_thu_chi
        Me.ShowDialog()
    End Sub
    Private Sub frmNhapDiemExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Call mdlCommon.Add_Hocky(cmbHoc_ky)
        Call mdlCommon.Add_Namhoc(cmbNam_hoc)
        Call Load_DanhMucLoaiThuChi_List()
        Call getFont(cmbFont)
        cmbFont.SelectedIndex = 0
        ' Hoc_ky is 1-based and the combo index 0-based, so Hoc_ky 2 selects index 1; the default
        ' 0 gives index -1, which clears the selection.
        cmbHoc_ky.SelectedIndex = mHoc_ky - 1
        cmbNam_hoc.Text = mNam_hoc
        ' Overrides the first item that Load_DanhMucLoaiThuChi_List selected. Loader is still
        ' False here, so none of these selections reloads the list yet.
        cmbKhoan_thu.SelectedValue = mID_thu_chi
        Call mdlCommon.SetUpDataGridView(grdViewSinhVien)
        Call mdlCommon.SetUpDataGridView(grdDanhSachMienGiam)

        Me.grdViewSinhVien.AutoGenerateColumns = True
        Me.grdViewSinhVien.AutoResizeColumns()
        Call mdlCommon.SetQuyenTruyCap(Nothing, cmdSave, Nothing, Nothing)
        Call HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        ' Set last so the first list load waits for a user change of term, year or fee item.
        Loader = True
    End Sub

    Private Sub frmNhapDiemExcel_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Fills the whole client area with a vertical gradient between the two shared colours; the
        ' brush is disposed on each paint.
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim gBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, _
                                                                               gBgColor1, _
                                                                               gBgColor2, _
                                                                               90.0F)
        e.Graphics.FillRectangle(gBrush, 0, 0, Me.Width, Me.Height)
        gBrush.Dispose()
    End Sub

    Private Sub frmNhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            Call mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .Filter = "Tệp file Excel|*.xlsx"
            .FilterIndex = 1
        End With
        If dlgOpenFile.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            Try
                Dim data As New ExportToExcel
                Dim dt As DataTable = data.GetSheetNameTable(xlsFileName)
                ' Setting SelectedIndex to 0 raises cmbChonFile_SelectedIndexChanged, so the first
                ' sheet loads at once when Loader is already True.
                Call FillCombo(cmbChonFile, dt.DefaultView, "SheetName", "SheetName1")
                cmbChonFile.SelectedIndex = 0
                Loader = True
            Catch ex As Exception
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged
        If Loader = False Then Exit Sub
        If cmbChonFile.SelectedIndex < 0 Then Return
        Me.Cursor = Cursors.WaitCursor
        If xlsFileName.Trim <> "" Then
            Try
                ' Held False during the reload and restored on both the success and the failure
                ' path.
                Loader = False
                Me.grdViewSinhVien.DataSource = Nothing
                Me.cmbCot_ma.Items.Clear()
                Me.cmbCot_sotien.Items.Clear()
                Me.cmbCot_phantram.Items.Clear()
                Dim data As New ExportToExcel
                Dim dt As New DataTable
                dt = data.GetDataTable(xlsFileName, cmbChonFile.Text, 1)
                Me.grdViewSinhVien.DataSource = dt
                txtSo_sv.Text = dt.Rows.Count
                If dt.Columns.Count > 0 Then
                    ' All three pickers get the column names in column order, so a picker's
                    ' SelectedIndex equals the column ordinal that cmdSave_Click and
                    ' CapNhatIDSinhVien index rows with.
                    For i As Integer = 0 To dt.Columns.Count - 1
                        cmbCot_ma.Items.Add(dt.Columns(i).ColumnName)
                        cmbCot_sotien.Items.Add(dt.Columns(i).ColumnName)
                        cmbCot_phantram.Items.Add(dt.Columns(i).ColumnName)
                        ' Makes every sheet column writable so an existing Ma_sv column can be
                        ' overwritten by CapNhatIDSinhVien.
                        dt.Columns(i).ReadOnly = False
                    Next
                End If
                Loader = True
            Catch ex As Exception
                Loader = True
                Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End Try
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Converts the text in the grid's current data source from the font chosen in cmbFont; it
    ''' needs both a font and loaded data, otherwise it only shows a message.
    ''' </summary>
    Private Sub cmdFontFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If cmbFont.Text <> "" Then
            If Me.grdViewSinhVien.DataSource IsNot Nothing Then
                Me.Cursor = Cursors.WaitCursor
                Convert_font(cmbFont.Text, grdViewSinhVien.DataSource)
                Me.Cursor = Cursors.Default
            Else
                Call Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            Call Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbFont.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Shared by the term, fee item and year combos: any of them changing reloads the stored list,
    ''' once Loader is True.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbKhoan_thu.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                Call Load_danh_sach_sinhvien_miengiam()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub chkAllKT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllKT.CheckedChanged
        Try
            ' Works on the DataView set by Load_danh_sach_sinhvien_miengiam; with no list loaded,
            ' the cast yields Nothing and the resulting error is shown as a message.
            Dim dgd As DataView = grdDanhSachMienGiam.DataSource
            For i As Integer = 0 To dgd.Count - 1
                dgd.Item(i)("Chon") = chkAllKT.Checked
            Next
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Saves one record per sheet row. Rows with an unknown code, or with neither a positive amount
    ''' nor a positive percentage, are skipped; existing records are updated and new ones inserted.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If Check_valid() = False Then Exit Sub

            Dim oDS_miengiam As New DanhSachMienGiamHocPhi_BLL
            Dim dt As DataTable = grdViewSinhVien.DataSource
            Dim Note As String = "Thêm đối tượng miễn giảm từ excel học kỳ " & cmbHoc_ky.SelectedValue.ToString & " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "

            Me.Cursor = Cursors.WaitCursor
            ' Adds and fills ID_sv, ID_lop and Ma_sv on the same table, so the loop below reads
            ' them by name.
            dt = CapNhatIDSinhVien(dt)
            Dim sKhong_co As String = ""
            For i As Integer = 0 To dt.Rows.Count - 1
                ' A code that is not found is skipped and reported, not saved with student 0.
                If CInt(dt.Rows(i)("ID_sv")) = 0 Then
                    If dt.Rows(i)("Ma_sv").ToString.Trim <> "" Then sKhong_co += dt.Rows(i)("Ma_sv").ToString + "; "
                    Continue For
                End If
                Dim ods As New DanhSachMienGiamHocPhi
                ods.ID_sv = dt.Rows(i)("ID_sv")
                ods.ID_lop = dt.Rows(i)("ID_lop")
                ods.Hoc_ky = cmbHoc_ky.SelectedValue
                ods.Nam_hoc = cmbNam_hoc.Text
                ods.ID_thu_chi = cmbKhoan_thu.SelectedValue
                Dim bSo_tien As Boolean = False, bPhan_tram As Boolean = False

                ' Both value columns are read by ordinal. A cell counts only if IsNumeric accepts
                ' its text and the text is not exactly "0", so blank cells and "0" leave the flag
                ' False.
                If cmbCot_sotien.SelectedIndex >= 0 Then
                    If IsNumeric(dt.Rows(i)(cmbCot_sotien.SelectedIndex).ToString) And dt.Rows(i)(cmbCot_sotien.SelectedIndex).ToString <> "0" Then
                        ods.So_tien_mien_giam = dt.Rows(i)(cmbCot_sotien.SelectedIndex)
                        bSo_tien = True
                    End If
                End If
                If cmbCot_phantram.SelectedIndex >= 0 Then
                    If IsNumeric(dt.Rows(i)(cmbCot_phantram.SelectedIndex).ToString) And dt.Rows(i)(cmbCot_phantram.SelectedIndex).ToString <> "0" Then
                        ods.Phan_tram_mien_giam = dt.Rows(i)(cmbCot_phantram.SelectedIndex)
                        bPhan_tram = True
                    End If
                End If
                ' For example, amount "500000" and a blank percentage gives So_tien_mien_giam
                ' 500000 with bSo_tien True; if both cells are blank, nothing is saved for this
                ' row.
                If ods.So_tien_mien_giam > 0 Or ods.Phan_tram_mien_giam > 0 Then
                    If oDS_miengiam.CheckExist_svDanhSachMienGiamHocPhi(ods.ID_sv, ods.Hoc_ky, ods.Nam_hoc, ods.ID_thu_chi) = True Then
                        ' What the sheet does not give (no column, blank or 0) keeps its stored value;
                        ' the note is kept too.
                        Dim dvDa_luu As DataView = oDS_miengiam.Load_DanhSachMienGiamHocPhi_List(ods.Hoc_ky, ods.Nam_hoc, ods.ID_thu_chi, ods.ID_lop.ToString).DefaultView
                        ' The stored list is loaded for this row's class only and then narrowed to
                        ' this student.
                        dvDa_luu.RowFilter = "ID_sv=" & ods.ID_sv
                        If dvDa_luu.Count > 0 Then
                            If Not bSo_tien Then ods.So_tien_mien_giam = dvDa_luu(0)("So_tien_mien_giam")
                            If Not bPhan_tram Then ods.Phan_tram_mien_giam = dvDa_luu(0)("Phan_tram_mien_giam")
                            ods.Ghi_chu_mien_giam = dvDa_luu(0)("Ghi_chu_mien_giam").ToString
                        End If
                        oDS_miengiam.Update_DanhSachMienGiamHocPhi(ods, ods.ID_sv, ods.Hoc_ky, ods.Nam_hoc, ods.ID_thu_chi)
                    Else
                        oDS_miengiam.Insert_DanhSachMienGiamHocPhi(ods)
                        ' Only inserted codes go into the log note; updated rows are not listed.
                        Note += dt.Rows(i)("Ma_sv").ToString + "; "
                    End If
                End If
            Next

            ' One log entry is written for the whole import, after the loop.
            SaveLog(mdlEnumNConst.LoaiSuKien.Them, Note)
            Call Load_danh_sach_sinhvien_miengiam()
            Me.Cursor = Cursors.Default
            ' Codes that matched no student are listed after the success message, joined with ";
            ' ".
            Call Thongbao("Đã thêm danh sách miễn giảm thành công !" & If(sKhong_co = "", "", vbCrLf & "Không tìm thấy mã sinh viên (không nhập): " & sKhong_co), MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            ' Term and fee item must have values above 0 and a year must be entered before
            ' anything is deleted.
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbKhoan_thu.SelectedValue > 0 Then
                If Thongbao("Chắc chắn bạn muốn xóa danh sách miễn giảm không?", MsgBoxStyle.YesNo Or MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    Dim oDS_miengiam As New DanhSachMienGiamHocPhi_BLL
                    Dim dt As DataView = grdDanhSachMienGiam.DataSource
                    Dim Note As String = "Nhập khẩu từ Excle Xóa miễn giảm học phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "
                    Me.Cursor = Cursors.WaitCursor
                    ' Deletes each row ticked in Chon, using the combo values, which match the
                    ' grid because changing them reloads the list.
                    For i As Integer = 0 To dt.Count - 1
                        If CBool(dt.Item(i)("Chon")) = True Then
                            oDS_miengiam.Delete_DanhSachMienGiamHocPhi(dt.Item(i)("ID_sv"), cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue)
                            Note += dt.Item(i)("Ma_sv").ToString + ", "
                        End If
                    Next
                    ' Reloaded before logging, so the grid and count show what remains.
                    Call Load_danh_sach_sinhvien_miengiam()
                    Call SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, Note)
                    Me.Cursor = Cursors.Default
                    Call Thongbao("Đã xóa danh sách miễn giảm thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            Else
                Call Thongbao("Bạn phải chọn học kỳ, năm học, khoản thu miễn giảm !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#Region "Utility"
    ''' <summary>
    ''' Fetches the stored records for the selected term, year and fee item, limited to the classes
    ''' in HeKhoaKhoaLop1.ID_lop_list, binds its DefaultView to the grid and shows the row count.
    ''' </summary>
    Private Sub Load_danh_sach_sinhvien_miengiam()
        Try
            Dim DanhSachMienGiamHocPhi_BLL As New DanhSachMienGiamHocPhi_BLL
            Dim dt As DataTable
            dt = DanhSachMienGiamHocPhi_BLL.Load_DanhSachMienGiamHocPhi_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbKhoan_thu.SelectedValue, Me.HeKhoaKhoaLop1.ID_lop_list)
            Me.grdDanhSachMienGiam.DataSource = dt.DefaultView
            txtSo_sv_miengiam.Text = dt.DefaultView.Count
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Fills the table in place (ByRef) and returns the same table. Each row's code is read from
    ''' the column chosen in cmbCot_ma. ID_sv comes from getID_sv, where 0 means no match, as
    ''' cmdSave_Click relies on, and ID_lop comes from that ID.
    ''' </summary>
    Private Function CapNhatIDSinhVien(ByRef dtKhoanThu As DataTable) As DataTable
        Dim ID_sv As Integer
        Dim ID_lop As Integer
        Dim BienLaiThu_BLL As New BienLaiThu_BLL
        ID_sv = 0
        ID_lop = 0
        ' Columns are added only when missing; a sheet that already has Ma_sv gets it overwritten
        ' with the chosen code column.
        If dtKhoanThu.Columns.Contains("ID_sv") = False Then dtKhoanThu.Columns.Add("ID_sv", GetType(Integer))
        If dtKhoanThu.Columns.Contains("Ma_sv") = False Then dtKhoanThu.Columns.Add("Ma_sv", GetType(String))
        If dtKhoanThu.Columns.Contains("ID_lop") = False Then dtKhoanThu.Columns.Add("ID_lop", GetType(Integer))
        For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
            ID_sv = BienLaiThu_BLL.getID_sv(dtKhoanThu.Rows(i)(cmbCot_ma.SelectedIndex).ToString)
            ID_lop = BienLaiThu_BLL.getID_lop(ID_sv)
            dtKhoanThu.Rows(i)("ID_sv") = ID_sv
            dtKhoanThu.Rows(i)("ID_lop") = ID_lop
            dtKhoanThu.Rows(i)("Ma_sv") = dtKhoanThu.Rows(i)(cmbCot_ma.SelectedIndex).ToString
        Next
        Return dtKhoanThu
    End Function

    ''' <summary>
    ''' Fills the fee item combo and selects the first entry, so a choice exists even when no
    ''' ID_thu_chi is passed in.
    ''' </summary>
    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim DanhSachMienGiamHocPhi_BLL As New DanhSachMienGiamHocPhi_BLL
            Dim dt As DataTable = DanhSachMienGiamHocPhi_BLL.Load_DanhMucLoaiThuChi_List()

            FillCombo(cmbKhoan_thu, dt)
            If cmbKhoan_thu.Items.Count > 0 Then
                cmbKhoan_thu.SelectedIndex = 0
            End If

        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Marks every failing control with ErrorProvider1, then focuses the first one found and
    ''' returns False; True only when no check failed.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim objControl As Control = Nothing
        ' Disposing the provider clears the marks left by a previous check before new ones are
        ' set.
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()
        If cmbHoc_ky.SelectedIndex < 0 Then
            SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn phải chọn học kỳ", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbHoc_ky
        End If
        If cmbNam_hoc.SelectedIndex < 0 Then
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn phải chọn năm học", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbNam_hoc
        End If
        If cmbKhoan_thu.SelectedIndex < 0 Then
            SetErrPro(cmbKhoan_thu, ErrorProvider1, "Bạn phải chọn khoản miễn giảm", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbKhoan_thu
        End If
        If cmbChonFile.SelectedIndex < 0 Then
            SetErrPro(cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbChonFile
        End If

        If cmbCot_ma.SelectedIndex < 0 Then
            SetErrPro(cmbCot_ma, ErrorProvider1, "Bạn phải chọn cột mã sinh viên", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbCot_ma
        End If
        ' At least one of the amount and percentage columns is needed; either one alone is enough.
        If cmbCot_sotien.SelectedIndex < 0 And cmbCot_phantram.SelectedIndex < 0 Then
            SetErrPro(cmbCot_sotien, ErrorProvider1, "Bạn phải chọn cột số tiền miễn giảm hoặc % miễn giảm", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbCot_sotien
        End If
        ' The duplicate checks compare column names, so choosing the same column in two pickers
        ' fails. The Trim test keeps two empty pickers from counting as duplicates.
        If cmbCot_ma.Text.Trim <> "" And cmbCot_ma.Text = cmbCot_sotien.Text Then
            SetErrPro(cmbCot_ma, ErrorProvider1, "Cột mã sinh viên và cột số tiền không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            SetErrPro(cmbCot_sotien, ErrorProvider1, "Cột mã sinh viên và cột số tiền không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbCot_ma
        End If
        If cmbCot_ma.Text.Trim <> "" And cmbCot_ma.Text = cmbCot_phantram.Text Then
            SetErrPro(cmbCot_ma, ErrorProvider1, "Cột mã sinh viên và cột % không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            SetErrPro(cmbCot_phantram, ErrorProvider1, "Cột mã sinh viên và cột % không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbCot_ma
        End If
        If cmbCot_sotien.Text.Trim <> "" And cmbCot_sotien.Text = cmbCot_phantram.Text Then
            SetErrPro(cmbCot_sotien, ErrorProvider1, "Cột số tiền và cột % không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            SetErrPro(cmbCot_phantram, ErrorProvider1, "Cột số tiền và cột % không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            If objControl Is Nothing Then objControl = cmbCot_ma
        End If

        If objControl IsNot Nothing Then
            Beep()
            Call Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            Check_valid = False
            objControl.Focus()
            Exit Function
        Else
            Check_valid = True
        End If
    End Function

    ''' <summary>
    ''' True only when both tables are present, have the same row count and match ID_mon row by row
    ''' in order; any error is shown and yields False.
    ''' </summary>
    Private Function CompareData(ByVal dt As DataTable, ByVal dt1 As DataTable) As Boolean
        Try
            If (dt Is Nothing) Or (dt1 Is Nothing) Then Return False
            If dt.Rows.Count <> dt1.Rows.Count Then Return False
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("ID_mon") <> dt1.Rows(i)("ID_mon") Then Return False
            Next
            Return True
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return False
        End Try
    End Function
#End Region

End Class
