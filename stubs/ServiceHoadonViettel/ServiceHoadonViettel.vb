' STAND-IN for the outside Viettel e-invoice client library ServiceHoadonViettel; not the provider's code and no network.
' Login accepts a configuration row with LinkAPI, UserName and PassWord; TestCreateInvoice issues a test
' invoice into the local register (InvoiceRegister.vb), numbered on per templateCode and invoiceSeries.
Namespace ServiceHoadonViettel

    Public Class InvoiceResult
        Public Property errorCode As String = ""
        Public Property description As String = ""
    End Class

    Public Class InvoiceCreate
        ''' <summary>After Login: the Authorization value, or the reason the login failed.</summary>
        Public Property pzAuthorization As String = ""

        Public Function Login(ByVal cfg As DataRow) As Boolean
            Dim user As String = InvoiceRegister.Col(cfg, "UserName"), pass As String = InvoiceRegister.Col(cfg, "PassWord")
            If InvoiceRegister.Col(cfg, "LinkAPI") = "" Then
                pzAuthorization = "Chưa có địa chỉ API."
            ElseIf user = "" OrElse pass = "" Then
                pzAuthorization = "Sai tên đăng nhập hoặc mật khẩu."
            Else
                pzAuthorization = "Basic " & Convert.ToBase64String(Text.Encoding.UTF8.GetBytes(user & ":" & pass))
                Return True
            End If
            Return False
        End Function

        Public Function TestCreateInvoice(ByVal cfg As DataRow) As InvoiceResult
            If Not Login(cfg) Then Return New InvoiceResult With {.errorCode = "401", .description = pzAuthorization}
            Dim r As New IssuedInvoice With {.Key = Guid.NewGuid().ToString("N"), .Pattern = InvoiceRegister.Col(cfg, "templateCode"),
                .Serial = InvoiceRegister.Col(cfg, "invoiceSeries"), .CusName = InvoiceRegister.Col(cfg, "sellerLegalName"), .Buyer = "Khách hàng thử nghiệm",
                .TaxCode = InvoiceRegister.Col(cfg, "sellerTaxCode"), .Address = InvoiceRegister.Col(cfg, "sellerAddressLine")}
            If r.Pattern = "" OrElse r.Serial = "" Then Return New InvoiceResult With {.errorCode = "400", .description = "Thiếu mẫu số hoặc ký hiệu hóa đơn."}
            r.AddLine("Hóa đơn thử nghiệm", 0)
            Call New InvoiceRegister("Viettel").Change(Function(list)
                                                          InvoiceRegister.Issue(list, r)
                                                          Return r
                                                      End Function)
            Return New InvoiceResult With {.description = "Đã tạo hóa đơn thử số " & r.Number & " (" & r.Pattern & " " & r.Serial & ")."}
        End Function
    End Class
End Namespace
