' Replaces an already issued electronic invoice, and emails invoice PDFs, for the receipts listed
' in the form's grid grdViewBienLai. Both use the ServiceHoaDonVNPT.ServiceHoaDon client and the
' BienLaiThuHoaDonDienTu_BLL data layer. Replacement works only on the grid's current row: it
' checks that the invoice falls in the current calendar quarter, loads the receipt and its detail
' lines, builds a ReplaceInv payload, calls replaceInv, then writes each returned result back
' through the BLL and reloads the list. Mailing walks every checked row, downloads its PDF by
' idTransaction and sends it to that row's Email. Both methods take service URLs and credentials
' from form-level members.
Imports Newtonsoft.Json
Imports ServiceHoaDonVNPT
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Business
Imports GarviLin.Catalogue
Imports TVAC = GarviLin.Catalogue.VisualConstant
Imports TVAM = GarviLin.Catalogue.VisualMessage
Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and sends a replacement for the invoice on the grid's current row, then records the
    ''' outcome. Every failure, including a null table or a missing column, is caught and shown to
    ''' the user as a message box.
    ''' </summary>
    Private Sub ThayTheHoaDonDienTuVNPT()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim objBienLaiThuHoaDonDienTuBLL As New BienLaiThuHoaDonDienTu_BLL
            Dim dvBienLai As DataView = grdViewBienLai.DataSource

            Dim servicetakehd As ServiceHoadonEfy.ServiceHoadon

            servicetakehd = New ServiceHoadonEfy.ServiceHoadon
            Dim service As New ServiceHoaDonVNPT.ServiceHoaDon
            service.UrlPortalService = UrlPortalService
            service.UrlPublishService = UrlPublishService
            service.UrlBusinessService = UrlBusinessService

            Dim sohdthaythe As Integer = 0


            Dim replaceInv As New ServiceHoaDonVNPT.ReplaceInv

            Dim kieuHD As Integer

            Dim typeDieuChinh As Integer = cboLoaiDieuChinh.SelectedIndex
            Dim issuedDateHD As Date
            Dim quyHD As Integer
            Dim quyNow As Integer
            Dim kiemTraTong As String
            Dim i As Integer

            Dim InvDatasResult As New ServiceHoaDonVNPT.InvDatasResult

            kieuHD = cboHDDT.SelectedIndex

            ' With no current row the issue date falls back to now. The quarter check below then
            ' passes, and the next branch reports that no invoice was selected.
            If (grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0) Then
                issuedDateHD = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("invoice_date")
            Else
                issuedDateHD = System.DateTime.Now
            End If
            ' Integer division maps months to quarters: month 5 gives (5-1)\3+1 = 2, and month 12
            ' gives 11\3+1 = 4.
            quyHD = (issuedDateHD.Month - 1) \ 3 + 1
            quyNow = (System.DateTime.Now.Month - 1) \ 3 + 1

            ' Replacement is allowed only when the invoice's quarter and year both match today's,
            ' so a same-quarter invoice from last year is rejected.
            If (quyHD = quyNow And issuedDateHD.Year = System.DateTime.Now.Year) Then

                If (grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0) Then

                    Dim InvNoBase As String = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv").ToString()
                    Dim KeyInvoiceNoBase As String = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai").ToString
                    ' The invoice key comes from the student code plus the receipt ID, through
                    ' KhoaHoaDonDienTu.
                    Dim keyInv As String = KhoaHoaDonDienTu(InvNoBase, KeyInvoiceNoBase)
                    ' idTransaction identifies the original invoice that replaceInv is asked to
                    ' replace.
                    Dim idTransaction As String = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("idTransaction")

                    Dim customerSV As New ServiceHoaDonVNPT.Customer

                    Dim dtBienLaiThu As DataTable
                    Dim dtRow As DataRow

                    ' Kiểm tra là hóa đơn loại nào, dựa vào kieuHD : = 0 HDDT trường, = 1, 2 HDDT Viện
                    If kieuHD = 0 Then

                        dtBienLaiThu = objBienLaiThuHoaDonDienTuBLL.Load_BienLaiThu(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai"))

                    Else
                        dtBienLaiThu = objBienLaiThuHoaDonDienTuBLL.Load_BienLaiThu_All(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai"))

                    End If

                    ' An empty receipt table skips the service call and shows the "no fee items"
                    ' message instead.
                    If dtBienLaiThu.Rows.Count > 0 Then

                        ' DataColumnCollection.Add throws on a duplicate name. These six columns
                        ' must therefore not already exist in the loaded table, while
                        ' ID_hoa_don_dien_tu is guarded.
                        dtBienLaiThu.Columns.Add("templateNo")
                        dtBienLaiThu.Columns.Add("serialNo")
                        dtBienLaiThu.Columns.Add("paymentMethod")
                        dtBienLaiThu.Columns.Add("userNameCreator")
                        dtBienLaiThu.Columns.Add("userID")
                        dtBienLaiThu.Columns.Add("department_code")
                        If Not dtBienLaiThu.Columns.Contains("ID_hoa_don_dien_tu") Then dtBienLaiThu.Columns.Add("ID_hoa_don_dien_tu")

                        ' Only the first row of the loaded receipt table is filled in and read for
                        ' the payment method.
                        dtRow = dtBienLaiThu.Rows(0)
                        Dim InvNoBase2 As String = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv").ToString()
                        Dim KeyInvoiceNoBase2 As String = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai").ToString
                        keyInv = KhoaHoaDonDienTu(InvNoBase2, KeyInvoiceNoBase2)

                        dtRow("ID_hoa_don_dien_tu") = keyInv
                        dtRow("templateNo") = templateNo
                        ' The transfer branch runs only when Gian_thu is non-empty and converts to
                        ' True. An empty or False value gives cash.
                        If Not (dtRow("Gian_thu").ToString = "") AndAlso CBool(dtRow("Gian_thu").ToString) = True Then
                            dtRow("paymentMethod") = "CK"
                        Else
                            dtRow("paymentMethod") = "Tiền mặt"
                        End If
                        dtRow("userNameCreator") = gobjUser.UserName
                        dtRow("userID") = gobjUser.UserID
                        dtRow("department_code") = gobjUser.ID_phong


                        ' The issue-date picker overrides Ngay_thu only when its checkbox is
                        ' ticked.
                        If dtpNgay_phat_hanh.Checked = True Then
                            dtRow("Ngay_thu") = dtpNgay_phat_hanh.Value
                        End If

                        replaceInv.key = keyInv

                        ' A non-empty Ten_co_quan (organisation name) selects the
                        ' organisation-buyer layout. Otherwise the invoice is made out to the
                        ' student.
                        If dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ten_co_quan").ToString = "" Then
                            kiemTraTong = ""
                        Else
                            kiemTraTong = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ten_co_quan")
                        End If


                        If kiemTraTong <> "" Then

                            replaceInv.CusAddress = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Dia_chi_co_quan")
                            replaceInv.CusPhone = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Dienthoai_canhan")
                            replaceInv.CusName = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ten_co_quan")
                            replaceInv.CusCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv")
                            ' The buyer text is joined as Ho_ten-Ma_sv-Ten_lop-Chuyen_nganh.
                            replaceInv.Buyer = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ho_ten") + "-" + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv") + "-" + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ten_lop") + "-" + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Chuyen_nganh")


                            If Not IsDBNull(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue_sv")) Then
                                replaceInv.CusTaxCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue_sv")
                            End If

                            ' This check comes after the Ma_so_thue_sv one, so when both columns
                            ' have values, Ma_so_thue wins.
                            If Not IsDBNull(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue")) Then
                                replaceInv.CusTaxCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue")
                            End If

                            ' Empty phone and address are replaced by "---" so the payload never
                            ' carries blank contact fields.
                            If String.IsNullOrEmpty(replaceInv.CusPhone) Then
                                replaceInv.CusPhone = "---"
                            End If

                            If String.IsNullOrEmpty(replaceInv.CusAddress) Then
                                replaceInv.CusAddress = "---"
                            End If

                            ' KindOfService receives the current month number, for example 7 in
                            ' July, not the receipt's month.
                            replaceInv.KindOfService = Date.Now.Month
                        Else

                            ' In the student layout the class name (Ten_lop) is sent as the
                            ' address.
                            replaceInv.CusAddress = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ten_lop").ToString ' Địa chỉ
                            replaceInv.CusName = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ho_ten").ToString ' Tên khách hàng (Tên sinh viên/ học viên)
                            replaceInv.CusCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv").ToString ' Mã sinh viên nếu có
                            replaceInv.CusPhone = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Dienthoai_canhan").ToString ' số điện thoại
                            ' The student buyer line is the name followed by padding spaces and
                            ' "Mã SV:" with the student code.
                            replaceInv.Buyer = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ho_ten") + "         Mã SV: " + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv")

                            If Not IsDBNull(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue_sv")) Then
                                replaceInv.CusTaxCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue_sv")
                            End If

                            ' Same precedence as the organisation branch: Ma_so_thue overwrites
                            ' Ma_so_thue_sv when both are present.
                            If Not IsDBNull(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue")) Then
                                replaceInv.CusTaxCode = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_so_thue")
                            End If

                            If String.IsNullOrEmpty(replaceInv.CusPhone) Then
                                replaceInv.CusPhone = "---"
                            End If
                            If String.IsNullOrEmpty(replaceInv.CusAddress) Then
                                replaceInv.CusAddress = "---"
                            End If
                            replaceInv.KindOfService = Date.Now.Month
                        End If


                        ' Uses the same Gian_thu test as the data row, but sends the short code
                        ' "TM" for cash instead of the full wording.
                        If Not (dtRow("Gian_thu").ToString = "") AndAlso CBool(dtRow("Gian_thu").ToString) = True Then
                            replaceInv.PaymentMethod = "CK"
                        Else
                            replaceInv.PaymentMethod = "TM"
                        End If

                        Dim listProduct As New List(Of ServiceHoaDonVNPT.Product)


                        Dim dtReceiptDetail As DataTable
                        If kieuHD = 0 Then

                            dtReceiptDetail = objBienLaiThuHoaDonDienTuBLL.Load_BienLaiThu_ChiTiet(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai"))
                        Else

                            dtReceiptDetail = objBienLaiThuHoaDonDienTuBLL.Load_BienLaiThu_ChiTiet_All(dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai"))

                        End If

                        ' total adds up So_tien_thuc_nop over all detail lines. For example, lines
                        ' of 1,500,000 and 500,000 give 2,000,000, which feeds Total, Amount and
                        ' the amount in words.
                        Dim total As Integer
                        For index As Integer = 0 To dtReceiptDetail.Rows.Count - 1
                            Dim itemR As New ServiceHoaDonVNPT.Product

                            ' Each fee line becomes one product named "<fee> Học kỳ <term> năm học
                            ' <year>", with quantity 1 and price equal to its amount.
                            itemR.ProdName = dtReceiptDetail.Rows(index)("Ten_thu_chi") + " Học kỳ " + dtReceiptDetail.Rows(index)("Hoc_ky").ToString + " năm học " + dtReceiptDetail.Rows(index)("Nam_hoc").ToString
                            itemR.ProdPrice = dtReceiptDetail.Rows(index)("So_tien_thuc_nop")
                            itemR.ProdQuantity = 1
                            itemR.ProdUnit = "Khoản"
                            itemR.Amount = dtReceiptDetail.Rows(index)("So_tien_thuc_nop")
                            listProduct.Add(itemR)

                            total += itemR.Amount

                        Next


                        ' Total and Amount are the same figure because VATAmount is fixed at 0.
                        replaceInv.Products = listProduct
                        replaceInv.Total = Convert.ToInt32(total)
                        replaceInv.VATRate = "-1"
                        replaceInv.VATAmount = 0
                        replaceInv.Amount = Convert.ToInt32(total)
                        ' ChuyenChu converts the integer total to words, and " đồng" is appended.
                        replaceInv.AmountInWords = ChuyenChu(total) & " đồng"

                        ' Extra carries the receipt ID with the replacement request.
                        replaceInv.Extra = dvBienLai(grdViewBienLai.CurrentRow.Index).Item("ID_bien_lai")
                        ' ArisingDate is today's short date string, not the original invoice date.
                        replaceInv.ArisingDate = DateTime.Now.ToShortDateString

                        replaceInv.PaymentStatus = 1

                        ' Sends the replacement with the account and user credentials plus the
                        ' original invoice's idTransaction. The returned InvDatasResult drives
                        ' everything below.
                        InvDatasResult = service.replaceInv(replaceInv, AccountVNPT, ACPassVNPT, usernameVNPT, passVNPT, idTransaction, 0)

                    Else
                        Thongbao("Số phiếu:  " & dvBienLai(grdViewBienLai.CurrentRow.Index).Item("So_phieu").ToString & " của sinh viên: " + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ho_ten") + ", Mã SV: " + dvBienLai(grdViewBienLai.CurrentRow.Index).Item("Ma_sv") + " không có khoản thu nào theo yêu cầu tạo hóa đơn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Else
                    Thongbao("Bạn phải chọn hóa đơn để điều chỉnh !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn không thể thay thế hóa đơn của quý khác!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            ' This check runs after every branch above. When the quarter check failed or no row
            ' was chosen, InvDatasResult is still the instance created at the start.
            If (InvDatasResult.Status = True) Then

                Dim HDDT2 As String = UrlPublishService

                ' The label stored with the result starts as the publish URL itself. Each later
                ' matching substring test overwrites it, so the last match wins.
                If (UrlPublishService.Contains("DuPhong") Or UrlPublishService.Contains("duphong")) Then
                    HDDT2 = "HDDT Viện YHDP"
                End If
                If (UrlPublishService.Contains("Rang") Or UrlPublishService.Contains("rang")) Then
                    HDDT2 = "HDDT Viện Răng"
                End If

                If (UrlPublishService.Contains("hanoi") Or UrlPublishService.Contains("HaNoi")) Then
                    HDDT2 = "HDDT trường MIRATOR"
                End If

                ' Each returned item is written back and counted in i.
                For Each data As ServiceHoaDonVNPT.InvDataResult In InvDatasResult.Data

                    ' Records the replacement against the returned receipt ID, with action
                    ' "ReplaceInv", the new number, the current row's number_form and symbol, the
                    ' current time and the label. data.ID_Transaction is passed in two argument
                    ' positions.
                    objBienLaiThuHoaDonDienTuBLL.Update_BienLaiThu_HoaDonDienTuVNPT(data.ID_Bien_Lai, data.ID_Transaction, "ReplaceInv", data.num, data.ID_Transaction, dvBienLai(grdViewBienLai.CurrentRow.Index).Item("number_form"), dvBienLai(grdViewBienLai.CurrentRow.Index).Item("symbol"), Date.Now, HDDT2)
                    i += 1
                Next
            Else
                If Not String.IsNullOrEmpty(InvDatasResult.Message) Then
                    Thongbao(InvDatasResult.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

                End If


            End If
            ' The success message and the list reload (Load_BienLai) happen only when exactly one
            ' result item was processed.
            If i = 1 Then


                Thongbao("Đã thay thế hóa đơn điện tử thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)


                Load_BienLai()
            End If

            ' The cursor is reset here and again after the Try block, so the exception path also
            ' restores it.
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Emails each checked invoice as a PDF. email and pass are passed to SendHoaDon as the
    ''' sender's address and password.
    ''' </summary>
    Private Sub GuiMailHoaDonDienTuVNPT(email As String, pass As String)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim objBienLaiThuHoaDonDienTuBLL As New BienLaiThuHoaDonDienTu_BLL
            Dim dvBienLai As DataView = grdViewBienLai.DataSource

            Dim service As New ServiceHoaDonVNPT.ServiceHoaDon
            service.UrlPortalService = UrlPortalService
            service.UrlPublishService = UrlPublishService
            Dim DLHoaDon As New ServiceHoaDonVNPT.downloadInvPDFFkeyRespone
            Dim sohdMail As Integer = 0
            Dim sohdChon As Integer = 0

            Dim keyInv As String
            Dim kieuHD As Integer

            Dim idTransaction As String = ""
            kieuHD = cboHDDT.SelectedIndex

            ' sohdChon counts checked rows. sohdMail counts those whose download and send both
            ' succeeded, giving the "sent/selected" figure shown at the end.
            For index As Integer = 0 To dvBienLai.Count - 1
                ' CBool on the Chon value throws if it is DBNull. That exception stops the whole
                ' loop and lands in the Catch.
                If CBool(dvBienLai(index).Item("Chon")) Then
                    sohdChon += 1
                    keyInv = dvBienLai(index).Item("ID_hoa_don_dien_tu").ToString
                    idTransaction = dvBienLai(index).Item("idTransaction")

                    ' The PDF is fetched by idTransaction. A row whose download fails is skipped
                    ' silently and shows up only as a smaller sent count.
                    DLHoaDon = service.downloadInvPDFFkey(idTransaction, usernameVNPT, passVNPT)
                    If (DLHoaDon.Status = True) Then

                        ' The file name is the current date and time plus the student's name, with
                        ' "/", ".", ":" and spaces stripped so it is usable as an attachment name,
                        ' then given a ".pdf" extension.
                        Dim filename As String = (Date.Now.ToShortDateString & Now.TimeOfDay.ToString) + dvBienLai(index).Item("Ho_ten")
                        filename = filename.Replace("/", "")
                        filename = filename.Replace(".", "")
                        filename = filename.Replace(":", "")
                        filename = filename.Replace(" ", "")

                        filename = filename & ".pdf"

                        ' Sends to the row's Email address with a fixed subject and a greeting
                        ' naming the student and code, attaching DLHoaDon.Data under the built
                        ' file name.
                        Dim chuoi As Boolean = service.SendHoaDon(dvBienLai(index).Item("Email"), "Hóa đơn điện tử", "Evrenia xin chào quý học viên " + dvBienLai(index).Item("Ho_ten") + "-" + dvBienLai(index).Item("Ma_sv") + " , hóa đơn của bạn đã được thanh toán, vui lòng tải xuống ở phần đính kèm tệp!", pass, email, DLHoaDon.Data, filename)

                        If chuoi = True Then

                            sohdMail += 1 'Gửi đc 1 hóa đơn đến sinh viên thì cộng lên 1mảng hóa đơn gửi chạy vòng for biến này lên mấy thì nó báo gửi đc mấy hóa đơn
                        End If

                    End If

                End If

            Next

            ' With no checked rows, the user is told to select one. Otherwise the message depends
            ' on whether any send succeeded.
            If (sohdChon > 0) Then

                If sohdMail > 0 Then

                    Thongbao("Đã gửi hóa đơn điện tử thành công đến " & sohdMail.ToString & "/" & sohdChon.ToString & "!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Else
                    Thongbao("Không tạo gửi được bất kỳ hóa đơn nào.", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            Else
                Thongbao("Bạn phải chọn hóa đơn để gửi", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
        ' Repeats the cursor reset so it is restored even when an exception skipped the one inside
        ' Try.
        Me.Cursor = Cursors.Default


    End Sub

End Class
