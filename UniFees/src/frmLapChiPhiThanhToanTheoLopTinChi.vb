' Loads the credit classes of one registration term for the level, faculty, intake and major
' picked in HeKhoaKhoaLop1, narrows them by enrolment status, and computes and saves what each
' class costs and what each student pays. cmdThongKe puts a DataView in the grid, and Fillter then
' sets its RowFilter. Saving, Excel export and printing all read that same grid source, so they
' act on the rows the current filter shows. Load fills the term combo and the selector before any
' button is used.
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary
Imports GarviLin.Entity

Public Class frmLapChiPhiThanhToanTheoLopTinChi
    ''' <summary>
    ''' Set True as the last step of Load, after the combo, selector, grid and access rights are
    ''' ready.
    ''' </summary>
    Dim Loader As Boolean = False
    Dim mID_he As Integer = 0, mID_khoa As Integer = 0, mKhoa_hoc As Integer = 0, mID_chuyen_nganh As Integer = 0

    Private Sub LoadComboBox()
        Try
            Dim HocKyDangKybll As New HocKyDangKy_BLL
            ' The term list comes from the business layer, and FillCombo binds it as the combo's
            ' items.
            mdlCommon.FillCombo(Me.cmbKy_dang_ky, HocKyDangKybll.DanhMucHocKyDangKy())
            ' With no registration term yet there is nothing to choose (SelectedIndex 0 would throw).
            If Me.cmbKy_dang_ky.Items.Count > 0 Then Me.cmbKy_dang_ky.SelectedIndex = 0 'Chọn đăng ký chính


        Catch ex As Exception
            ' Load errors are shown in a message box and not rethrown, so the form still opens
            ' with an empty combo.
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the grid view's RowFilter from the option buttons, then shows the visible row
    ''' count. Nothing happens until cmdThongKe has bound a DataView.
    ''' </summary>
    Public Sub Fillter()
        Dim dv As DataView = grdLopTinChi.DataSource
        If Not dv Is Nothing Then
            Dim str As String = "1=1"

            'Lop du
            If optLopDu.Checked = True Then
                ' IsNull treats a missing count as 0. With So_sv_min 20 and a null So_sv_dang_ky,
                ' 0 < 20, so the class shows under the short option and not this one.
                dv.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)>=So_sv_min"
            ElseIf optLopThieu.Checked = True Then
                dv.RowFilter = "Huy_lop=0 AND IsNull(So_sv_dang_ky,0)<So_sv_min"
            ElseIf optLopHuy.Checked = True Then
                dv.RowFilter = "Huy_lop=1"
            Else
                dv.RowFilter = "1=1 And Huy_lop=0 "

            End If

            ' str is always "1=1", so this AND clause keeps the same rows.
            dv.RowFilter = dv.RowFilter + " AND " + str

            'Hiển thị số lượng lớp tín chỉ
            lblTong_so_lop_tc.Text = dv.Count
        End If


    End Sub

    Private Sub frmLapChiPhiThanhToanTheoLopTinChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub

