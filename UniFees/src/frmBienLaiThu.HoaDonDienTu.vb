Imports GarviLin.BLL.Business

' The EFY e-invoice of a saved receipt; implements the partial method declared in frmBienLaiThu.NhapPhieu.vb.
Partial Public Class frmBienLaiThu
    Private Sub TaoHoaDonDienTuEFY(ByVal ID_bien_lai As Integer)
        Try
            Dim objBLL As New BienLaiThuHoaDonDienTu_BLL
            Dim objInvoiceService As New ServiceHoadonEfy.ServiceHoadon
            Dim ID_hoa_don_dien_tu As String
            Dim drBT As DataRow
            Dim resultInvoice As New ServiceHoadonEfy.ResultInvoice

            Dim dt As DataTable = objBLL.Load_BienLaiThu(ID_bien_lai)

            ' These columns are added so the service receives the header and the user details in a
            ' single row.
            dt.Columns.Add("templateNo")
            dt.Columns.Add("serialNo")
            dt.Columns.Add("paymentMethod")
            dt.Columns.Add("userNameCreator")
            dt.Columns.Add("userID")
            dt.Columns.Add("department_code")
            ' Only the first row is sent. If the receipt has no row, this throws and the handler
            ' reports it.
            drBT = dt.Rows(0)

            If Not drBT.Table.Columns.Contains("ID_hoa_don_dien_tu") Then
                drBT.Table.Columns.Add("ID_hoa_don_dien_tu", GetType(String))
            End If
            ID_hoa_don_dien_tu = KhoaHoaDonDienTu(txtMa_sv.Text, ID_bien_lai)
            drBT("ID_hoa_don_dien_tu") = ID_hoa_don_dien_tu
            drBT("templateNo") = templateNo
            ' A blank or false Gian_thu means cash, and anything else is sent as "CK".
            If drBT("Gian_thu").ToString = "" OrElse Not CBool(drBT("Gian_thu").ToString) Then
                drBT("paymentMethod") = "Tiền mặt"
            Else
                drBT("paymentMethod") = "CK"
            End If
            drBT("userNameCreator") = gobjUser.UserName
            drBT("userID") = gobjUser.UserID
            drBT("department_code") = gobjUser.ID_phong

            Dim dtCT As DataTable = objBLL.Load_BienLaiThu_ChiTiet(ID_bien_lai)
            resultInvoice = objInvoiceService.TaoHoaDon(drBT, dtCT, "", "", Url_address, Id_form_release, "1", base64)
            ' Invoice details are stored with status "Done" only when the service reports success.
            ' Otherwise its message is shown and nothing is saved.
            If resultInvoice.status = "success" Then
                objBLL.Update_BienLaiThu_HoaDonDienTuEFY(ID_bien_lai, resultInvoice.data.invoice.his_id, "Done", resultInvoice.data.invoice.invoice_number, resultInvoice.data.invoice.invoice_code, resultInvoice.data.invoice.number_form, resultInvoice.data.invoice.symbol, CDate(resultInvoice.data.invoice.invoice_date))
            Else
                Thongbao(resultInvoice.message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
