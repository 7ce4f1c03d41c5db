' Lists receipt rows for a date range and the classes chosen in HeKhoaKhoaLop1, narrows them with
' a DataView row filter built from the form's controls, and shows them in grdViewBienLai. The Load
' handler fills the combos and default dates and sets Loader last, and Load_BienLai runs only once
' Loader is set. The DataView bound to the grid is the state every other handler shares: cancel,
' view, print and export read it, chkAll and bulk printing use its added Chon column, and cmdSave
' sends edited rows back through the clsBL field.
Imports System.Windows.Forms
Imports GarviLin.BLL.Business
Imports System.Drawing.Printing
Imports GarviLin.UniLibrary
Imports GarviLin.Entity


Public Class frmBienLaiThuNganHangList
    ''' <summary>
    ''' Stays False until the Load handler finishes, so Load_BienLai and the tree-selection handler
    ''' do nothing during initialization.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Created in Load_BienLai and reused by cmdSave_Click; the grid's view is assigned only in
    ''' Load_BienLai, right after this field is created.
    ''' </summary>
    Dim clsBL As BienLaiThu_BLL
    Private Sub LoadComboBox()
        Try
            Dim objKH As DanhMuc_BLL = New DanhMuc_BLL()
            Dim dt As DataTable = New DataTable()
            Add_Hocky(cmbHoc_ky)
            ' A cleared selection makes Load_BienLai skip the Hoc_ky clause and cmdPrint_Click
            ' leave the term out of the title.
            cmbHoc_ky.SelectedIndex = -1
            Add_Namhoc(cmbNam_hoc)
            ' An empty year box skips the Nam_hoc clause and the year part of the print title.
            cmbNam_hoc.SelectedIndex = -1
            cmbNam_hoc.SelectedIndex = -1
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    'Load dữ liệu lên grid
    Private Sub Load_BienLai()
        Try
            Dim strID_lop As String
            Dim tongThu, tongTienUSD As Double

            ' The date check runs only after Load has set Loader, so nothing is queried while the
            ' form is still being built.
            If Loader Then
                If dtpTu_ngay.Checked And dtpDen_ngay.Checked Then
                    clsBL = New BienLaiThu_BLL
                    Dim dv As DataView
                    Dim strFilter As String
                    strID_lop = ""

                    ' The class list is extended with a trailing 0, so "12,15" becomes "12,15,0"
                    ' and an empty list becomes "0".
                    strID_lop = HeKhoaKhoaLop1.ID_lop_list

                    If strID_lop <> "" Then
                        strID_lop = strID_lop + ",0"
                    Else
                        strID_lop = strID_lop + "0"
                    End If

                    ' Beyond 4000 characters, or when ID_he, ID_khoa and Khoa_hoc are all 0, an
                    ' empty string is passed instead of the list.
                    If (strID_lop.Length > 4000) Or (HeKhoaKhoaLop1.ID_he = 0 And HeKhoaKhoaLop1.ID_khoa = 0 And HeKhoaKhoaLop1.Khoa_hoc = 0) Then
                        strID_lop = ""
                    End If
                    dv = clsBL.Load_BienLaiThu_List(strID_lop, dtpTu_ngay.Value, dtpDen_ngay.Value).DefaultView
                    ' Rows that already exist get DBNull in the added Chon column until they are
                    ' ticked; an earlier call may already have added the column.
                    If Not dv.Table.Columns.Contains("Chon") Then dv.Table.Columns.Add("Chon", GetType(Boolean))
                    ' The "1=1" seed lets each clause start with " AND ". For example, term 2 with
                    ' unprinted rows, live receipts and no other inputs gives "1=1 AND Hoc_ky=2
                    ' AND Printed=0 AND Huy_phieu=0 AND Thu_chi=1 AND Gian_thu=1".
                    strFilter = "1=1"
                    If cmbHoc_ky.SelectedValue > 0 Then
                        strFilter = strFilter & " AND Hoc_ky=" & Me.cmbHoc_ky.SelectedValue.ToString
                    End If
                    If cmbNam_hoc.Text <> "" Then
                        strFilter = strFilter & " AND Nam_hoc='" & Me.cmbNam_hoc.Text & "'"
                    End If
                    If chkChuaInPhieu.Checked Then
                        strFilter = strFilter & " AND Printed=0"
                    End If
                    ' Huy_phieu and Thu_chi are always pinned to one value, so cancelled and live
                    ' rows, or receipts and payments, never show together.
                    If Me.chkPhieu_huy.Checked Then
                        strFilter = strFilter & " AND Huy_phieu=1"
                    Else
                        strFilter = strFilter & " AND Huy_phieu=0"
                    End If

                    If optPhieu_thu.Checked Then
                        strFilter = strFilter & " AND Thu_chi=1"
                    Else
                        strFilter = strFilter & " AND Thu_chi=0"
                    End If
                    strFilter &= " AND Gian_thu=1"
                    If Me.cmbNganHang.Text <> "" Then
                        strFilter = strFilter & " AND Nguoi_thu='" & Me.cmbNganHang.Text & "'"
                    End If
                    If Me.txtMa_sv.Text <> "" Then
                        strFilter = strFilter & " AND Ma_sv='" & Me.txtMa_sv.Text & "'"
                    End If
                    If Me.txtMa_don_hang.Text <> "" Then
                        ' Order codes are text (banks' codes hold letters too): quoted.
                        strFilter = strFilter & " AND Ma_don_hang='" & Me.txtMa_don_hang.Text.Replace("'", "''") & "'"
                    End If
                    ' The grid binds to this filtered view, so the count label and the totals
                    ' below cover only the rows that pass the filter.
                    dv.RowFilter = strFilter
                    grdViewBienLai.DataSource = dv
                    Me.lblSo_phieu.Text = CStr(dv.Count)
                    ' So_tien is summed into separate VND and other-currency totals by Ngoai_te.
                    ' Only the VND total is displayed.
                    For i As Integer = 0 To dv.Count - 1
                        If dv(i)("Ngoai_te") = "VND" Then
                            tongThu = tongThu + dv(i)("So_tien")
                        Else
                            tongTienUSD = tongTienUSD + dv(i)("So_tien")
                        End If
                    Next
                    ' The "###,###" format turns 1500000 into "1,500,000" and turns a zero total
                    ' into an empty label.
                    Me.lblVND.Text = Format(tongThu, "###,###")
                Else
                    ' Shown when either date picker is unchecked; the grid keeps whatever it
                    ' showed before.
                    Thongbao("Bạn phải chọn từ ngày, đến ngày để liệt kê phiếu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
    ''' <summary>
    ''' Marks one receipt printed under the given number header and number, through
    ''' Update_BienLaiThu_NganHang. Called once for each ticked row during bulk printing.
    ''' </summary>
    Private Sub CapNhatThongTinInPhieu(ByVal ID_bien_lai As Integer, ByVal So_phieu_header As String, ByVal So_phieu As Integer, ByVal ID_sv As Integer)
        Dim clsBienLaiThu_BLL As New BienLaiThu_BLL
        Dim objBienLai As New Entity.BienLaiThu
        objBienLai.ID_bien_lai = ID_bien_lai
        objBienLai.So_phieu_header = So_phieu_header
        objBienLai.So_phieu = So_phieu
        objBienLai.Printed = True
        clsBienLaiThu_BLL.Update_BienLaiThu_NganHang(objBienLai, ID_bien_lai)
    End Sub

    'Convert sang ngày so sánhg
    Private Function ConvertDateSearch(ByVal d As Date) As String
        Dim str As String
        ' Joins the year with a zero-padded month and day, so month 3 becomes "03" and day 5
        ' becomes "05", giving a fixed-width yyyyMMdd string.
        str = Year(d).ToString & IIf(Month(d).ToString.Length = 1, "0" & Month(d).ToString, Month(d).ToString) & IIf(DateAndTime.Day(d).ToString.Length = 1, "0" & DateAndTime.Day(d).ToString, DateAndTime.Day(d).ToString)
        Return str
    End Function

    ''' <summary>
    ''' Order matters: combos, class tree, grid layout, access rights and the default last-30-days
    ''' range are all set before Loader turns True, so events raised while setting them do not
    ''' trigger a load.
    ''' </summary>
    Private Sub frmBienLaiThuList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox()
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        'Format dạng lưới
        SetUpDataGridView(grdViewBienLai)

        SetQuyenTruyCap(Nothing, cmdInPhieu, cmdInPhieu, cmdInPhieu)

        Me.dtpTu_ngay.Value = Now.AddDays(-30)
        Me.dtpDen_ngay.Value = Now
        Loader = True
    End Sub

    Private Sub frmBienLaiThuList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' The gradient runs vertically, at 90 degrees, across the whole client size. The brush is
        ' disposed after each paint.
        Dim myBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(myBrush, 0, 0, Me.Width, Me.Height)
        myBrush.Dispose()
    End Sub


    Private Sub frmBienLaiThuList_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The Delete key is passed to HandleCombo_Delkey with the whole form.
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Picking another node in the class tree clears the grid, so results for the old selection are
    ''' not left on screen; the user must press List again.
    ''' </summary>
    Private Sub HeKhoaKhoaLop1_TreeNodeSelected_() Handles HeKhoaKhoaLop1.HeKhoaKhoaChuyenNganhLop_Selected_
        Try

            If Loader = True Then
                grdViewBienLai.DataSource = Nothing
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click

        Try

            ' Load_BienLai catches its own errors, so this outer handler only covers failures
            ' outside it.
            Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Try
            ' Stops unless the user answers Yes.
            If Thongbao("Bạn có muốn hủy phiếu không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim clsBL As BienLaiThu_BLL = New BienLaiThu_BLL()
            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)
            If Not (grdViewBienLai.CurrentRow Is Nothing) Then
                Dim So_phieu As Integer
                Dim LyDo As String
                ' Single quotes are doubled before trimming and truncation, so the 100-character
                ' limit counts the doubled quotes.
                LyDo = InputBox("Bạn hãy nhập lý do huỷ phiếu:", "Lý do huỷ phiếu", "").Replace("'", "''").Trim
                ' No reason (the box dismissed) cancels nothing.
                If LyDo = "" Then Exit Sub
                If LyDo <> "" Then
                    If LyDo.Length > 100 Then
                        LyDo = Mid(LyDo, 1, 100)
                    End If

                End If
                ' The grid row index is used as the view position because the grid is bound
                ' directly to this view; the ID_bien_lai read here is what gets cancelled.
                So_phieu = dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")

                ' The cancellation is recorded under the logged-in user's UserName together with
                ' the reason.
                clsBL.Update_BienLaiThu_HuyPhieu(So_phieu, gobjUser.UserName, LyDo)
                Dim strLog As String
                strLog = ""
                strLog = "Hủy biên lai, số phiếu: " + dv(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString()
                mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, strLog)
                ' Reloading with the Huy_phieu=0 filter drops the cancelled row from the list,
                ' unless the cancelled-rows box is ticked.
                Load_BienLai()
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try

            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)

            Me.Cursor = Cursors.WaitCursor

            Dim sTitle As String = ""
            Dim sUnit As String = ""
            Dim subTitle As String = ""
            Dim subTitleRight As String = ""
            ' The title follows the receipt/payment option, then appends the term and year only
            ' when a combo item is selected.
            If optPhieu_thu.Checked Then
                sTitle = "DANH SÁCH BIÊN LAI THU"
            Else
                sTitle = "DANH SÁCH BIÊN LAI CHI"
            End If

            If cmbHoc_ky.SelectedIndex >= 0 Then
                sTitle = sTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                sTitle = sTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            sUnit = HeKhoaKhoaLop1.Tieu_de
            ' The date part of the subtitle is added only for checked pickers and uses the
            ' pickers' display text.
            If dtpTu_ngay.Checked Then
                subTitle = subTitle & "từ ngày " & dtpTu_ngay.Text
            End If
            If dtpDen_ngay.Checked Then subTitle = subTitle & " đến ngày " & dtpDen_ngay.Text

            Dim frm As New frmReportView()
            ' Passes the currently filtered view, so the report holds exactly the rows shown in
            ' the grid.
            frm.ShowDialog("BienLaiThuDanhSachChiTiet", dv, sTitle, sUnit, subTitle, "", False)
            frm.Dispose()


            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try

            ' Without a loaded list there is nothing to export, so a message is shown instead.
            If grdViewBienLai.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim exptoEcel As ExportToExcel = New ExportToExcel()
            exptoEcel.ExportFromDataGridViewToExcel(grdViewBienLai, Nothing, 1, 1, "Times New Roman", 12)

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdXemBienLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXemBienLai.Click
        Try
            Dim ID_bien_lai As Integer = -1
            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim ID_sv As Integer
            ' Loai_thu is the receipt kind (0..8), not a flag.
            Dim Loai_thu As Integer
            Dim Thu_chi As Boolean
            Dim Nhap_hoc As Boolean
            ' The current row decides the form: receipts (Thu_chi True) open frmBienLaiThu with
            ' kind and Nhap_hoc, and payments open frmBienLaiChi with only the IDs.
            If grdViewBienLai.CurrentRow Is Nothing = False Then
                ID_bien_lai = dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")
                ID_sv = dv(grdViewBienLai.CurrentRow.Index)("ID_sv")
                Thu_chi = dv(grdViewBienLai.CurrentRow.Index)("Thu_chi")
                Loai_thu = dv(grdViewBienLai.CurrentRow.Index)("Loai_thu")
                Nhap_hoc = dv(grdViewBienLai.CurrentRow.Index)("Nhap_hoc")

                If Thu_chi = True Then
                    Dim frm As New frmBienLaiThu()
                    frm.ShowDialog(ID_bien_lai, ID_sv, Loai_thu, Nhap_hoc)
                    frm.Dispose()
                Else
                    Dim frm As New frmBienLaiChi()
                    frm.ShowDialog(ID_bien_lai, ID_sv)
                    frm.Dispose()
                End If

            Else
                Thongbao("Bạn phải chọn biên lai để xem !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves three menu items, so the sender must be a ToolStripMenuItem. The item
    ''' name picks the mode: cmdInHocPhi gives 1, cmdInLePhi gives 2, cmdInKinhphi gives 3, and any
    ''' other name keeps 1.
    ''' </summary>
    Private Sub cmdInPhieu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInHocPhi.Click, cmdInKinhphi.Click, cmdInLePhi.Click
        Try
            Dim clsBienLaiThu_BLL As New BienLaiThu_BLL
            Dim clsThamSo As New ThamSoHeThong_BLL
            Dim frm As New frmBienLaiThu
            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)

            Dim chk_in_theo_so_phieu_user As Boolean = False
            Dim So_phieu_header As String = ""
            Dim tsmCoHienThi As System.Windows.Forms.ToolStripMenuItem = CType(sender, System.Windows.Forms.ToolStripMenuItem)
            Dim mode As Integer = 1
            If tsmCoHienThi.Name = "cmdInHocPhi" Then
                mode = 1
            ElseIf tsmCoHienThi.Name = "cmdInKinhphi" Then
                mode = 3
            ElseIf tsmCoHienThi.Name = "cmdInLePhi" Then
                mode = 2
            End If

            ' Per-user numbering is turned on only when the system parameter reads exactly "1".
            If clsThamSo.Doc_tham_so("So_phieu_theo_user") = "1" Then
                chk_in_theo_so_phieu_user = True
            End If


            Dim So_phieu As Integer
            ' Opening the form with ID 0 yields the number header, and getSo_phieu_thu then
            ' returns the first number; it passes through the text box and must parse as an
            ' Integer.
            frm.ShowDialogInBienLai(0, mode, chk_in_theo_so_phieu_user)
            So_phieu_header = CStr(frm.So_phieu_header(0))
            txtSo_bien_lai_in.Text = clsBienLaiThu_BLL.getSo_phieu_thu(So_phieu_header, 0, mode, chk_in_theo_so_phieu_user, gobjUser.FullName, gobjUser.UserName)
            So_phieu = CInt(txtSo_bien_lai_in.Text)
            ' Each ticked row, in view order, gets the next number, is saved as printed, is loaded
            ' into the same frm instance and is printed through its print handler. Starting at
            ' 120, three ticked rows get 120, 121 and 122.
            For i As Integer = 0 To dv.Count - 1
                ' Rows never ticked hold DBNull in Chon.
                If Not IsDBNull(dv(i)("Chon")) AndAlso CBool(dv(i)("Chon")) Then

                    CapNhatThongTinInPhieu(dv(i)("ID_bien_lai"), So_phieu_header, So_phieu, dv(i)("ID_sv"))
                    frm.ShowDialogInBienLai(dv(i)("ID_bien_lai"), mode, chk_in_theo_so_phieu_user)
                    frm.chkPrint.Checked = True
                    frm.cmdPrint_Click(Nothing, Nothing)
                    So_phieu = So_phieu + 1
                End If
            Next
            Thongbao("Đã in biên lai thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)
            ' Only rows visible through the current filter are ticked or unticked; rows it hides
            ' keep their Chon value.
            For i As Integer = 0 To dv.Count - 1
                dv(i)("Chon") = chkAll.Checked
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdGachNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGachNo.Click
        ' Opens the frmBienLaiThuNganHangGachNo dialog modally and disposes it when the dialog
        ' closes.
        Dim frm As frmBienLaiThuNganHangGachNo = New frmBienLaiThuNganHangGachNo()
        frm.ShowDialog()
        frm.Dispose()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)
        Dim count As Integer = 0
        If dv Is Nothing Then
            Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        ' Focus moves off the grid so a cell still being edited is committed before the row states
        ' are read.
        Me.lblSo_phieu.Focus()

        Dim str As String = "Gạch nợ giao dịch ngân hàng thủ công, bao gồm các ID_bien_lai là "
        For i As Integer = 0 To dv.Count - 1
            ' Any edit marks a row Modified, including ticking Chon, and each such row sends its
            ' Hoc_ky and Nam_hoc back.
            If dv(i).Row.RowState = DataRowState.Modified Then
                clsBL.Update_BienLaiThu_NganHang_HocKy(dv(i)("ID_bien_lai"), dv(i)("Hoc_ky"), dv(i)("Nam_hoc"))
                ' Rows with IDs 7 and 9 make the log text end in "7, 9, ".
                str &= dv(i)("ID_bien_lai").ToString() & ", "
                count += 1

            End If
        Next
        ' The log entry and the success count are written only when at least one row was sent.
        If count > 0 Then
            mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Sua, str)
            Thongbao("Đã cập nhật " + count.ToString() + " sinh viên thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Else
            Thongbao("Không có sinh viên nào sửa học kỳ, năm học !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub

End Class
