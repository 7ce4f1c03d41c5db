' Cancels one electronic invoice or builds and publishes a batch of them from the receipt rows
' shown in grdViewBienLai. The cancel path works on the grid's current row only. It loads that
' receipt and its detail lines and sends them through ServiceHoadonEfy.TaoHoaDon. When the service
' answers "success", the returned invoice data is saved with status "cancelled". The create path
' collects every row marked Chon = "1" into a customer list and an invoice list, then makes one
' customer update call and one import-and-publish call for the whole batch. Both paths read
' form-level settings (templateNo, URLs, credentials) and gobjUser, and both reload the grid
' through Load_BienLai after a success.
Imports System.Security.Cryptography
Imports Newtonsoft.Json.Linq
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json
Imports System.Data.SqlClient
Imports C1.Win.C1FlexGrid
Imports C1.C1Report

Imports GarviLin.Catalogue
Imports GarviLin.Entity
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Report
Imports GarviLin.UniLibrary
Imports GarviLin.Client

Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

#Region "Variables"


#End Region

    Private Sub HuyHoaDonDienTuEFY()
        Try
            ' _cancel is True only for an explicit No answer, so any other dialog result goes on
            ' to the cancellation.
            Dim _cancel As Boolean = mdlMsg.Thongbao("Bạn có muốn hủy phiếu không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No
            If _cancel Then
                Return
            End If
            Dim oBienLaiThu As New BienLaiThuHoaDonDienTu_BLL
            Dim _serviceHDDT As New ServiceHoadonEfy.ServiceHoadon()
            Dim _dr As DataRow
            Dim _dt_BienLai As DataTable
            Dim _dt_BienLai_ChiTiet As DataTable
            Dim _dv As DataView
            Dim _ID_hoa_don_dien_tu As String
            Dim result As New ServiceHoadonEfy.ResultInvoice
            Dim _Ten_chuc_danh As String
            Dim _Bien_lai As String = ""
            ' CurrentRow.Index is used directly as an index into this DataView, so the grid's row
            ' order must match the view's order.
            _dv = CType(grdViewBienLai.DataSource, DataView)
            If grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0 Then
                _ID_hoa_don_dien_tu = _dv.Item(grdViewBienLai.CurrentRow.Index)("ID_hoa_don_dien_tu").ToString()
                ' CStr throws on a DBNull idTransaction; the outer Catch then shows the exception
                ' text instead of cancelling.
                Dim id_trans_transCode = CStr(_dv.Item(grdViewBienLai.CurrentRow.Index)("idTransaction"))
                _dt_BienLai = oBienLaiThu.Load_BienLaiThu(CInt(_dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString()))
                ' These extra columns let the single receipt row carry template, creator and
                ' department values to the service call. Columns.Add throws if the loaded table
                ' already has a column of the same name.
                _dt_BienLai.Columns.Add("templateNo")
                _dt_BienLai.Columns.Add("serialNo")
                _dt_BienLai.Columns.Add("paymentMethod")
                _dt_BienLai.Columns.Add("userNameCreator")
                _dt_BienLai.Columns.Add("userID")
                _dt_BienLai.Columns.Add("department_code")
                _dt_BienLai_ChiTiet = oBienLaiThu.Load_BienLaiThu_ChiTiet(CInt(_dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString()))

                ' Rows(0) throws when Load_BienLaiThu returns no row, which ends in the Catch
                ' message.
                _dr = _dt_BienLai.Rows(0)
                ' The request carries the grid's idTransaction value in the ID_hoa_don_dien_tu
                ' column rather than the value stored in the loaded row.
                _dr("ID_hoa_don_dien_tu") = id_trans_transCode
                ' serialNo and paymentMethod are left as DBNull on this path.
                _dr("templateNo") = templateNo

                _dr("userNameCreator") = gobjUser.UserName
                _dr("userID") = gobjUser.UserID
                _dr("department_code") = gobjUser.ID_phong
                ' The credentials, Url_address, Id_form_release and base64 values come from
                ' form-level members; "7" is passed as a literal.
                result = _serviceHDDT.TaoHoaDon(_dr, _dt_BienLai_ChiTiet, UserName, PassWord, Url_address, Id_form_release, "7", base64)
                ' Only the exact text "success" counts; any other status leaves the receipt
                ' unchanged and shows result.message.
                If result.status = "success" Then
                    ' CDate parses invoice_date using the current culture, so a date string in
                    ' another format throws here after the service has already answered.
                    oBienLaiThu.Update_BienLaiThu_HoaDonDienTuEFY(CInt(_dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai").ToString()), result.data.invoice.his_id, "cancelled", result.data.invoice.invoice_number, result.data.invoice.invoice_code, result.data.invoice.number_form, result.data.invoice.symbol, CDate(result.data.invoice.invoice_date))
                    Dim sSQL As String = ""
                    ' Despite its name, sSQL holds log text built from So_phieu, not a query.
                    sSQL = "Hủy biên lai, số phiếu: " & _dv.Item(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString()
                    SaveLog(LoaiSuKien.Xoa, sSQL)
                    Call Load_BienLai()
                Else
                    mdlMsg.Thongbao("Không hủy được hóa đơn điện tử nào, có lỗi hủy hóa đơn điện tử như sau: " & result.message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If


            Else
                Call Thongbao("Bạn phải chọn biên lai để hủy !", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub TaoHoaDonDienTuVNPT()
        Try
            ' The cursor is reset on every exit: before the early Exit Sub, at the end of the Try,
            ' and again after the Catch.
            Cursor = Cursors.WaitCursor
            Dim nSoLuongHDDTThucHienOK As Integer
            Dim oBienLaiThu As New BienLaiThuHoaDonDienTu_BLL
            Dim _dv As DataView
            _dv = CType(grdViewBienLai.DataSource, DataView)
            Dim oService As New ServiceHoaDonVNPT.ServiceHoaDon()
            oService.UrlPortalService = UrlPortalService
            oService.UrlPublishService = UrlPublishService

            ' iSoBienLaiSua counts selected rows, which separates "nothing selected" from "nothing
            ' published" in the final messages.
            Dim iSoBienLaiSua As Integer = 0
            'Cập nhật thông tin khách hàng trên hệ thống VNPT
            Dim oCusDataModel As New ServiceHoaDonVNPT.CusDataModel
            Dim lstCus As New List(Of ServiceHoaDonVNPT.Customer)
            Dim oInvData As New ServiceHoaDonVNPT.InvData()
            ' Index 0 of cboHDDT loads receipts and details with Load_BienLaiThu and
            ' Load_BienLaiThu_ChiTiet; any other index uses the _All variants for both.
            Dim nPaymentMethod As Integer = cboHDDT.SelectedIndex
            oInvData.Invoices = New List(Of ServiceHoaDonVNPT.Inv)

            ' Nothing is sent inside this loop; every selected row only adds one customer and one
            ' invoice to in-memory lists.
            For iRowIndex As Integer = 0 To _dv.Count - 1
                If _dv.Item(iRowIndex)("Chon").ToString = "1" Then
                    Dim oCus As New ServiceHoaDonVNPT.Customer
                    iSoBienLaiSua += 1
                    Dim _dtBienLai As DataTable
                    If nPaymentMethod = 0 Then
                        _dtBienLai = oBienLaiThu.Load_BienLaiThu(CInt(_dv.Item(iRowIndex)("ID_bien_lai")))
                    Else
                        _dtBienLai = oBienLaiThu.Load_BienLaiThu_All(CInt(_dv.Item(iRowIndex)("ID_bien_lai")))
                    End If


                    ' A selected receipt with no row shows a message and exits the whole method,
                    ' so invoices already collected from earlier rows are not sent either.
                    If _dtBienLai.Rows.Count > 0 Then
                        _dtBienLai.Columns.Add("templateNo")
                        _dtBienLai.Columns.Add("serialNo")
                        _dtBienLai.Columns.Add("paymentMethod")
                        _dtBienLai.Columns.Add("userNameCreator")
                        _dtBienLai.Columns.Add("userID")
                        _dtBienLai.Columns.Add("department_code")

                        ' This column is added only when missing, because Columns.Add would throw
                        ' on a duplicate name.
                        If Not _dtBienLai.Columns.Contains("ID_hoa_don_dien_tu") Then
                            _dtBienLai.Columns.Add("ID_hoa_don_dien_tu")
                        End If

                        Dim _drBienLai As DataRow = _dtBienLai.Rows(0)

                        'Create Transaction Code
                        Dim _Uniqid As String = KhoaHoaDonDienTu(_dv.Item(iRowIndex)("Ma_sv"), _dv.Item(iRowIndex)("ID_bien_lai"))
                        ' The same value becomes oInv.key, tying the invoice to this row.
                        _drBienLai("ID_hoa_don_dien_tu") = _Uniqid
                        _drBienLai("templateNo") = templateNo
                        'END

                        If _drBienLai("Gian_thu").ToString = "" OrElse CBool(_drBienLai("Gian_thu").ToString) = False Then
                            _drBienLai("paymentMethod") = "Tiền mặt"
                        Else
                            _drBienLai("paymentMethod") = "CK"
                        End If

                        _drBienLai("userNameCreator") = gobjUser.UserName
                        _drBienLai("userID") = gobjUser.UserID
                        _drBienLai("department_code") = gobjUser.ID_phong

                        'Ngày hóa đơn = Ngày phát hành
                        If dtpNgay_phat_hanh.Checked = True Then
                            ' The issue date replaces Ngay_thu only when the picker is checked.
                            ' ArisingDate below uses it too, or today's date otherwise.
                            _drBienLai("Ngay_thu") = dtpNgay_phat_hanh.Value
                        End If

                        'Khai báo thông tin về hóa đơn
                        Dim oInv As New ServiceHoaDonVNPT.Inv
                        Dim oInvoice As New ServiceHoaDonVNPT.Invoice
                        oInv.key = _Uniqid

                        Dim strMSThueSDDV As String
                        ' ToString turns DBNull into "", so a null Ten_co_quan picks the
                        ' individual branch (CusType "0"); any text picks the organisation branch
                        ' (CusType "1").
                        If _dv.Item(iRowIndex)("Ten_co_quan").ToString = "" Then
                            strMSThueSDDV = ""
                        Else
                            strMSThueSDDV = CStr(_dv.Item(iRowIndex)("Ten_co_quan"))
                        End If

                        If strMSThueSDDV <> "" Then
                            ' CStr throws on DBNull in these fields, unlike the ToString reads in
                            ' the individual branch.
                            oCus.Address = CStr(_dv.Item(iRowIndex)("Dia_chi_co_quan"))
                            oCus.Email = CStr(_dv.Item(iRowIndex)("Email"))
                            oCus.Phone = CStr(_dv.Item(iRowIndex)("Dienthoai_canhan"))
                            oCus.Name = CStr(_dv.Item(iRowIndex)("Ten_co_quan"))
                            oCus.Code = CStr(_dv.Item(iRowIndex)("Ma_sv"))
                            ' Ma_so_thue is assigned second, so it wins when both tax codes are
                            ' present; with neither, TaxCode is never set in this branch.
                            If IsDBNull(_dv.Item(iRowIndex)("Ma_so_thue_sv")) = False Then
                                oCus.TaxCode = CStr(_dv.Item(iRowIndex)("Ma_so_thue_sv"))
                            End If
                            If IsDBNull(_dv.Item(iRowIndex)("Ma_so_thue")) = False Then
                                oCus.TaxCode = CStr(_dv.Item(iRowIndex)("Ma_so_thue"))
                            End If
                            ' Empty contact fields and the unused bank and contact fields are
                            ' filled with the placeholder "---".
                            If String.IsNullOrEmpty(oCus.Phone) Then oCus.Phone = "---"
                            If String.IsNullOrEmpty(oCus.Address) Then oCus.Address = "---"
                            If String.IsNullOrEmpty(oCus.Email) Then oCus.Email = "---"
                            oCus.BankAccountName = "---"
                            oCus.BankName = "---"
                            oCus.BankNumber = "---"
                            oCus.Fax = "---"
                            oCus.ContactPerson = "---"
                            oCus.RepresentPerson = "---"
                            oCus.CusType = CStr(1)

                            oInvoice.CusCode = oCus.Code
                            oInvoice.CusAddress = oCus.Address
                            oInvoice.CusName = oCus.Name
                            ' KindOfService is the current month number as text, for example "3"
                            ' in March, whatever the receipt date.
                            oInvoice.KindOfService = CStr(Date.Now.Month)
                            ' Buyer joins name, student code, class and major with hyphens and
                            ' keeps only the first 200 characters, so a 230-character result loses
                            ' its last 30.
                            oInvoice.Buyer = _dv.Item(iRowIndex)("Ho_ten") + "-" + _dv.Item(iRowIndex)("Ma_sv") + "-" + _dv.Item(iRowIndex)("Ten_lop") + "-" + _dv.Item(iRowIndex)("Chuyen_nganh")
                            If oInvoice.Buyer.Length > 200 Then
                                oInvoice.Buyer = oInvoice.Buyer.Substring(0, 200)
                            End If
                            oInvoice.CusPhone = oCus.Phone
                            oInvoice.CusTaxCode = oCus.TaxCode
                        Else
                            ' For an individual, Ten_lop is sent as the address, and TaxCode is
                            ' forced to "".
                            oCus.Address = _dv.Item(iRowIndex)("Ten_lop").ToString
                            oCus.Name = _dv.Item(iRowIndex)("Ho_ten").ToString
                            oCus.Code = _dv.Item(iRowIndex)("Ma_sv").ToString
                            oCus.Email = _dv.Item(iRowIndex)("Email").ToString
                            oCus.Phone = _dv.Item(iRowIndex)("Dienthoai_canhan").ToString
                            If String.IsNullOrEmpty(oCus.Phone) Then oCus.Phone = "---"
                            If String.IsNullOrEmpty(oCus.Address) Then oCus.Address = "---"
                            If String.IsNullOrEmpty(oCus.Email) Then oCus.Email = "---"
                            oCus.TaxCode = ""
                            oCus.BankAccountName = "---"
                            oCus.BankName = "---"
                            oCus.BankNumber = "---"
                            oCus.Fax = "---"
                            oCus.ContactPerson = "---"
                            oCus.RepresentPerson = "---"
                            oCus.CusType = CStr(0)

                            oInvoice.CusCode = oCus.Code
                            oInvoice.CusAddress = oCus.Address
                            oInvoice.CusTaxCode = oCus.TaxCode
                            oInvoice.CusName = oCus.Name
                            oInvoice.KindOfService = CStr(Date.Now.Month)
                            ' The individual Buyer text is not truncated, unlike the organisation
                            ' branch.
                            oInvoice.Buyer = _dv.Item(iRowIndex)("Ho_ten") + "         Mã SV: " + _dv.Item(iRowIndex)("Ma_sv")
                            oInvoice.CusPhone = oCus.Phone

                        End If


                        ' One customer per selected row, all sent together in the single UpdateCus
                        ' call after the loop.
                        lstCus.Add(oCus)

                        '**************************************END*******************************************************
                        If _drBienLai("Gian_thu").ToString = "" OrElse CBool(_drBienLai("Gian_thu").ToString) = False Then
                            oInvoice.PaymentMethod = "TM"
                        Else
                            oInvoice.PaymentMethod = "CK"
                        End If

                        Dim oProduct As New List(Of ServiceHoaDonVNPT.Product)
                        Dim _dtBienLaiChiTiet As DataTable

                        If nPaymentMethod = 0 Then
                            _dtBienLaiChiTiet = oBienLaiThu.Load_BienLaiThu_ChiTiet(CInt(_dv.Item(iRowIndex)("ID_bien_lai")))
                        Else
                            _dtBienLaiChiTiet = oBienLaiThu.Load_BienLaiThu_ChiTiet_All(CInt(_dv.Item(iRowIndex)("ID_bien_lai")))
                        End If

                        ' Each detail line becomes one product with quantity 1, so price equals
                        ' amount. For example, lines of 1,500,000 and 200,000 give nSumTotal
                        ' 1,700,000.
                        Dim nSumTotal As Integer = 0
                        For iRowIndex1 As Integer = 0 To _dtBienLaiChiTiet.Rows.Count - 1
                            Dim oProd As New ServiceHoaDonVNPT.Product
                            oProd.ProdName = _dtBienLaiChiTiet.Rows(iRowIndex1)("Ten_thu_chi").ToString
                            ' The semester and school-year suffix is appended only when
                            ' Don_vi_su_dung equals this exact literal.
                            If Don_vi_su_dung = "RALBEVIK" Then
                                With oProd
                                    .ProdName &= " học kỳ " & _drBienLai("Hoc_ky").ToString & " năm học " & _drBienLai("Nam_hoc").ToString
                                End With
                            End If

                            oProd.ProdPrice = _dtBienLaiChiTiet.Rows(iRowIndex1)("So_tien_thuc_nop")
                            oProd.ProdQuantity = 1
                            oProd.ProdUnit = "Khoản"
                            oProd.Amount = _dtBienLaiChiTiet.Rows(iRowIndex1)("So_tien_thuc_nop")
                            oProduct.Add(oProd)
                            nSumTotal += oProd.Amount

                        Next
                        oInvoice.Products = oProduct
                        ' Total and Amount are both the plain sum, because DiscountAmount is "0"
                        ' and VATAmount is 0.
                        oInvoice.Total = Convert.ToInt32(nSumTotal)
                        oInvoice.DiscountAmount = "0"
                        oInvoice.VATRate = "-1"
                        oInvoice.VATAmount = 0
                        oInvoice.Amount = Convert.ToInt32(nSumTotal)

                        ' ChuyenChu spells out the same sum, and " đồng" is appended to the words.
                        oInvoice.AmountInWords = ChuyenChu(nSumTotal) + " đồng"
                        oInvoice.Extra = _dv.Item(iRowIndex)("ID_bien_lai")
                        ' ArisingDate matches the Ngay_thu override above: the picker value when
                        ' it is checked, otherwise now, formatted as a short date in the current
                        ' culture.
                        oInvoice.ArisingDate = If(dtpNgay_phat_hanh.Checked, dtpNgay_phat_hanh.Value, DateTime.Now).ToShortDateString()
                        oInvoice.PaymentStatus = 1
                        oInv.Invoice = oInvoice
                        oInvData.Invoices.Add(oInv)

                    Else

                        Call Thongbao("Số phiếu:  " + _dv.Item(iRowIndex)("So_phieu").ToString + " của sinh viên: " + _dv.Item(iRowIndex)("Ho_ten") + ", Mã SV: " + _dv.Item(iRowIndex)("Ma_sv") + " không có khoản thu nào theo yêu cầu tạo hóa đơn!", MsgBoxStyle.Information)
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
            Next
            oCusDataModel.Customers = lstCus

            'Cập nhật thông tin của khách hàng lên hệ thống VNPT
            Dim strMessage As String = oService.UpdateCus(oCusDataModel, usernameVNPT, passVNPT, 0)

            'Tạo hóa đơn trên hệ thống VNPT
            Dim oRet As New ServiceHoaDonVNPT.InvDatasResult
            ' All collected invoices go out in this one call; when Status is False, no receipt is
            ' updated.
            oRet = oService.ImportAndPublishInv(oInvData, AccountVNPT, ACPassVNPT, usernameVNPT, passVNPT, patternVNPT, serialVNPT, 0)
            If oRet.Status Then
                Dim strUrlPublishService As String = UrlPublishService
                For Each item In oRet.Data
                    ' Each returned item updates its own receipt with status "Done" and the
                    ' current time. ID_Transaction is stored both as the transaction id and as the
                    ' code.
                    oBienLaiThu.Update_BienLaiThu_HoaDonDienTuVNPT(item.ID_Bien_Lai, item.ID_Transaction, "Done", item.num, item.ID_Transaction, item.Pattern, item.serial, Date.Now, "VNPT")

                    nSoLuongHDDTThucHienOK += 1
                Next
            Else
                ' InputBox shows the service message as its editable default text; whatever the
                ' user enters is discarded.
                Dim frm = InputBox("Lỗi: ", , oRet.Message)
            End If

            ' After a failed import, the same oRet.Message appears a second time here, following
            ' the InputBox.
            If iSoBienLaiSua > 0 Then
                If nSoLuongHDDTThucHienOK > 0 Then
                    mdlMsg.Thongbao("Đã tạo " & nSoLuongHDDTThucHienOK.ToString & " hóa đơn điện tử thành công !", MsgBoxStyle.Information)
                    Call Load_BienLai()

                Else
                    mdlMsg.Thongbao("Không tạo được hóa đơn điện tử nào, có lỗi tạo hóa đơn điện tử như sau: " & oRet.Message, MsgBoxStyle.Information)
                End If
            Else
                Call Thongbao("Bạn phải chọn biên lai thu để tạo hóa đơn !", MsgBoxStyle.Information)
            End If

            Cursor = Cursors.Default
        Catch ex As Exception
            ' The exception text replaces the summary messages; the cursor is still restored by
            ' the statement after End Try.
            Call Thongbao(ex.Message, MsgBoxStyle.Information)
        End Try
        Cursor = Cursors.Default
    End Sub

End Class
