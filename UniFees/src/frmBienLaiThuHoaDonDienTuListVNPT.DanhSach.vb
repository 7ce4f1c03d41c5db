' Lists fee receipts for a date range and lets the user issue or cancel electronic invoices for
' them through two external invoice services. DocThamSoHeThong loads the service account, address,
' template and serial settings into form-level fields, so it must run before any create or cancel
' call. Load_BienLai fetches receipts from the business layer, adds a "Chon" selection column and
' narrows the view with a RowFilter built from the form's controls. TaoHoaDonDienTuERP and
' TaoHoaDonDienTuEFY walk the rows of that filtered view, send each ticked receipt to one service
' and save the returned invoice data. After any success they call Load_BienLai to refresh the
' grid.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Table
Imports Janus.Windows.GridEX
Imports C1.Win.C1FlexGrid
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Globalization
Imports Newtonsoft.Json
Imports HttpDownload

Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the semester and school-year lists, then sets their selection to -1 so that no
    ''' semester or year is preselected.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            Dim objBL As New DanhMuc_BLL
            Dim dt As New DataTable
            Add_Hocky(cmbHoc_ky)
            cmbHoc_ky.SelectedIndex = -1

            Add_Namhoc(cmbNam_hoc)
            cmbNam_hoc.SelectedIndex = -1


            cmbNam_hoc.SelectedIndex = -1
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Reads parameter group 5 once and pulls each value out by its key. These fields then feed
    ''' every service call below: credentials and Url_address for both services, and templateNo and
    ''' the serialNo_* values for invoice creation.
    ''' </summary>
    Private Sub DocThamSoHeThong()
        Dim objBL As New ThamSoHeThong_BLL
        Dim dv As DataView
        dv = objBL.Load_ThamSoHeThong(5).DefaultView
        UserName = objBL.Doc_tham_so(dv, "HoaDonDienTu_UserName")
        PassWord = objBL.Doc_tham_so(dv, "HoaDonDienTu_PassWord")
        serialCert = objBL.Doc_tham_so(dv, "HoaDonDienTu_serialCert")
        TieuDeMailXacNhan = objBL.Doc_tham_so(dv, "HoaDonDienTu_TieuDeMailXacNhan")
        NoiDungMailXacNhan = objBL.Doc_tham_so(dv, "HoaDonDienTu_NoiDungMailXacNhan")
        Url_address = objBL.Doc_tham_so(dv, "HoaDonDienTu_Url")
        templateNo = objBL.Doc_tham_so(dv, "HoaDonDienTu_templateNo")
        serialNo_Chinhquy = objBL.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Chinhquy")
        serialNo_Hoclai = objBL.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Hoclai")
        serialNo_Saudaihoc = objBL.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Saudaihoc")
        serialNo_Lienthong = objBL.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Lienthong")
        base64 = objBL.Doc_tham_so(dv, "HoaDonDienTu_base64_string")

        Id_form_release = objBL.Doc_tham_so(dv, "HoaDonDienTu_id_form_release")
        HoaDonDienTu_CongTy_TichHop = objBL.Doc_tham_so(dv, "HoaDonDienTu_CongTy_TichHop")
        Don_vi_su_dung = objBL.Doc_tham_so(dv, "Don_vi_su_dung")
    End Sub
    ''' <summary>
    ''' Does nothing until the Loader flag is set. It needs both the from-date and to-date pickers
    ''' checked, because the business-layer query is bounded by them; the other controls only refine
    ''' the DataView filter afterwards.
    ''' </summary>
    Private Sub Load_BienLai()
        Try
            If Not Loader Then Return
            Dim ls_ID_lop As String = ""
            Dim Tong_thu_cacloai_tiente, tong_tien_vnd, tong_tien_quydoi As Double
            ls_ID_lop = HeKhoaKhoaLop1.ID_lop_list
            ' When the first fee type is chosen, or no ID_he is selected, ",0" is appended to the
            ' class list, so rows with class ID 0 are fetched as well.
            If cmbLoai_thu.SelectedIndex = 0 Or HeKhoaKhoaLop1.ID_he = 0 Then
                ls_ID_lop = ls_ID_lop + ",0"
            End If

            If dtpTu_ngay.Checked And dtpDen_ngay.Checked Then
                clsBL = New BienLaiThuHoaDonDienTu_BLL

                Dim dv As DataView
                dv = clsBL.Load_BienLaiThu_List(ls_ID_lop, dtpTu_ngay.Value, dtpDen_ngay.Value).DefaultView
                ' The grid's tick box binds to "Chon", and the create methods read it row by row.
                ' It is added only when missing, so reloading never adds the column twice.
                If Not dv.Table.Columns.Contains("Chon") Then
                    dv.Table.Columns.Add("Chon", GetType(Boolean))
                End If
                ' Every filter starts from active, non-cancelled receipts with Thu_chi=1. Each
                ' condition below is ANDed on only when its control has a value.
                Dim Ls_RF As String = "1=1 AND Huy_phieu=0 AND Thu_chi=1"
                If cmbHoc_ky.SelectedValue > 0 Then
                    Ls_RF = Ls_RF & " AND Hoc_ky=" & cmbHoc_ky.SelectedValue.ToString
                End If
                If cmbNam_hoc.Text <> "" Then
                    Ls_RF = Ls_RF & " AND Nam_hoc='" & cmbNam_hoc.Text & "'"
                End If

                If cmbDot_thu.SelectedIndex >= 0 Then
                    Ls_RF = Ls_RF & " AND Dot_thu=" & (cmbDot_thu.SelectedIndex + 1).ToString
                End If
                ' The status list picks the invoice state: index 0 means no transaction id yet, 1
                ' means Done, 3 means AdjustInv and 4 means ReplaceInv. Any other index, including
                ' 2 and -1, falls to the cancelled branch.
                If cmbTrangThaiHoaDon.SelectedIndex = 0 Then

                    Ls_RF = Ls_RF & " AND idTransaction=''"
                ElseIf cmbTrangThaiHoaDon.SelectedIndex = 1 Then
                    Ls_RF = Ls_RF & " AND idTransaction<>'' AND InvoiceStatus='Done'"
                    If cboHeThongHDDT.SelectedIndex >= 0 Then
                        Ls_RF = Ls_RF & " AND TenHeThongVNPT= '" & cboHeThongHDDT.Text.ToString & "'"

                    End If
                ElseIf cmbTrangThaiHoaDon.SelectedIndex = 3 Then
                    Ls_RF = Ls_RF & " AND idTransaction<>'' AND InvoiceStatus='AdjustInv'"
                    If cboHeThongHDDT.SelectedIndex >= 0 Then
                        Ls_RF = Ls_RF & " AND TenHeThongVNPT= '" & cboHeThongHDDT.Text.ToString & "'"

                    End If
                ElseIf cmbTrangThaiHoaDon.SelectedIndex = 4 Then
                    Ls_RF = Ls_RF & " AND idTransaction<>'' AND InvoiceStatus='ReplaceInv'"
                    If cboHeThongHDDT.SelectedIndex >= 0 Then
                        Ls_RF = Ls_RF & " AND TenHeThongVNPT= '" & cboHeThongHDDT.Text.ToString & "'"

                    End If
                Else
                    Ls_RF = Ls_RF & " AND (Huy_hoa_don_dien_tu=1 OR InvoiceStatus='cancelled')"

                End If

                If dtpTuNgayPH.Checked Then

                    Dim ngay As Date = dtpTuNgayPH.Value
                    ' DataView date literals between # signs are read in invariant US order, so
                    ' the date is formatted MM/dd/yyyy with the invariant culture whatever the
                    ' machine's culture is.
                    Ls_RF = Ls_RF + " AND ( #" + ngay.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) + "# <= invoice_date)"
                End If

                If dtpDenNgayPH.Checked Then

                    Dim ngay As Date = dtpDenNgayPH.Value
                    ngay.AddDays(1)
                    ' The upper bound is pushed one day past the picked date. Picking the 10th
                    ' therefore puts the 11th in the filter, and invoice_date values later in the
                    ' day on the 10th still pass the >= test.
                    Dim dtASub As Date = dtpDenNgayPH.Value.AddDays(1)
                    Ls_RF = Ls_RF + " AND ( #" + dtASub.ToString("MM/dd/yyyy", CultureInfo.InvariantCulture) + "# >= invoice_date)"
                End If
                If cmbLoai_thu.SelectedIndex >= 0 Then
                    If cmbLoai_thu.SelectedIndex = 0 Then
                        Ls_RF = Ls_RF & " AND Nhap_hoc=1"
                    Else
                        Ls_RF = Ls_RF & " AND Nhap_hoc=0"
                    End If
                End If
                If txtMa_sv.Text <> "" Then

                    ' Single quotes are doubled so that a quote typed in the box stays inside the
                    ' filter's string literal.
                    Ls_RF = Ls_RF & " AND Ma_sv='" & txtMa_sv.Text.Replace("'", "''") & "'"
                End If
                If txtNguoi_thu.Text <> "" Then

                    ' The collector name matches counter receipts (Gian_thu=0), while the bank
                    ' text matches bank receipts (Gian_thu=1). The bank part applies only when the
                    ' collector box is not empty.
                    Ls_RF = Ls_RF & " AND ((Nguoi_thu='" & txtNguoi_thu.Text.Replace("'", "''") & "' AND Gian_thu=0)" & _
                                           " OR (Gian_thu=1 AND Nguoi_thu='" & txtNgan_hang.Text.Replace("'", "''") & "'))"
                End If
                ' This loop runs before the RowFilter is set, so the amount-in-words fill and the
                ' two totals cover every fetched row, not just the rows that will be shown.
                For i As Integer = 0 To dv.Count - 1
                    ' Lấy thông tin học phí của sinh viên theo từng kỳ thu
                    If dv.Item(i)("So_tien_chu").ToString = "" Then
                        ' Commas and dots are stripped from the amount's text before CInt. For
                        ' example, a text value "1,500,000" is converted as 1500000 and then
                        ' passed to ChuyenChu.
                        dv.Item(i)("So_tien_chu") = ChuyenChu(CInt(dv.Item(i)("So_tien").ToString.Replace(",", "").Replace(".", "")))
                    End If
                    If dv.Item(i)("Ngoai_te") = "VND" Then ' Tiền Việt Nam Đồng
                        tong_tien_quydoi += IIf(dv.Item(i)("So_tien").ToString = "", 0, dv.Item(i)("So_tien"))
                    Else
                        Tong_thu_cacloai_tiente += IIf(dv.Item(i)("So_tien").ToString = "", 0, dv.Item(i)("So_tien"))
                    End If

                Next
                ' The filter is applied last. lblSo_phieu therefore shows only the number of rows
                ' that pass it.
                dv.RowFilter = Ls_RF
                grdViewBienLai.DataSource = dv
                'Lấy ra số phiếu
                lblSo_phieu.Text = dv.Count
            Else
                Thongbao("Bạn phải chọn từ ngày, đến ngày để liệt kê phiếu !")
            End If
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a yyyyMMdd string by zero-padding the month and day to two digits. Month 3 becomes
    ''' "03" and day 12 stays "12", so year Y gives Y &amp; "03" &amp; "12".
    ''' </summary>
    Private Function ConvertDateSearch(d As Date) As String
        Dim namSearch As String = Year(d).ToString
        Dim thangSearch As String = IIf(Month(d).ToString.Length = 1, "0" & Month(d).ToString, Month(d).ToString)
        Dim ngaySearch As String = IIf(DateAndTime.Day(d).ToString.Length = 1, "0" & DateAndTime.Day(d).ToString, DateAndTime.Day(d).ToString)
        Return namSearch & thangSearch & ngaySearch
    End Function
    ''' <summary>
    ''' Walks the grid's current filtered view, so only visible ticked rows are sent. Each is sent
    ''' to the ServiceHoadon service one at a time, and one failing row does not stop the rest.
    ''' </summary>
    Private Sub TaoHoaDonDienTuERP()
        Try
            Dim demtao As Integer

            Me.Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL

            Dim dv As DataView
            dv = grdViewBienLai.DataSource
            Dim clsHD As New ServiceHoadon.HoaDonDienTu
            Dim data_invoice As New ServiceHoadon.ResultInvoice
            Dim dt As DataTable
            Dim dr As DataRow
            Dim bol_taophieu As Boolean = False
            Dim demchon As Integer = 0
            For i As Integer = 0 To dv.Count - 1
                bol_taophieu = dv.Item(i)("Chon")

                If bol_taophieu Then
                    demchon += 1
                    ' Lấy thông tin biên lai thu
                    dt = clsBL.Load_BienLaiThu(dv.Item(i)("ID_bien_lai"))
                    'Tao id_hoa_don_dien_tu 
                    dt.Columns.Add("templateNo")
                    dt.Columns.Add("serialNo")
                    dt.Columns.Add("paymentMethod")
                    dt.Columns.Add("userNameCreator")


                    ' Load_BienLaiThu returns a table for a single receipt, and only its first row
                    ' is filled in and sent; the four columns added above carry the extra values
                    ' the service call reads.
                    dr = dt.Rows(0)

                    ' The invoice key comes from the student code and receipt id. It is written
                    ' both to the request row and to the saved record, so the cancel method can
                    ' find the invoice later.
                    Dim id_hoa_don_dien_tu As String = KhoaHoaDonDienTu(dv.Item(i)("Ma_sv"), dv.Item(i)("ID_bien_lai"))
                    dr("ID_hoa_don_dien_tu") = id_hoa_don_dien_tu
                    dr("templateNo") = templateNo
                    If dv.Item(i)("So_tien").ToString <> "" Then
                        If dv.Item(i)("So_tien_chu").ToString = "" Then
                            dv.Item(i)("So_tien_chu") = ChuyenChu(CInt(dv.Item(i)("So_tien").ToString))
                        End If
                    End If
                    ' CBool is applied to Gian_thu directly here, so bank receipts are marked "CK"
                    ' and all others "Tiền mặt".
                    If CBool(dr("Gian_thu")) Then 'thu qua ngan hang
                        dr("paymentMethod") = "CK"

                    Else
                        dr("paymentMethod") = "Tiền mặt"
                    End If
                    dr("userNameCreator") = UserName
                    ' Dot_thu 4 or higher is checked first, so it picks serialNo_Hoclai whatever
                    ' ID_he is. Otherwise ID_he picks the series, and an ID_he not listed leaves
                    ' serialNo unset.
                    If dr("Dot_thu") >= 4 Then
                        dr("serialNo") = serialNo_Hoclai
                    ElseIf dr("ID_he") = 1 Then
                        dr("serialNo") = serialNo_Chinhquy
                    ElseIf dr("ID_he") = 18 Then
                        dr("serialNo") = serialNo_Saudaihoc
                    ElseIf dr("ID_he") = 17 Or dr("ID_he") = 20 Or dr("ID_he") = 13 Then
                        dr("serialNo") = serialNo_Lienthong
                    End If
                    ' When the issue-date picker is checked, its value replaces Ngay_thu on the
                    ' request row only; the stored receipt is not changed here.
                    If dtpNgay_phat_hanh.Checked Then
                        dr("Ngay_thu") = dtpNgay_phat_hanh.Value
                    End If
                    ' Lấy chi tiết biên lai
                    Dim dtchitiet As DataTable
                    dtchitiet = clsBL.Load_BienLaiThu_ChiTiet(dv.Item(i)("ID_bien_lai"))

                    'Gọi hàm tạo hóa đơn điện tử
                    data_invoice = clsHD.TaoHoaDon(dr, dtchitiet, UserName, PassWord, Url_address)
                    ' On success the transaction id, invoice number, invoice status and sign
                    ' status are saved against the receipt with the last flag False. On failure
                    ' the service message is put in the input box's text field for that row.
                    If data_invoice.succeeded Then
                        'Update lại tình trạng thanh toán.
                        clsBL.Update_BienLaiThu_HoaDonDienTu(dv.Item(i)("ID_bien_lai"), data_invoice.data.idTransaction, data_invoice.data.invoiceNo, data_invoice.data.InvoiceStatus, data_invoice.data.signStatus, id_hoa_don_dien_tu, False)
                        demtao += 1
                    Else

                        Dim output1 As String
                        output1 = InputBox("Lỗi:", , data_invoice.message)
                    End If
                End If
            Next
            ' data_invoice holds the result of the last receipt sent, so the "none created"
            ' message shows only that receipt's error.
            If demchon > 0 Then
                If demtao > 0 Then
                    Thongbao("Đã tạo " & demtao.ToString & " hóa đơn điện tử thành công !")
                    Load_BienLai()
                Else
                    Thongbao("Không tạo được hóa đơn điện tử nào, có lỗi tạo hóa đơn điện tử như sau: " & data_invoice.message)
                End If
            Else
                Thongbao("Bạn phải chọn biên lai thu để tạo hóa đơn !")

            End If

        Catch ex As Exception
            Thongbao(ex.Message)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Works only on the grid's current row. It reads that row from the bound DataView by the grid
    ''' row index, which assumes the grid rows follow the view's order.
    ''' </summary>
    Private Sub HuyHoaDonDienTuERP()

        Try
            If Thongbao("Bạn có muốn hủy phiếu không ?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then : Exit Sub : End If
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL
            Dim clsHD As New ServiceHoadon.HoaDonDienTu
            Dim data_invoice As New ServiceHoadon.ResultInvoice

            Dim ID_hoa_don_dien_tu, idTransaction As String
            idTransaction = ""
            Dim data_test As DataView
            data_test = grdViewBienLai.DataSource
            If Not grdViewBienLai.CurrentRow Is Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0 Then

                ID_hoa_don_dien_tu = data_test(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString
                idTransaction = data_test(grdViewBienLai.CurrentRow.Index)("idTransaction")
                ' The service cancels by the stored invoice key, with an empty first argument.
                ' Only after it succeeds is the local record changed.
                data_invoice = clsHD.XoaHoaDon("", ID_hoa_don_dien_tu, UserName, PassWord, Url_address)
                If data_invoice.succeeded Then
                    ' The transaction, number and status values are blanked and the last flag is
                    ' True. The cancellation is then logged with the receipt number, and the list
                    ' is reloaded.
                    clsBL.Update_BienLaiThu_HoaDonDienTu(data_test(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString, "", "", "", "", ID_hoa_don_dien_tu, True)
                    'ghi log
                    Dim strLog As String = ""
                    strLog = "Hủy biên lai, số phiếu: " & data_test(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString
                    SaveLog(LoaiSuKien.Xoa, strLog)
                    Load_BienLai()
                Else

                    Thongbao("Không hủy được hóa đơn điện tử nào, có lỗi hủy hóa đơn điện tử như sau: " & data_invoice.message)
                End If

            Else
                Thongbao("Bạn phải chọn biên lai để hủy !")
            End If

        Catch ex As Exception
            Thongbao(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Follows the same loop as TaoHoaDonDienTuERP but calls the ServiceHoadonEfy service. It adds
    ''' the logged-in user's name, id and department to the request, passes empty credentials, and
    ''' adds Id_form_release, "1" and base64.
    ''' </summary>
    Private Sub TaoHoaDonDienTuEFY()
        Try
            Dim demtao As Integer

            Me.Cursor = Cursors.WaitCursor
            Dim clsBL As New BienLaiThuHoaDonDienTu_BLL

            Dim dv As DataView
            dv = grdViewBienLai.DataSource
            Dim clsHDML As New ServiceHoadonEfy.ServiceHoadon
            Dim data_invoice As New ServiceHoadonEfy.ResultInvoice
            Dim dt As DataTable
            Dim dr As DataRow
            Dim bol_taophieu As Boolean = False
            Dim demchon As Integer = 0
            For i As Integer = 0 To dv.Count - 1
                bol_taophieu = dv.Item(i)("Chon")

                If bol_taophieu Then
                    demchon += 1
                    ' Lấy thông tin biên lai thu
                    dt = clsBL.Load_BienLaiThu(dv.Item(i)("ID_bien_lai"))
                    'Tao id_hoa_don_dien_tu 
                    dt.Columns.Add("templateNo")
                    dt.Columns.Add("serialNo")
                    dt.Columns.Add("paymentMethod")
                    dt.Columns.Add("userNameCreator")
                    dt.Columns.Add("userID")
                    dt.Columns.Add("department_code")


                    dr = dt.Rows(0)

                    Dim id_hoa_don_dien_tu As String = KhoaHoaDonDienTu(dv.Item(i)("Ma_sv"), dv.Item(i)("ID_bien_lai"))
                    dr("ID_hoa_don_dien_tu") = id_hoa_don_dien_tu
                    dr("templateNo") = templateNo
                    ' Unlike the other create method, an empty Gian_thu counts as not bank-paid
                    ' here. The empty-string test short-circuits to False before the text is
                    ' converted to Boolean, so the receipt gets "Tiền mặt".
                    If CBool(dr("Gian_thu").ToString <> "" AndAlso dr("Gian_thu").ToString) Then 'thu qua ngan hang
                        dr("paymentMethod") = "CK"

                    Else
                        dr("paymentMethod") = "Tiền mặt"
                    End If
                    dr("userNameCreator") = gobjUser.UserName
                    dr("userID") = gobjUser.UserID
                    dr("department_code") = gobjUser.ID_phong
                    If dtpNgay_phat_hanh.Checked Then
                        dr("Ngay_thu") = dtpNgay_phat_hanh.Value
                    End If
                    ' Lấy chi tiết biên lai
                    Dim dtchitiet As DataTable
                    dtchitiet = clsBL.Load_BienLaiThu_ChiTiet(dv.Item(i)("ID_bien_lai"))

                    'Gọi hàm tạo hóa đơn điện tử
                    data_invoice = clsHDML.TaoHoaDon(dr, dtchitiet, "", "", Url_address, Id_form_release, "1", base64)
                    ' This service reports success through status = "success". The saved record
                    ' takes its his_id, a fixed "Done" status, the invoice number, code, form and
                    ' symbol, and an invoice_date read with CDate in the current culture.
                    If data_invoice.status = "success" Then
                        'Update lại tình trạng thanh toán.
                        clsBL.Update_BienLaiThu_HoaDonDienTuEFY(dv.Item(i)("ID_bien_lai"), data_invoice.data.invoice.his_id, "Done", data_invoice.data.invoice.invoice_number, data_invoice.data.invoice.invoice_code, data_invoice.data.invoice.number_form, data_invoice.data.invoice.symbol, CDate(data_invoice.data.invoice.invoice_date))
                        demtao += 1
                    Else
                        ' A failure shows the message for that receipt and the loop moves on to
                        ' the next ticked row.
                        Thongbao(data_invoice.message)
                    End If
                End If
            Next
            If demchon > 0 Then
                If demtao > 0 Then
                    Thongbao("Đã tạo " & demtao.ToString & " hóa đơn điện tử thành công !")
                    Load_BienLai()
                Else
                    Thongbao("Không tạo được hóa đơn điện tử nào, có lỗi tạo hóa đơn điện tử như sau: " & data_invoice.message)
                End If
            Else
                Thongbao("Bạn phải chọn biên lai thu để tạo hóa đơn !")

            End If

            ' The cursor is reset both here and in the Catch block, so it returns to normal
            ' whether or not an exception is thrown.
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message)
        End Try
    End Sub

End Class
