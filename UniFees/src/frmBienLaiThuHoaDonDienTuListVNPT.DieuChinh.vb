' Sends an adjustment of the electronic invoice for the receipt selected in grdViewBienLai to the
' VNPT invoice service, then records the outcome locally. DieuChinhHoaDonDienTuVNPT reads the
' selected grid row together with the receipt header and detail tables from
' BienLaiThuHoaDonDienTu_BLL, and builds a ServiceHoaDonVNPT.AdjustInv with buyer data, one
' product per detail row and totals. It sends that object through adjustInv. Form state set
' elsewhere is read here: the three service URLs, the VNPT account and user credentials,
' templateNo, gobjUser, and the selections in cboHDDT, cboLoaiDieuChinh and dtpNgay_phat_hanh.
Imports C1.Win.C1FlexGrid
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Catalogue
Imports GarviLin.BLL.Client
Imports GarviLin.Entity.Business
Imports GarviLin.MarkCore
Imports Janus.Windows.GridEX
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security
Imports System.Math
Imports System.Data
Partial Public Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

#Region " Khai bao bien "
#End Region
#Region "Đi"
#End Region

    ''' <summary>
    ''' Works only on grdViewBienLai.CurrentRow, and its DataSource must be a DataView. Every
    ''' failure, including casts of DBNull grid values to String, ends in the Catch, which shows the
    ''' exception message.
    ''' </summary>
    Private Sub DieuChinhHoaDonDienTuVNPT()

        Try
            Cursor = Cursors.WaitCursor
            Dim db As New BienLaiThuHoaDonDienTu_BLL
            Dim dv As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim objservice As ServiceHoadonEfy.ServiceHoadon = New ServiceHoadonEfy.ServiceHoadon()
            Dim objservicevnptt As ServiceHoaDonVNPT.ServiceHoaDon = New ServiceHoaDonVNPT.ServiceHoaDon()
            objservicevnptt.UrlPortalService = UrlPortalService
            objservicevnptt.UrlPublishService = UrlPublishService
            objservicevnptt.UrlBusinessService = UrlBusinessService
            Dim cout As Integer = 0
            Dim invoiceData As ServiceHoaDonVNPT.AdjustInv = New ServiceHoaDonVNPT.AdjustInv
            ' The adjustment kind maps to invoiceData.Type further down: 0 gives 4, 1 gives 2, and
            ' any other index, including -1 when nothing is selected, gives 3.
            Dim index As Integer = cboLoaiDieuChinh.SelectedIndex
            ' At 0 the header and detail rows come from Load_BienLaiThu and
            ' Load_BienLaiThu_ChiTiet. Any other index, including -1, uses the _All variants.
            Dim index_hddt As Integer = cboHDDT.SelectedIndex
            ' The result object is created up front, so the Status check after the outer If still
            ' has an object when adjustInv was never called.
            Dim resultVNPT As ServiceHoaDonVNPT.InvDatasResult = New ServiceHoaDonVNPT.InvDatasResult
            Dim dt As DataTable
            Dim dt_chi_tiet As DataTable
            Dim row As DataRow
            If grdViewBienLai.CurrentRow IsNot Nothing AndAlso grdViewBienLai.CurrentRow.Index >= 0 Then
                ' The invoice key is built by KhoaHoaDonDienTu from the row's Ma_sv and
                ' ID_bien_lai. It becomes invoiceData.key and the header row's ID_hoa_don_dien_tu.
                Dim Key_ma_ID As String = KhoaHoaDonDienTu(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv"), dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai"))
                ' idTransaction is passed as the transaction argument of adjustInv. It is assigned
                ' to a String, so a DBNull value here throws.
                Dim vIDTransaction As String = dv(grdViewBienLai.CurrentRow.Index)("idTransaction")
                Dim _objInvoices As New ServiceHoaDonVNPT.Customer
                If index_hddt = 0 Then
                    dt = db.Load_BienLaiThu(CInt(dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")))
                Else
                    dt = db.Load_BienLaiThu_All(CInt(dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")))
                End If

                If dt.Rows.Count > 0 Then
                    ' These columns are added so the header row can hold the extra values.
                    ' DataColumnCollection.Add throws on a duplicate name, which is why only
                    ' ID_hoa_don_dien_tu is guarded.
                    dt.Columns.Add("templateNo")
                    dt.Columns.Add("serialNo")
                    dt.Columns.Add("paymentMethod")
                    dt.Columns.Add("userNameCreator")
                    dt.Columns.Add("userID")
                    dt.Columns.Add("department_code")
                    ' The tuition-only header already has the column (the ERP/EFY paths write it).
                    If Not dt.Columns.Contains("ID_hoa_don_dien_tu") Then dt.Columns.Add("ID_hoa_don_dien_tu")
                    ' Only the first header row is filled in. The details are loaded separately by
                    ' ID_bien_lai.
                    row = dt.Rows(0)

                    Key_ma_ID = KhoaHoaDonDienTu(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv"), dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai"))
                    row("ID_hoa_don_dien_tu") = Key_ma_ID
                    row("templateNo") = templateNo

                    ' An empty Gian_thu or one that parses as False means cash. For example,
                    ' "True" gives "CK". A value CBool cannot parse throws.
                    If row("Gian_thu").ToString = "" OrElse Not CBool(row("Gian_thu").ToString) Then
                        row("paymentMethod") = "Tiền mặt"
                    Else
                        row("paymentMethod") = "CK"
                    End If
                    row("userNameCreator") = gobjUser.UserName
                    row("userID") = gobjUser.UserID
                    row("department_code") = gobjUser.ID_phong
                    ' Ngay_thu on the header row is overwritten only when the issue-date picker is
                    ' checked.
                    If Me.dtpNgay_phat_hanh.Checked Then
                        row("Ngay_thu") = Me.dtpNgay_phat_hanh.Value
                    End If
                    invoiceData.key = Key_ma_ID
                    Dim vCustomerName As String
                    ' With an organization name, the invoice goes to the organization and the
                    ' student's name, code, class and major go into Buyer. Without one, the
                    ' student's name becomes CusName and class plus group becomes the
                    ' address.
                    If dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_co_quan").ToString = "" Then
                        vCustomerName = ""
                    Else
                        vCustomerName = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_co_quan"), String)
                    End If
                    If vCustomerName <> "" Then
                        invoiceData.CusAddress = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Dia_chi_co_quan"), String)
                        invoiceData.CusPhone = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Dienthoai_canhan"), String)
                        invoiceData.CusName = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_co_quan"), String)
                        invoiceData.CusCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv"), String)
                        ' The four values are joined with "-". For example, Ho_ten "A", Ma_sv
                        ' "01", Ten_lop "L1" and Chuyen_nganh "CN" give "A-01-L1-CN".
                        invoiceData.Buyer = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten") + "-" + dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv") + "-" + dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_lop") + "-" + dv.Item(grdViewBienLai.CurrentRow.Index)("Chuyen_nganh"), String)
                        If Not IsDBNull(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue_sv")) Then
                            invoiceData.CusTaxCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue_sv"), String)
                        End If
                        ' Checked after Ma_so_thue_sv, so when both are present Ma_so_thue wins.
                        If Not IsDBNull(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue")) Then
                            invoiceData.CusTaxCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue"), String)
                        End If
                        ' Empty phone and address are sent as "---" rather than left blank.
                        If String.IsNullOrEmpty(invoiceData.CusPhone) Then
                            invoiceData.CusPhone = "---"
                        End If
                        If String.IsNullOrEmpty(invoiceData.CusAddress) Then
                            invoiceData.CusAddress = "---"
                        End If
                        ' KindOfService is the current month number, for example 3 in March.
                        invoiceData.KindOfService = DateTime.Now.Month
                    Else
                        invoiceData.CusAddress = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_lop") + ", Tổ " + dv.Item(grdViewBienLai.CurrentRow.Index)("Ten_to"), String)
                        ' (This read Nien_khoa, the years of study, as the customer's name.)
                        invoiceData.CusName = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten"), String)
                        invoiceData.CusCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv"), String)
                        invoiceData.CusPhone = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Dienthoai_canhan"), String)
                        ' Name and student code are separated by a run of spaces plus the label
                        ' "Mã SV:".
                        invoiceData.Buyer = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten") + "         Mã SV: " + dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv"), String)

                        If Not IsDBNull(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue_sv")) Then
                            invoiceData.CusTaxCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue_sv"), String)
                        End If
                        If Not IsDBNull(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue")) Then
                            invoiceData.CusTaxCode = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_so_thue"), String)
                        End If
                        If String.IsNullOrEmpty(invoiceData.CusPhone) Then
                            invoiceData.CusPhone = "---"
                        End If
                        If String.IsNullOrEmpty(invoiceData.CusAddress) Then
                            invoiceData.CusAddress = "---"
                        End If
                        invoiceData.KindOfService = DateTime.Now.Month
                    End If

                    ' Same test as paymentMethod above, but the invoice uses the short codes TM
                    ' and CK.
                    If row("Gian_thu").ToString = "" OrElse Not CBool(row("Gian_thu").ToString) Then
                        invoiceData.PaymentMethod = "TM"
                    Else
                        invoiceData.PaymentMethod = "CK"
                    End If
                    Dim listProduct As List(Of ServiceHoaDonVNPT.Product) = New List(Of ServiceHoaDonVNPT.Product)
                    If index_hddt = 0 Then
                        dt_chi_tiet = db.Load_BienLaiThu_ChiTiet(CInt(dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")))
                    Else
                        dt_chi_tiet = db.Load_BienLaiThu_ChiTiet_All(CInt(dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai")))
                    End If
                    ' Amounts are summed as Integer. For example, detail rows of 1500000 and
                    ' 500000 give 2000000, which fills Total, Amount and AmountInWords.
                    Dim totalMoney As Integer = 0
                    ' Each detail row becomes one product with quantity 1 and unit "Khoản". Its
                    ' price and amount are both So_tien_thuc_nop, and its name follows the pattern
                    ' "<Ten_thu_chi> Học kỳ <Hoc_ky> năm học <Nam_hoc>".
                    For i As Integer = 0 To dt_chi_tiet.Rows.Count - 1
                        Dim product As ServiceHoaDonVNPT.Product = New ServiceHoaDonVNPT.Product
                        ' A DBNull Ten_thu_chi cannot be concatenated and throws. Hoc_ky and
                        ' Nam_hoc go through ToString.
                        product.ProdName = dt_chi_tiet.Rows(i)("Ten_thu_chi") + " Học kỳ " + dt_chi_tiet.Rows(i)("Hoc_ky").ToString + " năm học " + dt_chi_tiet.Rows(i)("Nam_hoc").ToString
                        product.ProdPrice = CType(dt_chi_tiet.Rows(i)("So_tien_thuc_nop"), String)
                        product.ProdQuantity = 1
                        product.ProdUnit = "Khoản"
                        product.Amount = CType(dt_chi_tiet.Rows(i)("So_tien_thuc_nop"), String)
                        listProduct.Add(product)
                        totalMoney += product.Amount
                    Next
                    invoiceData.Products = listProduct
                    invoiceData.Total = Convert.ToInt32(totalMoney)
                    invoiceData.VATRate = "-1"
                    ' VATAmount is 0, so Amount equals Total.
                    invoiceData.VATAmount = 0
                    invoiceData.Amount = Convert.ToInt32(totalMoney)
                    ' The spoken total is whatever ChuyenChu returns for totalMoney, with " đồng"
                    ' appended.
                    invoiceData.AmountInWords = ChuyenChu(totalMoney) + " đồng"
                    ' Extra carries the receipt ID.
                    invoiceData.Extra = CType(dv.Item(grdViewBienLai.CurrentRow.Index)("ID_bien_lai"), String)
                    ' ArisingDate is today's date in the short date format of the current culture,
                    ' not Ngay_thu.
                    invoiceData.ArisingDate = DateTime.Now.ToShortDateString()
                    invoiceData.PaymentStatus = 1
                    ' The selected kind is applied just before the adjustInv call, which passes
                    ' invoiceData, both credential pairs, vIDTransaction and 0.
                    Select Case index
                        Case 0
                            invoiceData.Type = 4
                        Case 1
                            invoiceData.Type = 2
                        Case Else
                            invoiceData.Type = 3
                    End Select
                    'Vnpt
                    resultVNPT = objservicevnptt.adjustInv(invoiceData, AccountVNPT, ACPassVNPT, usernameVNPT, passVNPT, vIDTransaction, 0)
                Else
                    ' Reached when the header query returns no rows. No service call is made, so
                    ' the result check below takes its else branch.
                    Thongbao("Số phiếu:  " + dv.Item(grdViewBienLai.CurrentRow.Index)("So_phieu").ToString + " của sinh viên: " + dv.Item(grdViewBienLai.CurrentRow.Index)("Ho_ten") + ", Mã SV: " + dv.Item(grdViewBienLai.CurrentRow.Index)("Ma_sv") + " không có khoản thu nào theo yêu cầu tạo hóa đơn!", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If


            Else
                Thongbao("Bạn phải chọn hóa đơn để điều chỉnh !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

            'Update du lieu co quan thue va thong bao da phat hanh
            If resultVNPT.Status Then
                ' The stored portal label defaults to the raw publish URL. Each matching substring
                ' test overrides the previous one, so a URL containing both "duphong" and "hanoi"
                ' ends up as "HDDT Trụ sở chính".
                Dim portalUrl As String
                portalUrl = UrlPublishService
                If UrlPublishService.Contains("DuPhong") Or UrlPublishService.Contains("duphong") Then
                    portalUrl = "HDDT Chi nhánh 1"
                End If
                If UrlPublishService.Contains("Rang") Or UrlPublishService.Contains("rang") Then
                    portalUrl = "HDDT Chi nhánh 2"
                End If
                If UrlPublishService.Contains("hanoi") Or UrlPublishService.Contains("HaNoi") Then
                    portalUrl = "HDDT Trụ sở chính"
                End If
                ' One local update per returned item, labelled "AdjustInv". It uses the item's
                ' receipt ID, transaction and number, the selected row's number_form and symbol,
                ' the current time and the portal label.
                For Each item As ServiceHoaDonVNPT.InvDataResult In resultVNPT.Data
                    db.Update_BienLaiThu_HoaDonDienTuVNPT(item.ID_Bien_Lai, item.ID_Transaction, "AdjustInv", item.num, item.ID_Transaction, dv.Item(grdViewBienLai.CurrentRow.Index)("number_form"), dv.Item(grdViewBienLai.CurrentRow.Index)("symbol"), DateTime.Now, portalUrl)
                    cout += 1
                Next
            Else
                ' On failure the service's own message is shown and nothing is written locally.
                Thongbao(resultVNPT.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
            ' The success message and the Load_BienLai reload happen only when exactly one item
            ' was recorded. Zero or several items show nothing further.
            If cout = 1 Then
                Thongbao("Đã điều chỉnh hóa đơn điện tử thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Load_BienLai()
            End If
            Cursor = Cursors.Default
        Catch ex As Exception
            ' An exception skips the cursor reset in the Try block, so the cursor is reset again
            ' after End Try.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

        Cursor = Cursors.Default
    End Sub


End Class
