' Imports payment receipts from an Excel worksheet into the fee system, and lists or cancels what
' was imported. The user opens an .xlsx file and picks a sheet. The sheet loads into
' grdViewBienLai and fills the code-column and amount-column combos. On save, Check_valid guards
' the run and CapNhatIDSinhVien resolves each row's student and class IDs. Rows with a resolved
' student then become new, merged or overwritten receipts with a detail line through
' BienLaiThu_BLL. Load_BienLai lists receipts into grdViewBienLaiImport, filtered by the form's
' selections and by the date range that saving widens in mTu_ngay and mDen_ngay; it and sheet
' loading do nothing while Loader is False.
Imports GarviLin.UniLibrary
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity
Public Class frmNhapBienLaiExcel
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' False until the Load handler finishes and while a sheet is being read; it is set back to
    ''' True after a failed read too, so one bad sheet does not block later events.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Path of the chosen workbook; the sheet handler reads nothing while it is blank.
    ''' </summary>
    Dim xlsFileName As String = ""
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mLan_thu As Integer = 0
    ''' <summary>
    ''' Both start at the form's creation time and only widen: each saved row with a resolved
    ''' student can pull mTu_ngay earlier or mDen_ngay later, across all saves while the form is
    ''' open. Example: opened at time T with rows dated three days before T, the range becomes T
    ''' minus three days up to T.
    ''' </summary>
    Private mTu_ngay As DateTime = Now
    Private mDen_ngay As DateTime = Now
    ''' <summary>
    ''' Read from the system parameters at load; it decides whether the receipt-mode combo is
    ''' enabled and whether the merge checkbox is shown.
    ''' </summary>
    Private Don_vi_su_dung As String = ""
    ''' <summary>
    ''' Stores the values in fields before showing the form modally, so the Load handler can
    ''' preselect semester and year from them.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Lan_thu As Integer)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mLan_thu = Lan_thu
        Me.ShowDialog()
    End Sub


    ''' <summary>
    ''' Combos are filled before values are selected in them, and Loader is set True only at the
    ''' end, so events fired while defaults are assigned do not load a sheet or query receipts.
    ''' </summary>
    Private Sub frmNhapDiemExcel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim objCommonBLL As New ThamSoHeThong_BLL()
        Me.Don_vi_su_dung = objCommonBLL.Doc_tham_so("Don_vi_su_dung")
        mdlCommon.Add_Hocky(cmbHoc_ky)
        mdlCommon.Add_Namhoc(cmbNam_hoc)

        Load_DanhMucLoaiThuChi_List()
        trvLop.Load_HeKhoaKhoa()
        getFont(cmbFont)
        cmbFont.SelectedIndex = 0
        cmbHoc_ky.SelectedValue = mHoc_ky
        cmbNam_hoc.Text = mNam_hoc
        cmbDot.SelectedIndex = 0
        cmbLan_thu.SelectedIndex = 0
        cmbLoai_tien.SelectedIndex = 0
        cmbHinhthucThu.SelectedIndex = 1
        ' Enabled is set here only for these three Don_vi_su_dung values; in every other case the
        ' combo keeps its designer state and its default second item.
        If Me.Don_vi_su_dung = "BELDERIO" Or Don_vi_su_dung = "GARDERO" Or Don_vi_su_dung = "PELVILIO" Then
            cmbHinhthucThu.Enabled = True
        End If
        If (Don_vi_su_dung = "PELVILIO") Then
            chkGopKhoanThu.Visible = False
        End If
        mdlCommon.SetUpDataGridView(Me.grdViewBienLai)
        mdlCommon.SetUpDataGridView(Me.grdViewBienLaiImport)

        grdViewBienLai.AutoGenerateColumns = True
        grdViewBienLai.AutoResizeColumns()


        SetQuyenTruyCap(Nothing, cmdSave, Nothing, Nothing)
        ' Assigned after the defaults, so this wording replaces whatever the semester/year handler
        ' wrote while those combos were being set.
        txtNoi_dung.Text = "Nộp tiền học phí, phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
        Loader = True
    End Sub

    ''' <summary>
    ''' Fills a rectangle the size of the form with a vertical (90 degree) gradient from gBgColor1
    ''' to gBgColor2; the brush is disposed on each paint.
    ''' </summary>
    Private Sub frmNhapDiemExcel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'Vẽ màu nền cho Form
        Dim r As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ' Vẽ nền là một LinearGradientBrush
        Dim gBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(r, gBgColor1, gBgColor2, 90.0F)
        ' Vẽ nền cho form
        e.Graphics.FillRectangle(gBrush, 0, 0, Me.Width, Me.Height)
        gBrush.Dispose()
    End Sub

    Private Sub frmNhapDiemExcel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then mdlCommon.HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>
    ''' Only .xlsx files are offered. Setting the sheet combo's index fires its SelectedIndexChanged
    ''' handler, which reads that sheet into the grid. A failure while listing sheets is shown, and
    ''' the cursor is reset after the Try either way.
    ''' </summary>
    Private Sub cmdOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOpen.Click
        With dlgOpenFile
            .Filter = "Tệp file Excel|*.xlsx"
            .FilterIndex = 1
        End With

        ' Hiển thị dialog để chọn đường dẫn file cần mở
        If dlgOpenFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            xlsFileName = dlgOpenFile.FileName
            Try
                Dim objExcel As New ExportToExcel
                Dim tbl As DataTable = objExcel.GetSheetNameTable(xlsFileName)
                mdlCommon.FillCombo(cmbChonFile, tbl.DefaultView, "SheetName", "SheetName1")
                cmbChonFile.SelectedIndex = 0
                Loader = True

            Catch ex As Exception
                Thongbao(ex.Message)
            End Try
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the grid and both column combos from the chosen sheet, and clears them first so
    ''' columns from a previous sheet never remain.
    ''' </summary>
    Private Sub cmbChonFile_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChonFile.SelectedIndexChanged

        If Not Loader Then Exit Sub
        If cmbChonFile.SelectedIndex >= 0 Then
            Dim i As Integer
            Me.Cursor = Cursors.WaitCursor
            If Not xlsFileName.Trim = "" Then
                Try
                    ' Cleared for the rebuild so Load_BienLai and re-entrant combo events do
                    ' nothing; both the success path and the Catch set it back.
                    Loader = False
                    grdViewBienLai.DataSource = Nothing
                    cmbCot_ma.Items.Clear()
                    cmbCot_sotien.Items.Clear()
                    Dim objExcel As New ExportToExcel
                    Dim tbl As New DataTable
                    tbl = objExcel.GetDataTable(xlsFileName, cmbChonFile.Text, 1)
                    grdViewBienLai.DataSource = tbl

                    If tbl.Columns.Count > 0 Then
                        ' Both combos get the column names in column order, so a combo's
                        ' SelectedIndex equals the column index that the save and
                        ' CapNhatIDSinhVien read by. Columns are made writable so grid edits and
                        ' ID values written later are accepted.
                        For i = 0 To tbl.Columns.Count - 1
                            cmbCot_ma.Items.Add(tbl.Columns(i).ColumnName)
                            cmbCot_sotien.Items.Add(tbl.Columns(i).ColumnName)
                            tbl.Columns(i).ReadOnly = False
                        Next

                    End If

                    Loader = True
                Catch ex As Exception
                    Loader = True
                    mdlMsg.Thongbao(ex.Message)
                End Try

            End If
            Me.Cursor = Cursors.Default
        End If

    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Needs a source font picked and a loaded grid; Convert_font works on the grid's bound table.
    ''' </summary>
    Private Sub cmdFontFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not cmbFont.Text = "" Then
            If Not grdViewBienLai.DataSource Is Nothing Then
                Me.Cursor = Cursors.WaitCursor
                Convert_font(cmbFont.Text, grdViewBienLai.DataSource)
                Me.Cursor = Cursors.Default
            Else
                Thongbao("Không có dữ liệu để chuyển đổi, bạn hãy mở file dữ liệu để chuyển đổi ")
            End If
        Else
            Thongbao("Bạn hãy chọn font chữ của file dữ liệu nguồn !")
            cmbFont.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Builds the default content: payment wording when optPhieu_thu is checked, refund wording
    ''' otherwise. The save uses it for rows without a Noi_dung value.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged
        If optPhieu_thu.Checked Then
            txtNoi_dung.Text = "Nộp tiền học phí, lệ phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
        Else
            txtNoi_dung.Text = "Hoàn trả tiền học phí, lệ phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
        End If
    End Sub

    ''' <summary>
    ''' Uses the same wording as the semester handler, so switching between receipt and refund keeps
    ''' the semester and year in the text.
    ''' </summary>
    Private Sub optPhieu_thu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPhieu_thu.CheckedChanged, optPhieu_chi.CheckedChanged
        If optPhieu_thu.Checked Then
            txtNoi_dung.Text = "Nộp tiền học phí, lệ phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
        Else
            txtNoi_dung.Text = "Hoàn trả tiền học phí, lệ phí học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
        End If
    End Sub

    ''' <summary>
    ''' Writes one receipt per row with a resolved student, then refreshes the import list and logs
    ''' the run; any exception stops the loop and is shown, leaving rows already written in place.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If Check_valid() = False Then Exit Sub
            Dim objBienLaiThuBLL As New BienLaiThu_BLL
            Dim objDsKhoanNopNienCheBLL As New DanhSachKhoanNopNienChe_BLL
            Dim dtKhoanThu As DataTable = grdViewBienLai.DataSource
            Dim update As Boolean = False
            Dim log As String = "Nhập khẩu dữ liệu biên lai từ Excel khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm ID sv: "
            Me.Cursor = Cursors.WaitCursor

            ' Adds or fills ID_sv and ID_lop on the grid's own table; rows with a blank code get 0
            ' and are skipped below.
            dtKhoanThu = CapNhatIDSinhVien(dtKhoanThu)
            Dim khoan As DataRowView = CType(cmbKhoan_thu.SelectedItem, DataRowView)
            Dim Loai_thu As Integer = If(CBool(khoan("Hoc_phi")), 1, If(CBool(khoan("Kinh_phi_DT")), 3, 2))

            ' Walks backwards so deleting an imported row never shifts the index of a row still to
            ' be visited.
            For i As Integer = dtKhoanThu.Rows.Count - 1 To 0 Step -1
                Dim objBienLai As New BienLaiThu
                Dim objBienlaiChiTiet As New BienLaiThuChiTiet
                Dim Gian_thu As Integer = cmbHinhthucThu.SelectedIndex
                If dtKhoanThu.Rows(i)("ID_sv") > 0 Then
                    ' Every resolved student ID goes into the log, whether or not the row ends up
                    ' imported.
                    log = log & dtKhoanThu.Rows(i)("ID_sv").ToString() & ", "
                    update = False
                    If dtKhoanThu.Columns.Contains("So_phieu_header") Then
                        objBienLai.So_phieu_header = dtKhoanThu.Rows(i)("So_phieu_header").ToString()
                    Else
                        objBienLai.So_phieu_header = ""
                    End If

                    If dtKhoanThu.Columns.Contains("So_phieu") Then
                        ' "125" gives 125; "A125", a blank cell or a missing column gives 0.
                        If IsNumeric(dtKhoanThu.Rows(i)("So_phieu").ToString()) Then
                            objBienLai.So_phieu = CInt(dtKhoanThu.Rows(i)("So_phieu").ToString())
                        Else
                            objBienLai.So_phieu = 0
                        End If

                    Else
                        objBienLai.So_phieu = 0
                    End If
                    objBienLai.ID_sv = CInt(dtKhoanThu.Rows(i)("ID_sv"))
                    objBienLai.ID_lop = CInt(dtKhoanThu.Rows(i)("ID_lop"))
                    objBienLai.Hoc_ky = cmbHoc_ky.SelectedValue
                    objBienLai.Nam_hoc = cmbNam_hoc.Text
                    If cmbDot.SelectedIndex >= 0 Then
                        objBienLai.Dot_thu = cmbDot.SelectedIndex + 1
                    Else
                        objBienLai.Dot_thu = 1
                    End If

                    objBienLai.Lan_thu = cmbLan_thu.SelectedIndex + 1
                    ' A missing column or a cell that is not a date falls back to the date picker.
                    If dtKhoanThu.Columns.Contains("Ngay_thu") Then
                        If IsDate(dtKhoanThu.Rows(i)("Ngay_thu").ToString()) Then
                            objBienLai.Ngay_thu = CDate(dtKhoanThu.Rows(i)("Ngay_thu").ToString())
                        Else
                            objBienLai.Ngay_thu = dtpNgay_thu.Value
                        End If
                    Else
                        objBienLai.Ngay_thu = dtpNgay_thu.Value
                    End If
                    If dtKhoanThu.Columns.Contains("Noi_dung") AndAlso dtKhoanThu.Rows(i)("Noi_dung").ToString() <> "" Then
                        objBienLai.Noi_dung = dtKhoanThu.Rows(i)("Noi_dung").ToString()
                    Else
                        objBienLai.Noi_dung = txtNoi_dung.Text
                    End If
                    ' The amount is read by the position chosen in cmbCot_sotien. A blank or
                    ' non-numeric cell leaves So_tien at 0, which rules out creating a new line
                    ' below.
                    If dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString() <> "" AndAlso IsNumeric(dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString()) Then
                        objBienLai.So_tien = dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex)
                        objBienLai.So_tien_chu() = ChuyenChu(objBienLai.So_tien)
                    Else
                        objBienLai.So_tien = 0
                    End If
                    If dtKhoanThu.Columns.Contains("Nguoi_thu") Then
                        objBienLai.Nguoi_thu = dtKhoanThu.Rows(i)("Nguoi_thu").ToString()
                    Else
                        objBienLai.Nguoi_thu = mdlCommon.gobjUser.FullName
                    End If

                    If dtKhoanThu.Columns.Contains("Ghi_chu") Then
                        objBienLai.Ghi_chu = dtKhoanThu.Rows(i)("Ghi_chu").ToString()
                    Else
                        objBienLai.Ghi_chu = "Nhập từ excel"
                    End If

                    objBienLai.Ngoai_te = cmbLoai_tien.Text
                    If optPhieu_thu.Checked Then
                        objBienLai.Thu_chi = 1
                    Else
                        objBienLai.Thu_chi = 0
                    End If
                    If cmbHinhthucThu.SelectedIndex = 0 Then
                        objBienLai.Gian_thu = 0
                    ElseIf cmbHinhthucThu.SelectedIndex = 1 Then
                        objBienLai.Gian_thu = 1
                    End If
                    objBienLai.Username = mdlCommon.gobjUser.UserName
                    ' The receipt kind follows the fee item: 1 tuition, 3 training fund, 2 other fees.
                    objBienLai.Loai_thu = Loai_thu
                    'Ngay_thu tu Den
                    If (mTu_ngay > objBienLai.Ngay_thu) Then
                        mTu_ngay = objBienLai.Ngay_thu
                    End If

                    If (mDen_ngay < objBienLai.Ngay_thu) Then
                        mDen_ngay = objBienLai.Ngay_thu
                    End If

                    ' An existing receipt is matched on student, semester, year, installment,
                    ' attempt, receipt/refund and receipt kind; its detail line is then matched on
                    ' fee item and installment.
                    Dim ID_bien_lai As Integer = objBienLaiThuBLL.getID_bien_lai(CInt(dtKhoanThu.Rows(i)("ID_sv")), CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbLan_thu.SelectedIndex + 1, objBienLai.Thu_chi, objBienLai.Loai_thu)
                    Dim ID_bien_lai_sub As Integer = objBienLaiThuBLL.getID_bien_lai_sub(ID_bien_lai, cmbKhoan_thu.SelectedValue, cmbDot.SelectedIndex + 1)
                    ' Both IDs found means the student already has a line for this fee item and
                    ' installment. It is rewritten only when overwrite is ticked; otherwise the
                    ' row is left untouched.
                    If ID_bien_lai_sub > 0 And ID_bien_lai > 0 Then
                        If chkGhiDeKhoanThu.Checked Then
                            objBienLaiThuBLL.Update_BienLaiThu(objBienLai, ID_bien_lai)

                            Dim obj As New BienLaiThuChiTiet
                            obj.ID_bien_lai = ID_bien_lai
                            obj.ID_thu_chi = cmbKhoan_thu.SelectedValue
                            obj.Dot = cmbDot.SelectedIndex + 1
                            obj.Thieu_thua_ky_truoc = 0
                            obj.So_tien_nop_ky = 0
                            obj.So_tien_da_nop = 0
                            ' The receipt's amount, 0 for a blank or non-numeric cell. CInt uses
                            ' banker's rounding: 1500.5 becomes 1500 and 1501.5 becomes 1502.
                            obj.So_tien_thuc_nop = CInt(objBienLai.So_tien)

                            objBienLaiThuBLL.Update_BienLaiThuChiTiet(obj, ID_bien_lai_sub)
                            update = True
                        End If

                    ElseIf objBienLai.So_tien > 0 Then

                        ' Merging adds the amount to the student's matching receipt instead of
                        ' creating a second one. Without merging, a new receipt is inserted even
                        ' when one exists, and its ID is used for the detail line.
                        If chkGopKhoanThu.Checked Then

                            If ID_bien_lai <= 0 Then
                                ID_bien_lai = objBienLaiThuBLL.Insert_BienLaiThu(objBienLai)
                            Else

                                Dim dt As DataTable = objBienLaiThuBLL.Load_BienLaiThu(ID_bien_lai)
                                If dt.Rows.Count > 0 Then
                                    objBienLai = New BienLaiThu()
                                    ' The stored receipt replaces the one built from the row, so
                                    ' only its total and amount-in-words change; date, note and
                                    ' collector from the sheet are not applied. Example: stored
                                    ' 1,000,000 plus a cell of 500,000 gives 1,500,000.
                                    objBienLai = objBienLaiThuBLL.Converting(dt.Rows(0))
                                    If dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString() <> "" AndAlso IsNumeric(dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString()) Then
                                        objBienLai.So_tien += dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex)
                                        objBienLai.So_tien_chu() = ChuyenChu(objBienLai.So_tien)
                                    End If

                                    objBienLaiThuBLL.Update_BienLaiThu(objBienLai, ID_bien_lai)
                                    update = True
                                End If
                            End If

                        Else
                            ID_bien_lai = objBienLaiThuBLL.Insert_BienLaiThu(objBienLai)
                            update = True
                        End If

                        ' Linked to whichever receipt ID was found or just inserted; its paid
                        ' amount is the cell value passed through CInt.
                        Dim obj As New BienLaiThuChiTiet
                        obj.ID_bien_lai = ID_bien_lai
                        obj.ID_thu_chi = cmbKhoan_thu.SelectedValue
                        obj.Dot = cmbDot.SelectedIndex + 1
                        obj.Thieu_thua_ky_truoc = 0
                        obj.So_tien_nop_ky = 0
                        obj.So_tien_da_nop = 0
                        If dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString() <> "" AndAlso IsNumeric(dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex).ToString()) Then
                            obj.So_tien_thuc_nop = CInt(dtKhoanThu.Rows(i)(cmbCot_sotien.SelectedIndex))
                        Else
                            objBienLai.So_tien = 0
                        End If

                        objBienLaiThuBLL.Insert_BienLaiThuChiTiet(obj)

                    End If
                    ' Only rows that were written (overwritten ones too) are removed. After
                    ' AcceptChanges the grid keeps the rows that were not imported: no student
                    ' found, zero or non-numeric amount, or an existing fee line left alone
                    ' because overwrite was off.
                    If update Then dtKhoanThu.Rows(i).Delete()
                End If
            Next
            ' Commits the deletions so the grid keeps only rows not yet imported.
            dtKhoanThu.AcceptChanges()
            Load_BienLai()
            SaveLog(LoaiSuKien.Them, log)
            Me.Cursor = Cursors.Default
            Thongbao("Đã nhập khẩu dữ liệu biên lai thành công !")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Works through the rows currently visible in the import grid, that is, after Load_BienLai's
    ''' filter.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click

        Try
            Dim dt As DataView = grdViewBienLaiImport.DataSource

            Dim objBienLaiThuBLL As New BienLaiThu_BLL
            Dim log As String = "Nhập khẩu dữ liệu từ Excel Xóa khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm ID_bien_lai: "
            Me.Cursor = Cursors.WaitCursor
            For i As Integer = 0 To dt.Count - 1
                ' Only receipts for which CheckID_bien_lai_sub returns False are passed to
                ' Update_BienLaiThu_HuyPhieu, with the user name and a fixed reason. Only those
                ' IDs go into the log; the rest are left as they are.
                If objBienLaiThuBLL.CheckID_bien_lai_sub(dt(i)("ID_bien_lai")) = False Then
                    objBienLaiThuBLL.Update_BienLaiThu_HuyPhieu(dt(i)("ID_bien_lai"), mdlCommon.gobjUser.UserName, "Hủy phiếu do import excel bị sai")
                    log = log & dt(i)("ID_bien_lai").ToString() & ", "
                End If

            Next
            Load_BienLai()
            SaveLog(LoaiSuKien.Xoa, log)
            Me.Cursor = Cursors.Default
            Thongbao("Đã hủy dữ liệu nhập khẩu thành công !")
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches receipts for the classes checked in trvLop within mTu_ngay to mDen_ngay, then
    ''' narrows them with a RowFilter. It does nothing before Load finishes.
    ''' </summary>
    Private Sub Load_BienLai()
        If Not Loader Then Exit Sub
        Dim objBienLaiThuBLL As New BienLaiThu_BLL
        Dim dtBienLaiImport As DataView = objBienLaiThuBLL.Load_BienLaiThu_List(Me.trvLop.ID_lop_list, mTu_ngay, mDen_ngay).DefaultView
        ' Starts from "1=1" so each condition can be appended with AND. Example: attempt index 0,
        ' semester 2 and Phieu_thu checked give "1=1 AND Lan_thu=1 AND Hoc_ky=2 AND Nam_hoc='…'
        ' AND Thu_chi=1", plus a Gian_thu term.
        Dim strWhere As String = "1=1"
        If cmbLan_thu.SelectedIndex >= 0 Then
            strWhere &= " AND Lan_thu=" & (cmbLan_thu.SelectedIndex + 1).ToString()
        End If
        ' A semester value of 0 or less adds no semester condition.
        If cmbHoc_ky.SelectedValue > 0 Then
            strWhere &= " AND Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString()
        End If
        If cmbNam_hoc.Text <> "" Then
            strWhere &= " AND Nam_hoc='" & cmbNam_hoc.Text & "'"
        End If

        If optPhieu_thu.Checked Then
            strWhere &= " AND Thu_chi=1"
        Else
            strWhere &= " AND Thu_chi=0"
        End If
        If cmbHinhthucThu.SelectedIndex = 0 Then
            strWhere &= " AND Gian_thu=0"
        ElseIf cmbHinhthucThu.SelectedIndex = 1 Then
            strWhere &= " AND Gian_thu=1"
        End If
        dtBienLaiImport.RowFilter = strWhere
        grdViewBienLaiImport.DataSource = dtBienLaiImport
    End Sub

    ''' <summary>
    ''' ID columns are added only when ID_sv is absent, so a later save on the same table reuses
    ''' them. Each code is read by the cmbCot_ma position and passed as text to getID_sv, and the
    ''' class comes from getID_lop on that student ID. The table is changed in place and returned.
    ''' </summary>
    Private Function CapNhatIDSinhVien(ByRef dtKhoanThu As DataTable) As DataTable
        Dim objBienLaiBLL As New BienLaiThu_BLL
        Dim ID_sv, ID_lop As Integer
        ID_sv = 0
        ID_lop = 0
        If Not dtKhoanThu.Columns.Contains("ID_sv") Then
            dtKhoanThu.Columns.Add("ID_sv", GetType(Integer))
            dtKhoanThu.Columns.Add("ID_lop", GetType(Integer))

        End If

        For i As Integer = 0 To dtKhoanThu.Rows.Count - 1
            If Not dtKhoanThu.Rows(i)(cmbCot_ma.SelectedIndex).ToString().Trim() = "" Then
                ID_sv = objBienLaiBLL.getID_sv(dtKhoanThu.Rows(i)(cmbCot_ma.SelectedIndex).ToString())
                ID_lop = objBienLaiBLL.getID_lop(ID_sv)
            Else
                ID_sv = 0
                ID_lop = 0
            End If

            dtKhoanThu.Rows(i)("ID_sv") = ID_sv
            dtKhoanThu.Rows(i)("ID_lop") = ID_lop
        Next
        Return dtKhoanThu
    End Function

    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            ' The receipts' own list: it carries the Hoc_phi / Kinh_phi_DT flags that set Loai_thu.
            Dim dt As DataTable = New BienLaiThu_BLL().Load_DanhMucLoaiThuChi_List()
            FillCombo(cmbKhoan_thu, dt)
            ' Picks the first fee item when the list is not empty.
            If cmbKhoan_thu.Items.Count > 0 Then cmbKhoan_thu.SelectedIndex = 0
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Marks every failing field, focuses the first in check order, beeps and shows one message.
    ''' Disposing the provider first drops marks from an earlier attempt.
    ''' </summary>
    Private Function Check_valid() As Boolean
        Dim ctl As Control = Nothing
        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()
        If cmbHoc_ky.SelectedIndex < 0 Then
            mdlCommon.SetErrPro(cmbHoc_ky, ErrorProvider1, "Bạn phải chọn học kỳ", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbHoc_ky
        End If
        If cmbNam_hoc.SelectedIndex < 0 Then
            SetErrPro(cmbNam_hoc, ErrorProvider1, "Bạn phải chọn năm học", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbNam_hoc
        End If

        If cmbLan_thu.SelectedIndex < 0 Then
            SetErrPro(cmbLan_thu, ErrorProvider1, "Bạn phải chọn lần thu", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbLan_thu
        End If

        If cmbKhoan_thu.SelectedIndex < 0 Then
            SetErrPro(cmbKhoan_thu, ErrorProvider1, "Bạn phải chọn khoản thu", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbKhoan_thu
        End If

        If cmbHinhthucThu.SelectedIndex < 0 Then
            SetErrPro(cmbHinhthucThu, ErrorProvider1, "Bạn phải chọn hình thức thu", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbHinhthucThu
        End If

        If cmbLoai_tien.SelectedIndex < 0 Then
            SetErrPro(cmbLoai_tien, ErrorProvider1, "Bạn phải chọn loại tiền", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbLoai_tien
        End If

        If cmbChonFile.SelectedIndex < 0 Then
            SetErrPro(cmbChonFile, ErrorProvider1, "Bạn phải chọn Sheet ", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbChonFile
        End If
        If cmbCot_ma.SelectedIndex < 0 Then
            SetErrPro(cmbCot_ma, ErrorProvider1, "Bạn phải chọn cột mã", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbCot_ma
        End If
        If cmbCot_sotien.SelectedIndex < 0 Then
            SetErrPro(cmbCot_sotien, ErrorProvider1, "Bạn phải chọn cột tiền", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbCot_sotien
        End If

        ' Rejects choosing the same column for code and amount; the Trim test stops two empty
        ' selections from matching here.
        If cmbCot_ma.Text.Trim <> "" And cmbCot_ma.Text = cmbCot_sotien.Text Then
            SetErrPro(cmbCot_ma, ErrorProvider1, "Cột mã và cột tiền không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            SetErrPro(cmbCot_sotien, ErrorProvider1, "Cột mã và cột tiền không được trùng nhau", ErrorIconAlignment.MiddleLeft)
            If ctl Is Nothing Then ctl = cmbCot_ma
        End If

        If ctl Is Nothing Then
            Check_valid = True
        Else
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical)
            Check_valid = False
            ctl.Focus()
        End If
    End Function


    ''' <summary>
    ''' True only when both tables are present, have the same row count, and hold equal ID_mon
    ''' values row by row in the same order. Example: 5,7,9 against 5,7,9 is True, but against 5,9,7
    ''' it is False. Nothing, or any exception, gives False, and an exception's message is shown
    ''' first.
    ''' </summary>
    Private Function CompareData(ByVal dt As DataTable, ByVal dt1 As DataTable) As Boolean
        Try
            If dt Is Nothing Or dt1 Is Nothing Then Return False

            If Not dt.Rows.Count = dt1.Rows.Count Then Return False

            For i As Integer = 0 To dt.Rows.Count - 1

                If dt.Rows(i)("ID_mon") <> dt1.Rows(i)("ID_mon") Then
                    Return False
                End If
            Next

            Return True
        Catch ex As Exception
            Thongbao(ex.Message)
            Return False
        End Try
    End Function
End Class
