' STAND-IN for the outside e-invoice client library ServiceHoadon (provider "ERP"); not the provider's code
' and no network. It keeps a local register of the invoices it issues (InvoiceRegister.vb), keyed by the
' caller's ID_hoa_don_dien_tu: numbers follow on per template and serial, and delete refuses an unknown key.
Namespace ServiceHoadon

    Public Class InvoiceData
        Public Property idTransaction As String
        Public Property invoiceNo As String
        Public Property InvoiceStatus As String
        Public Property signStatus As String
    End Class

    Public Class ResultInvoice
        Public Property succeeded As Boolean
        Public Property message As String
        Public Property data As New InvoiceData
    End Class

    Public Class HoaDonDienTu
        Private ReadOnly mRegister As New InvoiceRegister("ERP")

        Private Shared Sub CheckLogin(ByVal userName As String, ByVal passWord As String, ByVal url As String)
            If String.IsNullOrEmpty(url) Then Throw New InvalidOperationException("Chưa có địa chỉ dịch vụ hóa đơn điện tử.")
            If String.IsNullOrEmpty(userName) OrElse String.IsNullOrEmpty(passWord) Then Throw New InvalidOperationException("Sai tên đăng nhập hoặc mật khẩu.")
        End Sub

        ''' <summary>Issues the invoice of header dr (key ID_hoa_don_dien_tu) with the lines Ten_thu_chi/So_tien_thuc_nop.</summary>
        Public Function TaoHoaDon(ByVal dr As DataRow, ByVal dtChiTiet As DataTable, ByVal userName As String, ByVal passWord As String, ByVal url As String) As ResultInvoice
            Try
                CheckLogin(userName, passWord, url)
                Dim r As New IssuedInvoice With {.Key = InvoiceRegister.Col(dr, "ID_hoa_don_dien_tu"), .Pattern = InvoiceRegister.Col(dr, "templateNo"),
                    .Serial = InvoiceRegister.Col(dr, "serialNo"), .Extra = InvoiceRegister.Col(dr, "ID_bien_lai"), .CusCode = InvoiceRegister.Col(dr, "Ma_sv"),
                    .CusName = InvoiceRegister.Col(dr, "Ho_ten"), .Buyer = InvoiceRegister.Col(dr, "Ho_ten"), .Address = InvoiceRegister.Col(dr, "Ten_lop"),
                    .PaymentMethod = InvoiceRegister.Col(dr, "paymentMethod"), .AmountInWords = InvoiceRegister.Col(dr, "So_tien_chu")}
                For Each l As DataRow In dtChiTiet.Rows
                    r.AddLine(InvoiceRegister.Col(l, "Ten_thu_chi"), InvoiceRegister.Col(l, "So_tien_thuc_nop"))
                Next
                r.Total = r.Lines.Sum(Function(l) l.Amount)
                mRegister.Change(Function(list)
                                     InvoiceRegister.Issue(list, r)
                                     Return r
                                 End Function)
                Return New ResultInvoice With {.succeeded = True, .message = "OK", .data = New InvoiceData With {
                    .idTransaction = "ERP" & r.Pattern.Replace("/", "") & "-" & r.Serial.Replace("/", "") & r.Number, .invoiceNo = r.Number, .InvoiceStatus = "Done", .signStatus = "Signed"}}
            Catch ex As InvalidOperationException
                Return New ResultInvoice With {.succeeded = False, .message = ex.Message}
            End Try
        End Function

        ''' <summary>Cancels the issued invoice of key ID_hoa_don_dien_tu.</summary>
        Public Function XoaHoaDon(ByVal idTransaction As String, ByVal ID_hoa_don_dien_tu As String, ByVal userName As String, ByVal passWord As String, ByVal url As String) As ResultInvoice
            Try
                CheckLogin(userName, passWord, url)
                mRegister.Change(Function(list)
                                     InvoiceRegister.Active(list, ID_hoa_don_dien_tu).Status = "Cancelled"
                                     Return True
                                 End Function)
                Return New ResultInvoice With {.succeeded = True, .message = "OK"}
            Catch ex As InvalidOperationException
                Return New ResultInvoice With {.succeeded = False, .message = ex.Message}
            End Try
        End Function
    End Class
End Namespace