#Region " SCREEN LOADS "

    Private Sub frmLapChiPhiThanhToanTheoLopTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combo and selector must be filled before the grid is set up and access rights are
        ' applied to the save button.
        LoadComboBox()
        Me.HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        mdlCommon.SetUpDataGridView(grdLopTinChi)
        mdlCommon.SetQuyenTruyCap(Nothing, Nothing, cmdLuuSoTien, Nothing)
        Loader = True

    End Sub

    Private Sub frmLapChiPhiThanhToanTheoLopTinChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim br As Brush
        Dim rec As New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 degrees runs the gradient from top (gBgColor1) to bottom (gBgColor2).
        br = New Drawing2D.LinearGradientBrush(rec, mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        ' The brush holds a GDI resource, so it is released after each paint.
        br.Dispose()
    End Sub

#End Region


    ''' <summary>
    ''' CheckedChanged fires for the button being cleared and for the one being set, so Fillter runs
    ''' twice per switch. It rebuilds the filter from scratch, so the result is the same.
    ''' </summary>
    Private Sub optLop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optTatca.CheckedChanged, optLopThieu.CheckedChanged, optLopHuy.CheckedChanged, optLopDu.CheckedChanged
        Fillter()
    End Sub

    ''' <summary>
    ''' The filter reads only the option buttons. A new selector choice changes the loaded rows only
    ''' on the next cmdThongKe, and this call just reapplies the status filter.
    ''' </summary>
    Private Sub HeKhoaKhoaLop1Changed() Handles HeKhoaKhoaLop1.HeKhoaKhoaChuyenNganhLop_Selected_
        Fillter()
    End Sub
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdThongKe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdThongKe.Click
        Try
            ' A SelectedValue of 0 means no real term is chosen.
            If cmbKy_dang_ky.SelectedValue = 0 Then
                mdlMsg.Thongbao("Hãy chọn học kỳ và năm học cần thống kê sinh viên đăng ký theo lớp tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Me.Cursor = Cursors.WaitCursor

                Dim LopTinChibll As New LopTinChi_BLL(0)


                ' The term and the selector's five IDs go to the query. The table's DefaultView is
                ' bound so RowFilter can narrow it later.
                Dim dv As DataView = LopTinChibll.Load_LopSVDangKyTinChi(cmbKy_dang_ky.SelectedValue, HeKhoaKhoaLop1.ID_he, HeKhoaKhoaLop1.ID_khoa, HeKhoaKhoaLop1.Khoa_hoc, HeKhoaKhoaLop1.ID_nganh, HeKhoaKhoaLop1.ID_chuyen_nganh).DefaultView
                grdLopTinChi.DataSource = dv
                ' The status option already chosen is applied at once to the fresh data.
                Fillter()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default

            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdLuuSoTien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuuSoTien.Click
        Try
            Dim dlBll As New LopTinChi_BLL
            Dim dv As DataView = CType(grdLopTinChi.DataSource, DataView)
            Dim count As Integer = 0
            ' A DataView enumerates only rows passing its RowFilter, so classes hidden by the
            ' current option are neither priced nor saved.
            For i As Integer = 0 To dv.Count - 1
                ' Pricing needs a per-period price that is present, numeric and above 0. Any other
                ' value sends zeros to the database.
                If Not dv(i)("Don_gia_tiet").ToString() = "" AndAlso IsNumeric(dv.Item(i).Item("Don_gia_tiet").ToString()) AndAlso CInt(dv(i)("Don_gia_tiet").ToString()) > 0 Then
                    ' Class cost = per-period price × total periods, for example 50000 × 45 =
                    ' 2250000.
                    dv.Item(i).Item("So_tien_lop_tin_chi") = dv.Item(i).Item("Don_gia_tiet") * dv.Item(i).Item("Tong_so_tiet")
                    If Not dv(i)("So_sv_dang_ky").ToString() = "" AndAlso Not dv(i)("So_tien_lop_tin_chi").ToString() = "" AndAlso dv.Item(i).Item("So_sv_dang_ky") > 0 AndAlso dv.Item(i).Item("So_tien_lop_tin_chi") > 0 Then
                        ' The student share is the class cost spread over registered students, for
                        ' example 2250000 / 30 = 75000. With 7 students it is 321428.57…
                        dv.Item(i).Item("Don_gia_nop_sv") = dv.Item(i).Item("So_tien_lop_tin_chi") / dv.Item(i).Item("So_sv_dang_ky")
                    Else
                        ' No registered student: there is no share to charge (an old share is not kept).
                        dv.Item(i).Item("Don_gia_nop_sv") = 0
                    End If

                    ' CInt rounds each value to a whole number, so a fractional share such as
                    ' 321428.57 is saved as 321429.
                    dlBll.Update_SoTienLopTC(dv.Item(i).Item("ID_lop_tc"), CInt(dv(i)("Don_gia_tiet").ToString()), CInt(dv(i)("So_tien_lop_tin_chi").ToString()), CInt(dv(i)("Don_gia_nop_sv").ToString()))
                Else
                    ' Only the database is zeroed here. The grid keeps whatever cost and share
                    ' values it already had.
                    dlBll.Update_SoTienLopTC(dv.Item(i).Item("ID_lop_tc"), 0, 0, 0)
                End If

                ' The counter goes up for every visible row, priced or zeroed, so it ends equal to
                ' dv.Count. The second message appears only when the view is empty.
                count += 1
            Next

            If count > 0 Then
                mdlMsg.Thongbao("Đã cập nhật số tiền " & count.ToString() & " lớp tín thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                mdlMsg.Thongbao("Bạn phải nhập số tiền lớp tín chỉ để cập nhật !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExportExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not grdLopTinChi.DataSource Is Nothing Then
                Dim xls As New ExportToExcel()
                Dim Title, Title1, Title2 As Xls_title
                Dim mlst As New ArrayList()
                ' The three titles fill rows 1 to 3, each across columns A to K.
                Title = New Xls_title("A1", "K1", "DANH SÁCH SỐ TIỀN MỞ LỚP TÍN CHỈ SINH VIÊN ĐĂNG KÝ", New System.Drawing.Font("Times New Roman", 16, System.Drawing.FontStyle.Bold), Color.Black)
                mlst.Add(Title)
                Title1 = New Xls_title("A2", "K2", HeKhoaKhoaLop1.Tieu_de, New System.Drawing.Font("Times New Roman", 13, System.Drawing.FontStyle.Regular), Color.Black)
                mlst.Add(Title1)
                Title2 = New Xls_title("A3", "K3", cmbKy_dang_ky.Text, New System.Drawing.Font("Times New Roman", 13, System.Drawing.FontStyle.Regular), Color.Black)
                mlst.Add(Title2)

                ' The grid export gets the title list, 4 and 1, and the body font name and size.
                xls.ExportFromDataGridViewToExcel(grdLopTinChi, mlst, 4, 1, "Times New Roman", 12)
            Else
                mdlMsg.Thongbao("Bạn phải tổng hợp danh sách trước khi xuất dữ liệu ra excel !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        ' Sits after the Try so the cursor is restored on both success and error.
        Me.Cursor = Cursors.Default
    End Sub


    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            If Not grdLopTinChi.DataSource Is Nothing Then
                Dim dv As DataView = CType(grdLopTinChi.DataSource, DataView)
                Dim frm As frmReportView
                Dim strTitle As String = "DANH SÁCH SỐ TIỀN MỞ LỚP TÍN CHỈ SINH VIÊN ĐĂNG KÝ"
                Dim strTieuDe As String = HeKhoaKhoaLop1.Tieu_de.ToUpper()
                Dim strHocKy As String = cmbKy_dang_ky.Text

                frm = New frmReportView()
                ' The report "DanhSachSoTienMoLopTinChi" gets the filtered view, the fixed title,
                ' the upper-cased selector title and the term text.
                frm.ShowDialog("DanhSachSoTienMoLopTinChi", dv, strTitle, strTieuDe, strHocKy, "", False)
                ' ShowDialog is modal, so the report form is disposed only after the user closes
                ' it.
                frm.Dispose()
            Else
                mdlMsg.Thongbao("Bạn phải tổng hợp danh sách trước khi in dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
