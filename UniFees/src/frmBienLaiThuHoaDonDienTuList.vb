' A Windows form that lists fee receipts over a date range and creates or cancels electronic
' invoices for them through one of two web-service clients, picked by a system parameter. On load
' the form fills the combo boxes, reads the invoice parameters into fields, and only then sets
' Loader, so no listing runs until setup is done. Load_BienLai fetches receipts for the chosen
' classes and dates, filters them in a DataView and binds that view to the grid. The create
' methods walk the ticked rows of that same view, and the cancel methods act on the grid's current
' row. After any success they save the result and call Load_BienLai again.
Imports GarviLin.BLL.Business
Imports GarviLin.MarkCore
Imports GarviLin.UniLibrary
Imports GarviLin.UniLibrary.mdlCommon
Imports ServiceHoadon

Public Class frmBienLaiThuHoaDonDienTuList
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stays False until the end of the Load handler; Load_BienLai and the class-tree handler do
    ''' nothing while it is False.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Replaced with a new instance on every listing; the create and cancel methods declare their
    ''' own local clsBL instead.
    ''' </summary>
    Private clsBL As BienLaiThuHoaDonDienTu_BLL

    'Tài khoản đăng nhập vào hệ thống tạo hóa đơn điện tử
    Dim UserName As String = ""
    ''' <summary>
    ''' Read from system parameters at load; the ERP create and cancel paths overwrite both with the
    ''' text typed in txtUserName and txtPassWord.
    ''' </summary>
    Dim PassWord As String = ""
    Dim Url_address As String = ""

    Dim templateNo As String = "" 'Mẫu hóa đơn
    ''' <summary>
    ''' The four serial fields are used only by TaoHoaDonDienTuERP, which picks one per receipt from
    ''' Dot_thu and ID_he.
    ''' </summary>
    Dim serialNo_Chinhquy As String = "" 'Ký hiệu hóa đơn cho sinh viên đại trà
    Dim serialNo_Hoclai As String = "" 'Ký hiệu hóa đơn cho sinh viên vòng ngoài
    Dim serialNo_Saudaihoc As String = ""
    Dim serialNo_Lienthong As String = ""
    ''' <summary>
    ''' This value and Id_form_release are passed only to the EFY service calls.
    ''' </summary>
    Dim base64 As String = ""
    Dim Id_form_release As String = "" ' lưu id mẫu hóa đơn
    ''' <summary>
    ''' Compared case-insensitively with "EFY" by the create and cancel buttons to pick the EFY
    ''' path; any other value takes the ERP path.
    ''' </summary>
    Dim HoaDonDienTu_CongTy_TichHop As String
    Dim Don_vi_su_dung As String = ""

    ''' <summary>
    ''' Fills the term and school-year combos and leaves both with no selection, so Load_BienLai
    ''' adds no term or year filter until the user picks one.
    ''' </summary>
    Private Sub LoadComboBox()
        Dim lstr_SQL As String
        Try
            Dim objBL As New DanhMuc_BLL
            Dim dt As New DataTable

            'Học kỳ
            Add_Hocky(cmbHoc_ky)
            cmbHoc_ky.SelectedIndex = -1

            'Năm học
            Add_Namhoc(cmbNam_hoc)
            cmbNam_hoc.SelectedIndex = -1

            cmbNam_hoc.SelectedIndex = -1
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' All values come from one parameter view loaded with Load_ThamSoHeThong(5); the Load handler
    ''' calls this before any invoice path can read the fields.
    ''' </summary>
    Private Sub DocThamSoHeThong()
        Dim objThamSo As New ThamSoHeThong_BLL
        Dim dv As DataView = objThamSo.Load_ThamSoHeThong(5).DefaultView
        UserName = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_UserName")
        PassWord = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_PassWord")
        Url_address = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_Url")
        templateNo = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_templateNo")
        serialNo_Chinhquy = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Chinhquy")
        serialNo_Hoclai = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Hoclai")
        serialNo_Saudaihoc = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Saudaihoc")
        serialNo_Lienthong = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Lienthong")
        base64 = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_base64_string")
        Id_form_release = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_id_form_release")
        HoaDonDienTu_CongTy_TichHop = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_CongTy_TichHop")
        Don_vi_su_dung = objThamSo.Doc_tham_so(dv, "Don_vi_su_dung")
    End Sub

    ''' <summary>
    ''' The database query covers only the class list and the two dates; every other criterion is
    ''' applied afterwards as a RowFilter on the returned view, so changing a criterion needs a
    ''' fresh listing.
    ''' </summary>
    Private Sub Load_BienLai()
        Dim tienTong_VND As Double
        Dim tienTong_USD As Double
        Dim lstr_Lop_list As String
        Try
            If Loader Then
                lstr_Lop_list = ""
                ' The list comes from the class-tree control; index 0 of cmbLoai_thu or an ID_he
                ' of 0 appends ID 0, so "12,15" becomes "12,15,0".
                lstr_Lop_list = HeKhoaKhoaLop1.ID_lop_list
                If cmbLoai_thu.SelectedIndex = 0 Or HeKhoaKhoaLop1.ID_he = 0 Then
                    lstr_Lop_list += ",0"
                End If
                If dtpTu_ngay.Checked And dtpDen_ngay.Checked Then
                    clsBL = New BienLaiThuHoaDonDienTu_BLL()
                    Dim Dv As DataView = clsBL.Load_BienLaiThu_List(lstr_Lop_list, dtpTu_ngay.Value, dtpDen_ngay.Value).DefaultView
                    If Not Dv.Table.Columns.Contains("Chon") Then
                        ' Chon is the tick-box column that chkAll and the create methods read; it
                        ' is added only when the loaded table lacks it.
                        Dv.Table.Columns.Add("Chon", GetType(Boolean))
                    End If
                    ' Only receipts that are not cancelled, have Thu_chi=1 and a tuition line (the
                    ' lines the invoice takes) are ever listed, whatever else is chosen.
                    Dim RowFilter As String = "1=1" + " AND Huy_phieu=0" + " AND Thu_chi=1" + " AND Hoc_phi=1"
                    If cmbHoc_ky.SelectedValue > 0 Then
                        RowFilter = RowFilter + " AND Hoc_ky=" + cmbHoc_ky.SelectedValue.ToString
                    End If
                    If cmbNam_hoc.Text <> "" Then
                        RowFilter = RowFilter + " AND Nam_hoc='" + cmbNam_hoc.Text + "'"
                    End If
                    If cmbDot_thu.SelectedIndex >= 0 Then
                        ' Batch numbers start at 1, so the first combo item (index 0) filters on
                        ' Dot_thu=1.
                        RowFilter = RowFilter + " AND Dot_thu=" + (cmbDot_thu.SelectedIndex + 1).ToString
                    End If
                    ' These three branches match the button states set in
                    ' cmbTrangThaiHoaDon_SelectedIndexChanged: an empty idTransaction means no
                    ' invoice yet, a non-empty one means an invoice exists, and the third choice
                    ' lists invoices that were cancelled.
                    If cmbTrangThaiHoaDon.SelectedIndex = 0 Then '0: Chua tao, 1: Da tao
                        RowFilter = RowFilter + " AND idTransaction=''"
                    ElseIf cmbTrangThaiHoaDon.SelectedIndex = 1 Then
                        RowFilter = RowFilter + " AND idTransaction<>''"
                    Else 'SelectedIndex = 2 --> lua chon tim kiem phieu da huy hoa don dien tu
                        RowFilter = RowFilter + " AND (Huy_hoa_don_dien_tu=1 OR InvoiceStatus='cancelled')"
                    End If

                    If cmbLoai_thu.SelectedIndex >= 0 Then
                        If cmbLoai_thu.SelectedIndex = 0 Then 'Thu SV nhap hoc
                            RowFilter = RowFilter + " AND Nhap_hoc=1"
                        Else
                            RowFilter = RowFilter + " AND Nhap_hoc=0"
                        End If
                    End If
                    If txtMa_sv.Text <> "" Then
                        ' Single quotes are doubled so the typed student code cannot break the
                        ' filter expression.
                        RowFilter = RowFilter + " AND Ma_sv='" + txtMa_sv.Text.Replace("'", "''") + "'"
                    End If
                    If txtNguoi_thu.Text <> "" Then
                        ' For a Gian_thu=0 receipt the collector name comes from txtNguoi_thu; for
                        ' a Gian_thu=1 receipt Nguoi_thu is matched against txtNgan_hang instead.
                        RowFilter = RowFilter + " AND ((Nguoi_thu='" + txtNguoi_thu.Text.Replace("'", "''") + "' AND Gian_thu=0)" + " OR (Gian_thu=1 AND Nguoi_thu='" + txtNgan_hang.Text.Replace("'", "''") + "'))"
                    End If

                    ' The loop runs before RowFilter is set, so it covers every loaded row, not
                    ' only the rows that stay visible.
                    For i As Integer = 0 To Dv.Count - 1
                        If Dv(i)("So_tien_chu").ToString = "" Then
                            ' Separators are removed before the number is converted to words, so a
                            ' So_tien of "1,500,000" is passed to ChuyenChu as 1500000.
                            Dv(i)("So_tien_chu") = ChuyenChu(CInt(Dv(i)("So_tien").ToString.Replace(",", "").Replace(".", "")))
                        End If

                        If Dv(i)("Ngoai_te") = "VND" Then
                            tienTong_VND = tienTong_VND + Dv(i)("So_tien")
                        Else
                            tienTong_USD = tienTong_USD + Dv(i)("So_tien")
                        End If
                    Next

                    Dv.RowFilter = RowFilter
                    grdViewBienLai.DataSource = Dv

                    ' Set after RowFilter, so the label counts only the rows that pass the filter.
                    lblSo_phieu.Text = Dv.Count
                Else
                    Call Thongbao("Bạn phải chọn từ ngày, đến ngày để liệt kê phiếu !")
                End If
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    Private Function ConvertDateSearch(ByVal d As Date) As String
        ' Builds a yyyyMMdd string by zero-padding one-digit months and days, so month 3 becomes
        ' "03" and day 7 becomes "07" after the four-digit year.
        Dim Ngay As String = Year(d).ToString + IIf(Month(d).ToString.Length = 1, "0" + Month(d).ToString, Month(d).ToString) _
                + IIf(DateAndTime.Day(d).ToString.Length = 1, "0" + DateAndTime.Day(d).ToString, DateAndTime.Day(d).ToString)

        Return Ngay
    End Function

    ''' <summary>
    ''' Each ticked receipt in the filtered grid view is sent to the ERP service one at a time. A
    ''' failure does not stop the loop, and only successful receipts get their invoice data saved.
    ''' </summary>
    Private Sub TaoHoaDonDienTuERP()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            ' This is the filtered view bound by Load_BienLai, so rows hidden by the filter are
            ' skipped even if ticked.
            Dim Dv As DataView = grdViewBienLai.DataSource
            Dim hoadonBL As New ServiceHoadon.HoaDonDienTu
            Dim rsltInvoice As New ServiceHoadon.ResultInvoice
            Dim dr As DataRow
            Dim So_phieu_tao As Integer = 0
            Dim So_phieu_da_tao As Integer = 0
            Dim ID_hoa_don_dien_tu As String
            For i As Integer = 0 To Dv.Count - 1
                If CBool(Dv(i)("Chon")) Then
                    So_phieu_tao += 1
                    ' The full receipt is reloaded from the database, and row 0 of that fresh
                    ' table becomes the invoice header; the extra columns it needs are added to it
                    ' here.
                    Dim dt As DataTable = clsBL.Load_BienLaiThu(Dv(i)("ID_bien_lai"))
                    dt.Columns.Add("templateNo")
                    dt.Columns.Add("serialNo")
                    dt.Columns.Add("paymentMethod")
                    dt.Columns.Add("userNameCreator")
                    'Tạo ID_hoa_don_dien_tu: Mã sinh viên + mã biên lai + ngày giờ hiện tại
                    dr = dt.Rows(0)
                    ' The ERP cancel later sends this stored value back, so it must be the same
                    ' value saved by Update_BienLaiThu_HoaDonDienTu below.
                    ID_hoa_don_dien_tu = KhoaHoaDonDienTu(Dv(i)("Ma_sv"), Dv(i)("ID_bien_lai"))
                    dr("ID_hoa_don_dien_tu") = ID_hoa_don_dien_tu
                    dr("templateNo") = templateNo
                    dr("So_tien_chu") = Dv(i)("So_tien_chu").ToString
                    ' A true Gian_thu is sent as "CK"; otherwise the method is cash ("Tiền mặt").
                    If dr("Gian_thu") Then
                        dr("paymentMethod") = "CK"
                    Else
                        dr("paymentMethod") = "Tiền mặt"
                    End If
                    dr("userNameCreator") = UserName
                    ' A Dot_thu of 4 or more always uses the Hoclai serial, whatever ID_he is.
                    ' Below 4, ID_he picks the serial, with an empty ID_he treated like "1". Any
                    ' other ID_he leaves serialNo unset.
                    If dr("Dot_thu") >= 4 Then
                        dr("serialNo") = serialNo_Hoclai
                    Else
                        If dr("ID_he").ToString = "1" Or dr("ID_he").ToString = "" Then
                            dr("serialNo") = serialNo_Chinhquy
                        ElseIf dr("ID_he").ToString = "18" Then
                            dr("serialNo") = serialNo_Saudaihoc
                        ElseIf dr("ID_he").ToString = "17" Or dr("ID_he").ToString = "20" Or dr("ID_he").ToString = "13" Then
                            dr("serialNo") = serialNo_Lienthong
                        End If
                    End If

                    ' ================== Gan Ngay_thu = Ngay_phat_hanh
                    If dtpNgay_phat_hanh.Checked Then
                        ' Only the header row sent to the service changes; the grid's view keeps
                        ' its own Ngay_thu.
                        dr("Ngay_thu") = dtpNgay_phat_hanh.Value
                    End If
                    ' =================================================

                    If dr("Ten_lop") = "" Then
                        dr("Ten_lop") = "Đang ngừng học"
                    End If
                    Dim dtChiTiet As DataTable = clsBL.Load_BienLaiThu_ChiTiet(Dv(i)("ID_bien_lai"))

                    'Goi web services tao hoa don
                    rsltInvoice = hoadonBL.TaoHoaDon(dr, dtChiTiet, UserName, PassWord, Url_address)
                    If rsltInvoice.succeeded Then
                        ' Saves the transaction id, invoice number, invoice status and sign status
                        ' against the receipt, with False as the last argument; the cancel path
                        ' passes True there instead.
                        clsBL.Update_BienLaiThu_HoaDonDienTu(Dv(i)("ID_bien_lai"), rsltInvoice.data.idTransaction, _
                                                    rsltInvoice.data.invoiceNo, rsltInvoice.data.InvoiceStatus, rsltInvoice.data.signStatus, ID_hoa_don_dien_tu, False)
                        So_phieu_da_tao += 1
                    Else
                        Dim retVal As String
                        ' The service message is shown as the editable default text of an input
                        ' box; the returned value is not used.
                        retVal = InputBox("Lỗi:", , rsltInvoice.message)
                    End If
                End If

            Next
            If So_phieu_tao > 0 Then
                If So_phieu_da_tao > 0 Then
                    Call Thongbao("Đã tạo " + So_phieu_da_tao.ToString + " hóa đơn điện tử thành công !")
                    ' Reloading makes newly invoiced rows drop out of the "not created" filter,
                    ' because they now have an idTransaction.
                    Call Load_BienLai()
                Else
                    ' When nothing succeeded, only the message from the last failed call is shown.
                    Call Thongbao("Không tạo được hóa đơn điện tử nào, có lỗi tạo hóa đơn điện tử như sau: " + rsltInvoice.message)
                End If
            Else
                Call Thongbao("Bạn phải chọn biên lai thu để tạo hóa đơn !")
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Acts on the grid's current row only, not on the ticked rows, and asks for confirmation
    ''' first.
    ''' </summary>
    Private Sub HuyHoaDonDienTuERP()
        Try
            If Thongbao("Bạn có muốn hủy phiếu không ?", vbYesNo) = vbNo Then
                Exit Sub
            End If

            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            Dim hoadonBL As New ServiceHoadon.HoaDonDienTu
            Dim rsltXoaHoaDon As New ServiceHoadon.ResultInvoice
            Dim ID_hoa_don_dien_tu As String
            Dim idTransaction As String = ""
            Dim Dv As DataView = grdViewBienLai.DataSource
            If grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0 Then
                ID_hoa_don_dien_tu = Dv(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
                idTransaction = Dv(grdViewBienLai.CurrentRow.Index)("idTransaction")
                ' The ERP cancel is keyed by the stored ID_hoa_don_dien_tu, with an empty first
                ' argument.
                rsltXoaHoaDon = hoadonBL.XoaHoaDon("", ID_hoa_don_dien_tu, UserName, PassWord, Url_address)
                If rsltXoaHoaDon.succeeded Then
                    ' Clears the transaction, invoice number, invoice status and sign status, and
                    ' passes True as the last flag.
                    clsBL.Update_BienLaiThu_HoaDonDienTu(Dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString, "", "", "", "", ID_hoa_don_dien_tu, True)
                    'Lưu nhật ký
                    Dim strNoi_dung As String = ""
                    strNoi_dung = "Hủy biên lai, số phiếu: " + Dv(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString
                    SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, strNoi_dung)

                    Call Load_BienLai()
                Else
                    Call Thongbao("Không hủy được hóa đơn điện tử nào, có lỗi hủy hóa đơn điện tử như sau: " + rsltXoaHoaDon.message)
                End If
            Else
                Call Thongbao("Bạn phải chọn biên lai để hủy !")
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Like TaoHoaDonDienTuERP, but it sends credentials as empty strings and passes the form id,
    ''' "1" and the base64 parameter. Creator fields come from the logged-in user, and no serialNo
    ''' is set.
    ''' </summary>
    Private Sub TaoHoaDonDienTuEFY()
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            Dim Dv As DataView = grdViewBienLai.DataSource
            Dim hoadonBL As New ServiceHoadonEfy.ServiceHoadon
            Dim rsltInvoice As New ServiceHoadonEfy.ResultInvoice
            Dim dr As DataRow
            Dim So_phieu_tao As Integer = 0
            Dim So_phieu_da_tao As Integer = 0
            Dim ID_hoa_don_dien_tu As String

            For i As Integer = 0 To Dv.Count - 1
                If CBool(Dv(i)("Chon")) Then
                    So_phieu_tao += 1
                    Dim dt As DataTable = clsBL.Load_BienLaiThu(Dv(i)("ID_bien_lai"))
                    ' Each extra column is added only when the loaded table lacks it, so this
                    ' works whether or not Load_BienLaiThu already returns it.
                    If Not dt.Columns.Contains("templateNo") Then
                        dt.Columns.Add("templateNo")
                    End If
                    If Not dt.Columns.Contains("serialNo") Then
                        dt.Columns.Add("serialNo")
                    End If
                    If Not dt.Columns.Contains("paymentMethod") Then
                        dt.Columns.Add("paymentMethod")
                    End If
                    If Not dt.Columns.Contains("userNameCreator") Then
                        dt.Columns.Add("userNameCreator")
                    End If
                    If Not dt.Columns.Contains("userID") Then
                        dt.Columns.Add("userID")
                    End If
                    If Not dt.Columns.Contains("department_code") Then
                        dt.Columns.Add("department_code")
                    End If
                    If Not dt.Columns.Contains("ID_hoa_don_dien_tu") Then
                        dt.Columns.Add("ID_hoa_don_dien_tu")
                    End If

                    'Tạo ID_hoa_don_dien_tu: Mã sinh viên + mã biên lai + ngày giờ hiện tại
                    dr = dt.Rows(0)
                    ID_hoa_don_dien_tu = KhoaHoaDonDienTu(Dv(i)("Ma_sv"), Dv(i)("ID_bien_lai"))
                    dr("ID_hoa_don_dien_tu") = ID_hoa_don_dien_tu
                    dr("templateNo") = templateNo

                    ' An empty Gian_thu or a "False" Gian_thu counts as cash; anything else is
                    ' sent as "CK".
                    If dr("Gian_thu").ToString = "" OrElse dr("Gian_thu").ToString = False Then
                        dr("paymentMethod") = "Tiền mặt"
                    Else
                        dr("paymentMethod") = "CK"
                    End If
                    dr("userNameCreator") = gobjUser.UserName
                    dr("userID") = gobjUser.UserID
                    dr("department_code") = gobjUser.ID_phong

                    ' ================== Gan Ngay_thu = Ngay_phat_hanh
                    If dtpNgay_phat_hanh.Checked Then
                        dr("Ngay_thu") = dtpNgay_phat_hanh.Value
                    End If
                    ' =================================================

                    Dim dtChiTiet As DataTable = clsBL.Load_BienLaiThu_ChiTiet(Dv(i)("ID_bien_lai"))

                    rsltInvoice = hoadonBL.TaoHoaDon(dr, dtChiTiet, "", "", Url_address, Id_form_release, "1", base64)
                    ' Success is decided by the status string equal to "success", not a boolean
                    ' flag as in the ERP client.
                    If rsltInvoice.status = "success" Then
                        ' Saves the invoice's his_id, number, code, form number, symbol and date,
                        ' with "Done" as the status.
                        clsBL.Update_BienLaiThu_HoaDonDienTuEFY(Dv(i)("ID_bien_lai"), rsltInvoice.data.invoice.his_id, _
                                                    "Done", rsltInvoice.data.invoice.invoice_number, rsltInvoice.data.invoice.invoice_code, rsltInvoice.data.invoice.number_form, _
                                                    rsltInvoice.data.invoice.symbol, rsltInvoice.data.invoice.invoice_date)

                        So_phieu_da_tao += 1
                    Else
                        ' Each failure is reported as it happens, and the loop goes on to the next
                        ' ticked row.
                        Call Thongbao(rsltInvoice.message)
                    End If
                End If
            Next

            If So_phieu_tao > 0 Then
                If So_phieu_da_tao > 0 Then
                    Call Thongbao("Đã tạo " + So_phieu_da_tao.ToString + " hóa đơn điện tử thành công !")
                    Call Load_BienLai()
                Else
                    Call Thongbao("Không tạo được hóa đơn điện tử nào, có lỗi tạo hóa đơn điện tử như sau: " + rsltInvoice.message)
                End If
            Else
                Call Thongbao("Bạn phải chọn biên lai thu để tạo hóa đơn !")
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels through the same TaoHoaDon call as creation, passing "7" where creation passes "1".
    ''' On success it records "cancelled", marks the receipt itself as cancelled, logs the event and
    ''' reloads the list.
    ''' </summary>
    Private Sub HuyHoaDonDienTuEFY()
        Try
            If Thongbao("Bạn có muốn hủy phiếu không ?", vbYesNo) = vbNo Then
                Exit Sub
            End If

            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            Dim clsBL_ As New BienLaiThu_BLL
            Dim hoadonBL As New ServiceHoadonEfy.ServiceHoadon
            Dim rsltInvoice As New ServiceHoadonEfy.ResultInvoice
            Dim dr As DataRow
            Dim ID_hoa_don_dien_tu As String
            Dim idTransaction As String = ""
            Dim Dv As DataView = grdViewBienLai.DataSource
            If grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0 Then
                ID_hoa_don_dien_tu = Dv(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
                idTransaction = Dv(grdViewBienLai.CurrentRow.Index)("idTransaction")

                Dim dt As DataTable = clsBL.Load_BienLaiThu(Dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString)
                ' These columns are added without checking, so this expects a table from
                ' Load_BienLaiThu that lacks all six; ID_hoa_don_dien_tu must already be in the
                ' loaded table, since it is not added here.
                dt.Columns.Add("templateNo")
                dt.Columns.Add("serialNo")
                dt.Columns.Add("paymentMethod")
                dt.Columns.Add("userNameCreator")
                dt.Columns.Add("userID")
                dt.Columns.Add("department_code")
                Dim dtChiTiet As DataTable = clsBL.Load_BienLaiThu_ChiTiet(Dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString)
                dr = dt.Rows(0)
                ' The row's idTransaction, not its stored ID_hoa_don_dien_tu, is sent as the
                ' invoice key for the cancel.
                dr("ID_hoa_don_dien_tu") = idTransaction
                dr("templateNo") = templateNo
                dr("userNameCreator") = gobjUser.UserName
                dr("userID") = gobjUser.UserID
                dr("department_code") = gobjUser.ID_phong

                rsltInvoice = hoadonBL.TaoHoaDon(dr, dtChiTiet, UserName, PassWord, Url_address, Id_form_release, "7", base64)
                If rsltInvoice.status = "success" Then
                    clsBL.Update_BienLaiThu_HoaDonDienTuEFY(Dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString, rsltInvoice.data.invoice.his_id, _
                                                "cancelled", rsltInvoice.data.invoice.invoice_number, rsltInvoice.data.invoice.invoice_code, rsltInvoice.data.invoice.number_form, _
                                                rsltInvoice.data.invoice.symbol, rsltInvoice.data.invoice.invoice_date)

                    ' The receipt is cancelled in the database only after the service reports
                    ' success, with a fixed reason text and the current user.
                    clsBL_.Update_BienLaiThu_HuyPhieu(Dv(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString, gobjUser.UserName, "Hủy hóa đơn điện tử")
                    'Lưu nhật ký
                    Dim strNoi_dung As String = ""
                    strNoi_dung = "Hủy biên lai, số phiếu: " + Dv(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString
                    SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, strNoi_dung)

                    Call Load_BienLai()
                Else
                    Call Thongbao("Không hủy được hóa đơn điện tử nào, có lỗi hủy hóa đơn điện tử như sau: " + rsltInvoice.message)
                End If
            Else
                Call Thongbao("Bạn phải chọn biên lai để hủy !")
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the status combo is set to index 0 before SetQuyenTruyCap, and parameters
    ''' are read before any button can use them. Loader is set last so the listing handlers stay
    ''' inert during setup.
    ''' </summary>
    Private Sub frmBienLaiThuList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadComboBox() 'Load du lieu vao cac combobox
        ' Setting index 0 raises cmbTrangThaiHoaDon_SelectedIndexChanged, which enables only the
        ' create button; SetQuyenTruyCap then applies the user's rights to the create and cancel
        ' buttons.
        cmbTrangThaiHoaDon.SelectedIndex = 0
        DocThamSoHeThong()
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        SetUpDataGridView(grdViewBienLai)
        txtNguoi_thu.Text = gobjUser.FullName
        ' The collector box is enabled for two named accounts, or whenever the Don_vi_su_dung
        ' parameter is not "HV_TAICHINH".
        If (gobjUser.UserName = "garvilin" Or gobjUser.UserName = "ketoan01" Or Not Don_vi_su_dung = "HV_TAICHINH") Then
            txtNguoi_thu.Enabled = True
        End If
        SetQuyenTruyCap(Nothing, cmdCreateHoaDon, Nothing, cmdCancel)
        ' The default range is the last 30 days, ending now.
        dtpTu_ngay.Value = Now.AddDays(-30)
        dtpDen_ngay.Value = Now
        Loader = True
    End Sub

    Private Sub frmBienLaiThuList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim bgRect As New Rectangle(0, 0, Width, Height)
        ' Fills the whole client area with a vertical gradient from gBgColor1 to gBgColor2; the
        ' brush is disposed after each paint.
        Dim bgBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(bgRect, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(bgBrush, 0, 0, Width, Height)
        bgBrush.Dispose()
    End Sub

    Private Sub frmBienLaiThuList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' Any class-tree selection after load clears the grid, so the user must list again before
    ''' creating or cancelling invoices.
    ''' </summary>
    Private Sub trvLop_TreeNodeSelected_() Handles HeKhoaKhoaLop1.HeKhoaKhoaChuyenNganhLop_Selected_
        Try
            If Loader Then
                grdViewBienLai.DataSource = Nothing
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Chon on every row of the current filtered view only; with no list loaded, Dv is Nothing
    ''' and the resulting error is shown through Thongbao.
    ''' </summary>
    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            Dim Dv As DataView
            Dv = grdViewBienLai.DataSource
            For i As Integer = 0 To Dv.Count - 1
                Dv(i)("Chon") = chkAll.Checked
            Next
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Indexes follow the filter branches in Load_BienLai: 0 allows only create, 1 allows cancel
    ''' and print, 2 allows none.
    ''' </summary>
    Private Sub cmbTrangThaiHoaDon_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTrangThaiHoaDon.SelectedIndexChanged
        Try
            Select Case cmbTrangThaiHoaDon.SelectedIndex
                Case 0
                    cmdCreateHoaDon.Enabled = True
                    cmdCancel.Enabled = False
                    cmdPrint.Enabled = False
                Case 1
                    cmdCreateHoaDon.Enabled = False
                    cmdCancel.Enabled = True
                    cmdPrint.Enabled = True
                Case 2
                    cmdCreateHoaDon.Enabled = False
                    cmdCancel.Enabled = False
                    cmdPrint.Enabled = False
            End Select
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Load_BienLai()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Call Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdCreateHoaDon_Click(sender As Object, e As EventArgs) Handles cmdCreateHoaDon.Click
        ' The EFY path takes no typed credentials; the ERP path needs both boxes filled and
        ' overwrites the parameter credentials with them.
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "EFY" Then
            TaoHoaDonDienTuEFY()
        Else
            'ERP
            If Not txtUserName.Text = "" And Not txtPassWord.Text = "" Then
                UserName = txtUserName.Text
                PassWord = txtPassWord.Text
                TaoHoaDonDienTuERP()
            Else
                Call Thongbao("Bạn hãy nhập tên đăng nhập và mật khẩu vào hệ thống hóa đơn điện tử !")
            End If
        End If
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        ' Uses the same provider choice and credential rule as cmdCreateHoaDon_Click, so both
        ' buttons always talk to the same service.
        If HoaDonDienTu_CongTy_TichHop.ToUpper = "EFY" Then
            HuyHoaDonDienTuEFY()
        Else
            'ERP
            If Not txtUserName.Text = "" And Not txtPassWord.Text = "" Then
                UserName = txtUserName.Text
                PassWord = txtPassWord.Text
                HuyHoaDonDienTuERP()
            Else
                Call Thongbao("Bạn hãy nhập tên đăng nhập và mật khẩu vào hệ thống hóa đơn điện tử !")
            End If
        End If
    End Sub

    Private Sub cmdPrint_Click_1(sender As Object, e As EventArgs) Handles cmdPrint.Click

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
