' STAND-IN for the outside e-invoice client library ServiceHoadonEfy (provider "EFY"); not the provider's
' code and no network. It keeps a local register of the invoices it issues (InvoiceRegister.vb): action "1"
' issues the invoice of the header row (his_id = its ID_hoa_don_dien_tu), numbers following on per template
' and serial; action "7" cancels the invoice whose his_id the row carries and refuses an unknown one.
Namespace ServiceHoadonEfy

    Public Class InvoiceInfo
        Public Property his_id As String
        Public Property invoice_number As String
        Public Property invoice_code As String
        Public Property number_form As String
        Public Property symbol As String
        Public Property invoice_date As String
    End Class

    Public Class InvoiceData
        Public Property invoice As New InvoiceInfo
    End Class

    Public Class ResultInvoice
        Public Property status As String
        Public Property message As String
        Public Property data As New InvoiceData
    End Class

    Public Class ServiceHoadon
        Private ReadOnly mRegister As New InvoiceRegister("EFY")

        Public Function TaoHoaDon(ByVal dr As DataRow, ByVal dtChiTiet As DataTable, ByVal userName As String, ByVal passWord As String, ByVal url As String,
                                  ByVal idFormRelease As String, ByVal action As String, ByVal base64 As String) As ResultInvoice
            Try
                If String.IsNullOrEmpty(url) Then Throw New InvalidOperationException("Chưa có địa chỉ dịch vụ hóa đơn điện tử.")
                Dim key As String = InvoiceRegister.Col(dr, "ID_hoa_don_dien_tu")
                Dim r As IssuedInvoice
                Select Case action
                    Case "1"
                        r = New IssuedInvoice With {.Key = key, .Pattern = InvoiceRegister.Col(dr, "templateNo"), .Serial = InvoiceRegister.Col(dr, "serialNo"),
                            .Extra = InvoiceRegister.Col(dr, "ID_bien_lai"), .CusCode = InvoiceRegister.Col(dr, "Ma_sv"), .CusName = InvoiceRegister.Col(dr, "Ho_ten"),
                            .Buyer = InvoiceRegister.Col(dr, "Ho_ten"), .Address = InvoiceRegister.Col(dr, "Ten_lop"),
                            .PaymentMethod = InvoiceRegister.Col(dr, "paymentMethod"), .AmountInWords = InvoiceRegister.Col(dr, "So_tien_chu")}
                        For Each l As DataRow In dtChiTiet.Rows
                            r.AddLine(InvoiceRegister.Col(l, "Ten_thu_chi"), InvoiceRegister.Col(l, "So_tien_thuc_nop"))
                        Next
                        r.Total = r.Lines.Sum(Function(l) l.Amount)
                        mRegister.Change(Function(list)
                                             InvoiceRegister.Issue(list, r)
                                             Return r
                                         End Function)
                    Case "7"
                        r = mRegister.Change(Function(list)
                                                 Dim old = InvoiceRegister.Active(list, key)
                                                 old.Status = "Cancelled"
                                                 Return old
                                             End Function)
                    Case Else
                        Throw New InvalidOperationException("Thao tác '" & action & "' không được hỗ trợ.")
                End Select
                Return New ResultInvoice With {.status = "success", .message = "", .data = New InvoiceData With {.invoice = New InvoiceInfo With {
                    .his_id = r.Key, .invoice_number = r.Number, .invoice_code = "EFY" & Math.Abs(r.Key.GetHashCode()).ToString("X8"),
                    .number_form = r.Pattern, .symbol = r.Serial, .invoice_date = r.IssuedAt.ToString("yyyy-MM-dd HH:mm:ss")}}}
            Catch ex As InvalidOperationException
                Return New ResultInvoice With {.status = "error", .message = ex.Message}
            End Try
        End Function
    End Class
End Namespace
