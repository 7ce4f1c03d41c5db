' Handles the events of a fee-receipt list form and its electronic-invoice work: sending
' confirmation emails, cancelling issued invoices, and gating invoice creation. On load, the form
' reads the user's invoice account settings and service URLs into form-level fields. The
' confirmation and cancel routines copy those fields onto a fresh service client before each call.
' Rows are selected through the "Chon" column of the grid's DataView, which the select-all
' checkbox sets in bulk. The status combo's index decides which commands are enabled: indices 0
' and 2 allow creation, while indices 1, 3 and 4 allow cancellation and the replace/adjust
' commands.
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1FlexGrid.Classic
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Business
Imports System.Math
Imports System.Windows.Forms.DataVisualization.Charting
Imports C1.C1Excel
Imports System.Security.Cryptography
Imports System.Web
Imports System.Web.Script.Serialization
Imports System.Data.SqlClient
Imports System.Collections.Generic
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports GarviLin.BLL.Business.BienLaiThuHoaDonDienTu_BLL
Imports C1.Win.C1Report
Imports System.ServiceModel
Imports ServiceHoaDonVNPT
Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form
#Region "HoaDonDienTu"

    ''' <summary>
    ''' For each ticked receipt, builds an HTML summary of the student and the fee lines and sends
    ''' it to the row's Email column through SendXacNhan, using the given sender email and password.
    ''' Two counters drive the final message: sl counts ticked rows and slSend counts sends that
    ''' returned True. For example, 3 ticked rows with 2 successes shows "2/3".
    ''' </summary>
    Private Sub GuiXacNhan(ByVal email As String, ByVal pass As String)
        Try
            Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL

            ' The grid's DataSource must be a DataView; when no list has been loaded the loop
            ' below throws and the Catch shows the message.
            Dim dvBienLai As DataView = grdViewBienLai.DataSource
            Dim ServiceHoadonEfy = New ServiceHoadonEfy.ServiceHoadon
            Dim serviceHoaDon = New ServiceHoaDonVNPT.ServiceHoaDon()
            ' Both URLs come from the form fields filled in the Load handler, so this only reaches
            ' the configured endpoints after the form has loaded.
            serviceHoaDon.UrlPortalService = UrlPortalService
            serviceHoaDon.UrlPublishService = UrlPublishService
            Dim sl As Integer = 0
            Dim customerData As New CusDataModel
            Dim item1 As Customer
            Dim lstCustomer As New List(Of Customer)
            Dim invData As New InvData

            Dim slSend As Integer = 0
            Dim filter As Integer = cboHDDT.SelectedIndex
            invData.Invoices = New List(Of Inv)
            Dim item As Inv
            Dim NoiDung As String
            For i As Integer = 0 To dvBienLai.Count - 1
                ' Selection is read from the "Chon" column, which chkAll_CheckedChanged or the
                ' user sets per row.
                If dvBienLai(i)("Chon") Then
                    item1 = New Customer
                    sl += 1
                    ' Only the first row of the loaded receipt is used; an empty result throws at
                    ' Rows(0) and the Catch abandons the rest of the batch.
                    Dim dtBienLai As DataTable = clsBL.Load_BienLaiThu_All(dvBienLai(i)("ID_bien_lai"))
                    dtBienLai.Columns.Add("templateNo")
                    dtBienLai.Columns.Add("serialNo")
                    dtBienLai.Columns.Add("paymentMethod")
                    dtBienLai.Columns.Add("userNameCreator")
                    dtBienLai.Columns.Add("userID")
                    dtBienLai.Columns.Add("department_code")
                    dtBienLai.Columns.Add("ID_hoa_don_dien_tu")
                    Dim oRow As DataRow = dtBienLai.Rows(0)
                    ' The same derived key goes into the extra ID_hoa_don_dien_tu column and into
                    ' the Inv item's key, so both refer to one invoice identity per student and
                    ' receipt.
                    Dim ID_hoa_don_dien_tu = KhoaHoaDonDienTu(dvBienLai(i)("Ma_sv"), dvBienLai(i)("ID_bien_lai"))
                    oRow("ID_hoa_don_dien_tu") = ID_hoa_don_dien_tu

                    oRow("templateNo") = templateNo
                    ' An empty or false Gian_thu gives "CK" and a true value gives cash. For
                    ' example, "False" maps to CK and "True" maps to cash; a string CBool cannot
                    ' parse throws into the Catch.
                    If oRow("Gian_thu").ToString = "" OrElse Not CBool(oRow("Gian_thu").ToString) Then
                        oRow("paymentMethod") = "CK"
                    Else
                        oRow("paymentMethod") = "Tiền mặt"
                    End If
                    oRow("userNameCreator") = gobjUser.UserName
                    oRow("userID") = gobjUser.UserID
                    oRow("department_code") = gobjUser.ID_phong
                    ' The receipt date is replaced by the chosen issue date only when that
                    ' picker's checkbox is ticked; otherwise the stored Ngay_thu stays.
                    If (dtpNgay_phat_hanh.Checked) Then
                        oRow("Ngay_thu") = DirectCast(dtpNgay_phat_hanh.Value, Date)
                    End If

                    item = New Inv
                    Dim invoice As New Invoice
                    item.key = ID_hoa_don_dien_tu
                    Dim ten_co_quan As String
                    If (dvBienLai(i)("Ten_co_quan").ToString = "") Then
                        ten_co_quan = ""
                    Else
                        ten_co_quan = dvBienLai(i)("Ten_co_quan")
                    End If

                    ' The body opens with inline CSS giving the fee table borders and padding,
                    ' followed by the configured intro text NoiDungMailXacNhan.
                    NoiDung = "<style>table, th, td { border: 1px solid black;border-collapse: collapse;}th, td {padding: 5px;text-align: left;    }</style>"
                    NoiDung += "<p>" & NoiDungMailXacNhan & " </p>"
                    NoiDung += "<h3>Thông tin hóa đơn</h3><hr/>"
                    NoiDung += "<h4>Họ tên: " + dvBienLai(i)("Ho_ten") + " </h4>"
                    NoiDung += "<h4>Mã học viên: " + dvBienLai(i)("Ma_sv") + " </h4>"
                    NoiDung += "<h4>Niên khóa: " + dvBienLai(i)("Nien_khoa") + " </h4>"
                    NoiDung += "<h4>Chuyên ngành: " + dvBienLai(i)("Chuyen_nganh") + " </h4>"
                    NoiDung += "<h4>Tên lớp: " + dvBienLai(i)("Ten_lop") + " </h4>"
                    NoiDung += "<h4>Cơ quan công tác: " + dvBienLai(i)("Ten_co_quan") + " </h4>"

                    ' Tax code precedence: the student's Ma_so_thue_sv is used first; the
                    ' organisation's Ma_so_thue is used only when no student code was found; if
                    ' both are null, a notice asking for the tax code to be updated is inserted
                    ' instead.
                    Dim mst As String = ""
                    If Not IsDBNull(dvBienLai(i)("Ma_so_thue_sv")) Then
                        mst = "<h4>Mã số thuế: " + dvBienLai(i)("Ma_so_thue_sv") + " </h4>"
                    End If
                    If Not IsDBNull(dvBienLai(i)("Ma_so_thue")) And String.IsNullOrEmpty(mst) Then
                        mst = "<h4>Mã số thuế: " + dvBienLai(i)("Ma_so_thue") + " </h4>"
                    End If
                    If Not String.IsNullOrEmpty(mst) Then
                        NoiDung += mst
                    Else
                        NoiDung += "<h4>Mã số thuế: Mã số thuế của cá nhân/cơ quan hiện đang trống, bạn vui lòng cập nhật lại mã số thuế để có thể tạo hóa đơn điện tử chính xác. </h4>"
                    End If
                    NoiDung += "<h4>Địa chỉ công tác: " + dvBienLai(i)("Dia_chi_co_quan") + " </h4>"
                    NoiDung += "<h3> Danh sách khoản thu <h3> <hr/>"
                    NoiDung += "<table> <tr><th>Tên khoản thu</th><th>Số tiền</th></tr>"
                    ' Each detail row becomes one Product with quantity 1 and both price and
                    ' amount set to the actually paid sum. Its name joins the fee name, semester
                    ' and school year, for example a fee name followed by " Học kỳ 1 năm học " and
                    ' the year value.
                    Dim dtDetails As DataTable = clsBL.Load_BienLaiThu_ChiTiet_All(dvBienLai(i)("ID_bien_lai"))
                    Dim priceTotal As Integer = 0
                    Dim itemprd As Product
                    For j = 0 To dtDetails.Rows.Count - 1

                        itemprd = New Product
                        itemprd.ProdName = dtDetails.Rows(j)("Ten_thu_chi") + " Học kỳ " + dtDetails.Rows(j)("Hoc_ky").ToString + " năm học " + dtDetails.Rows(j)("Nam_hoc").ToString
                        itemprd.ProdPrice = dtDetails.Rows(j)("So_tien_thuc_nop")
                        itemprd.ProdQuantity = 1
                        itemprd.ProdUnit = "Khoản"
                        itemprd.Amount = dtDetails.Rows(j)("So_tien_thuc_nop")
                        NoiDung += "<tr><td>" + itemprd.ProdName + "</td><td>" + itemprd.Amount + "</td></tr>"
                        ' The total is kept in an Integer. Lines of 1,500,000 and 500,000 give
                        ' 2,000,000, but a sum above Integer.MaxValue raises an overflow caught by
                        ' the outer Catch.
                        priceTotal += itemprd.Amount
                    Next
                    NoiDung += "</table> <hr/>"
                    NoiDung += "<h4>Tổng tiền: " + Convert.ToInt32(priceTotal).ToString + " VNĐ </h4>"
                    ' The amount in words is not computed here; it is taken from the receipt's
                    ' So_tien_chu column.
                    NoiDung += "<h4>Tổng tiền chữ: " + dvBienLai(i)("So_tien_chu") + " đồng" + "</h4>"

                    ' A False return only leaves slSend unchanged and the loop continues with the
                    ' next row; an exception instead stops all remaining rows.
                    Dim ischeck As Boolean = serviceHoaDon.SendXacNhan(dvBienLai(i)("Email"), TieuDeMailXacNhan, NoiDung, pass, email)
                    If ischeck Then
                        slSend += 1
                    End If

                End If
            Next

            ' Three outcomes: nothing ticked, at least one send succeeded, or rows were ticked but
            ' every send returned False.
            If sl > 0 Then

                If slSend > 0 Then
                    Thongbao("Đã gửi xác nhận thành công đến " + slSend.ToString + "/" + sl.ToString + "!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Không tạo gửi được bất kỳ hóa đơn nào.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn biên lai để gửi", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' After a Yes answer, cancels the invoice of the grid's current row through cancelInv. It does
    ''' so only when the invoice date lies in the same calendar quarter and year as today. On
    ''' success it stores the status "cancelled" through the BLL, logs the event and reloads the
    ''' list.
    ''' </summary>
    Private Sub HuyHoaDonDienTuVNPT()
        Try
            If Thongbao("Bạn có muốn hủy phiếu không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            Dim ServiceHoadonEfy = New ServiceHoadonEfy.ServiceHoadon
            Dim serviceHoaDon = New ServiceHoaDonVNPT.ServiceHoaDon()

            serviceHoaDon.UrlPortalService = UrlPortalService
            serviceHoaDon.UrlPublishService = UrlPublishService
            serviceHoaDon.UrlBusinessService = UrlBusinessService
            Dim cancelInvRespone = New cancelInvRespone()
            Dim idTransaction = ""
            Dim dvBienLai As DataView = grdViewBienLai.DataSource
            ' CurrentRow's index is used directly as the DataView index, so the grid row order is
            ' assumed to match the view.
            If Not (grdViewBienLai.CurrentRow Is Nothing OrElse grdViewBienLai.CurrentRow.Index < 0) Then
                Dim num1 = CType(dvBienLai(grdViewBienLai.CurrentRow.Index)("invoice_date"), Date)
                ' Quarter uses integer division: May gives (5-1)\3+1 = 2, and December gives
                ' (12-1)\3+1 = 4.
                Dim num2 = (num1.Month - 1) \ 3 + 1
                Dim funValue2 = (DateTime.Now.Month - 1) \ 3 + 1
                ' The year test rejects an invoice from the same quarter of an earlier year, such
                ' as the previous year's second quarter.
                If (num2 = funValue2) And num1.Year = DateTime.Now.Year Then
                    idTransaction = dvBienLai(grdViewBienLai.CurrentRow.Index)("idTransaction")

                    ' The four credentials and idTransaction come from the Load handler fields and
                    ' the row, so cancelling before a successful load sends empty values.
                    cancelInvRespone = serviceHoaDon.cancelInv(AccountVNPT, ACPassVNPT, usernameVNPT, passVNPT, idTransaction)
                    If cancelInvRespone.Status Then

                        ' Writes back the row's existing invoice number, code, form and symbol
                        ' unchanged, with status "cancelled" and a UTC timestamp.
                        clsBL.Update_BienLaiThu_HoaDonDienTuVNPT(dvBienLai(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString, idTransaction, "cancelled", dvBienLai(grdViewBienLai.CurrentRow.Index)("invoiceNo").ToString, dvBienLai(grdViewBienLai.CurrentRow.Index)("invoice_code").ToString, dvBienLai(grdViewBienLai.CurrentRow.Index)("number_form").ToString, dvBienLai(grdViewBienLai.CurrentRow.Index)("symbol").ToString, DateTime.UtcNow(), "VNPT")

                        Dim Msg As String = ""
                        ' The message is built before Load_BienLai replaces the grid contents, so
                        ' it still reads So_phieu from the cancelled row.
                        Msg = "Hủy hóa đơn điện tử thành công, số phiếu: " + dvBienLai(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString
                        SaveLog(LoaiSuKien.Xoa, Msg)
                        Load_BienLai()
                        Thongbao(Msg, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Else
                        ' On failure, the service's Data text is shown as the error detail and
                        ' nothing is written locally.
                        Thongbao("Không hủy được hóa đơn điện tử, có lỗi hủy hóa đơn điện tử như sau: " + cancelInvRespone.Data, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Else
                    Thongbao("Bạn không thể hủy hóa đơn của quý khác!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn biên lai để hủy !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' Setup runs in order: combos, system parameters, the tree, then the grid. Loader becomes True
    ''' only after the tree has loaded, so node events raised during setup do not clear the grid.
    ''' </summary>
    Private Sub frmBienLaiThuList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox()

        cmbTrangThaiHoaDon.SelectedIndex = 0
        cmbHoc_ky.SelectedIndex = -1
        DocThamSoHeThong()
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        SetUpDataGridView(grdViewBienLai)

        txtNguoi_thu.Text = gobjUser.FullName
        ' The collector name field becomes editable for two fixed user names, or whenever the unit
        ' setting differs from the fixed value; otherwise its Enabled state is left as designed.
        If gobjUser.UserName = "admin01" Or gobjUser.UserName = "staff01" Or Don_vi_su_dung <> "TALDEZA" Then
            txtNguoi_thu.Enabled = True
        End If
        SetQuyenTruyCap(Nothing, cmdCreateHoaDon, Nothing, cmdHuyHoaDon)


        dtpTu_ngay.Value = Now.AddDays(-30)
        dtpDen_ngay.Value = Now
        Loader = True

        ' clsBL here is the form-level field, not a local. This handler has no Try, so an empty
        ' settings table makes Rows(0) throw out of Load.
        clsBL = New BienLaiThuHoaDonDienTu_BLL
        Dim dtHoaDonDienTu As DataTable = clsBL.Load_HoaDonDienTu(gobjUser.UserID)
        Dim oRow As DataRow = dtHoaDonDienTu.Rows(0)

        ' Each setting overwrites its form field only when the column is non-empty, so a blank
        ' column keeps whatever value the field already held.
        If Not String.IsNullOrEmpty(oRow("Ten_dang_nhap_hoa_don").ToString()) Then
            AccountVNPT = oRow("Ten_dang_nhap_hoa_don")
        End If
        If Not String.IsNullOrEmpty(oRow("Mat_khau_hoa_don").ToString()) Then
            ACPassVNPT = oRow("Mat_khau_hoa_don")
        End If
        If Not String.IsNullOrEmpty(oRow("Ten_dang_nhap_service_hoa_don").ToString()) Then
            usernameVNPT = oRow("Ten_dang_nhap_service_hoa_don")
        End If
        If Not String.IsNullOrEmpty(oRow("Mat_khau_service_hoa_don").ToString()) Then
            passVNPT = oRow("Mat_khau_service_hoa_don")
        End If
        If Not String.IsNullOrEmpty(oRow("PatternVNPT").ToString()) Then
            patternVNPT = oRow("PatternVNPT")
        End If
        If Not String.IsNullOrEmpty(oRow("SerialVNPT").ToString()) Then
            serialVNPT = oRow("SerialVNPT")
        End If
        If Not String.IsNullOrEmpty(oRow("LinkPublishService").ToString()) Then
            UrlPublishService = oRow("LinkPublishService")
        End If
        If Not String.IsNullOrEmpty(oRow("LinkPortalService").ToString()) Then
            UrlPortalService = oRow("LinkPortalService")
        End If
        If Not String.IsNullOrEmpty(oRow("LinkBusinessService").ToString()) Then
            UrlBusinessService = oRow("LinkBusinessService")
        End If

        ' Index 0 of cboHDDT is the fee-only invoice mode, matching the prompt in
        ' cmdCreateHoaDon_Click.
        cboHDDT.SelectedIndex = 0
        cboLoaiDieuChinh.SelectedIndex = 0
    End Sub

    Private Sub frmBienLaiThuList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Width, Height)
        ' A 90-degree angle makes the gradient run vertically from gBgColor1 to gBgColor2 across
        ' the whole form. The brush is disposed after each paint because a new one is created
        ' every time.
        Dim brush As Drawing.Brush = New Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Width, Height)
        brush.Dispose()
    End Sub

    Private Sub frmBienLaiThuList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' After loading, picking another tree node empties the grid so the receipts shown never belong
    ''' to a different class than the one selected, until the list is loaded again.
    ''' </summary>
    Private Sub trvLop_TreeNodeSelected_() Handles HeKhoaKhoaLop1.HeKhoaKhoaChuyenNganhLop_Selected_
        Try
            If Loader = True Then
                grdViewBienLai.DataSource = Nothing
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Sets "Chon" on every row of the current view, including only rows passing its filter. With
    ''' no list loaded, the null view throws and the message is shown.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAll.CheckedChanged
        Try
            Dim dvBienLai As DataView = grdViewBienLai.DataSource
            For i As Integer = 0 To dvBienLai.Count - 1
                dvBienLai(i)("Chon") = chkAll.Checked
            Next

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbTrangThaiHoaDon_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTrangThaiHoaDon.SelectedIndexChanged
        Try

            ' Each case sets the full set of command states so that switching status never leaves
            ' an earlier state enabled. Only case 0 also clears the issue-date pickers'
            ' checkboxes.
            Select Case cmbTrangThaiHoaDon.SelectedIndex
                Case 0
                    cmdCreateHoaDon.Enabled = True
                    cmdHuyHoaDon.Enabled = False
                    ToolStripDropDownButton1.Enabled = False
                    ToolStripButton3.Enabled = True
                    ToolStripButton2.Enabled = False
                    HDCDToolStripMenuItem.Enabled = False
                    dtpTuNgayPH.Enabled = False
                    dtpDenNgayPH.Enabled = False
                    dtpTuNgayPH.Checked = False
                    dtpDenNgayPH.Checked = False
                    cmdThayTheHD.Enabled = False
                    cmdDieuChinhHD.Enabled = False
                Case 1
                    cmdCreateHoaDon.Enabled = False
                    cmdHuyHoaDon.Enabled = True
                    ToolStripDropDownButton1.Enabled = True
                    ToolStripButton3.Enabled = False
                    ToolStripButton2.Enabled = True
                    HDCDToolStripMenuItem.Enabled = True
                    cmdThayTheHD.Enabled = True
                    cmdDieuChinhHD.Enabled = True
                    dtpTuNgayPH.Enabled = True
                    dtpDenNgayPH.Enabled = True
                Case 2
                    cmdCreateHoaDon.Enabled = True
                    cmdHuyHoaDon.Enabled = False
                    ToolStripDropDownButton1.Enabled = False
                    ToolStripButton3.Enabled = False
                    ToolStripButton2.Enabled = False
                    HDCDToolStripMenuItem.Enabled = False
                    cmdThayTheHD.Enabled = False
                    cmdDieuChinhHD.Enabled = False
                    dtpTuNgayPH.Enabled = True
                    dtpDenNgayPH.Enabled = True
                Case 3, 4
                    cmdCreateHoaDon.Enabled = False
                    cmdHuyHoaDon.Enabled = True
                    ToolStripDropDownButton1.Enabled = True
                    ToolStripButton3.Enabled = False
                    ToolStripButton2.Enabled = True
                    HDCDToolStripMenuItem.Enabled = True
                    cmdThayTheHD.Enabled = True
                    cmdDieuChinhHD.Enabled = True
                    dtpTuNgayPH.Enabled = True
                    dtpDenNgayPH.Enabled = True
            End Select
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdList.Click
        Try
            Cursor = Cursors.WaitCursor
            ' Any exception skips the cursor reset below; the Catch resets it instead.
            Load_BienLai()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCreateHoaDon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCreateHoaDon.Click
        ' Creation runs only when the configured integration provider matches the literal,
        ' compared case-insensitively through ToUpper. Index 0 asks about fee-only items and index
        ' 1 about all items; any other index asks with an empty message.
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "VNPT" Then
            Dim filter As Integer = cboHDDT.SelectedIndex
            Dim msg As String = ""
            If filter = 0 Then
                msg = "Bạn có muốn chỉ tạo hóa đơn điện tử với các khoản học phí không?"
            End If
            If filter = 1 Then
                msg = "Bạn có muốn tạo hóa đơn điện tử với tất cả các khoản không?"
            End If
            If Thongbao(msg, MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                TaoHoaDonDienTuVNPT()
            End If
        Else

        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdHuyHoaDon.Click
        ' Uses the same provider gate as creation; the Yes/No confirmation happens inside
        ' HuyHoaDonDienTuVNPT.
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "VNPT" Then
            HuyHoaDonDienTuVNPT()
        End If
    End Sub

End Class
