' STAND-IN for the outside VNPT e-invoice client library ServiceHoaDonVNPT (PublishService, PortalService,
' BusinessService and its mail helpers); not the provider's code and no network. It keeps a local register
' of the invoices it issues (InvoiceRegister.vb): numbers follow on per pattern and serial, adjust/replace/
' cancel act on an issued invoice and refuse an unknown key, results echo each invoice's key and Extra,
' downloads render the stored invoice (PDF, HTML), and mail is written as .eml files into the outbox.
Namespace ServiceHoaDonVNPT

    Public Class Customer
        Public Property Name As String
        Public Property Code As String
        Public Property TaxCode As String
        Public Property Address As String
        Public Property Email As String
        Public Property Phone As String
        Public Property Fax As String
        Public Property BankAccountName As String
        Public Property BankName As String
        Public Property BankNumber As String
        Public Property ContactPerson As String
        Public Property RepresentPerson As String
        Public Property CusType As String
    End Class

    Public Class CusDataModel
        Public Property Customers As List(Of Customer)
    End Class

    Public Class Product
        Public Property ProdName As String
        Public Property ProdUnit As String
        Public Property ProdQuantity As String
        Public Property ProdPrice As String
        Public Property Amount As String
    End Class

    Public Class Invoice
        Public Property CusCode As String
        Public Property CusName As String
        Public Property CusAddress As String
        Public Property CusPhone As String
        Public Property CusTaxCode As String
        Public Property Buyer As String
        Public Property KindOfService As String
        Public Property PaymentMethod As String
        Public Property Products As List(Of Product)
        Public Property Total As String
        Public Property DiscountAmount As String
        Public Property VATRate As String
        Public Property VATAmount As String
        Public Property Amount As String
        Public Property AmountInWords As String
        Public Property Extra As String
        Public Property ArisingDate As String
        Public Property PaymentStatus As String
    End Class

    Public Class Inv
        Public Property key As String
        Public Property Invoice As Invoice
    End Class

    Public Class InvData
        Public Property Invoices As List(Of Inv)
    End Class

    ''' <summary>The replacing invoice: key and the invoice fields.</summary>
    Public Class ReplaceInv
        Public Property key As String
        Public Property CusCode As String
        Public Property CusName As String
        Public Property CusAddress As String
        Public Property CusPhone As String
        Public Property CusTaxCode As String
        Public Property Buyer As String
        Public Property KindOfService As String
        Public Property PaymentMethod As String
        Public Property Products As List(Of Product)
        Public Property Total As String
        Public Property VATRate As String
        Public Property VATAmount As String
        Public Property Amount As String
        Public Property AmountInWords As String
        Public Property Extra As String
        Public Property ArisingDate As String
        Public Property PaymentStatus As String
    End Class

    ''' <summary>The adjusting invoice; Type 2 increase, 3 decrease, 4 information only.</summary>
    Public Class AdjustInv
        Inherits ReplaceInv
        Public Property Type As Integer
    End Class

    Public Class InvDataResult
        Public Property ID_Bien_Lai As Integer
        Public Property ID_Transaction As String
        Public Property num As String
        Public Property Pattern As String
        Public Property serial As String
    End Class

    Public Class InvDatasResult
        Public Property Status As Boolean
        Public Property Message As String
        Public Property Data As IEnumerable(Of InvDataResult) = New List(Of InvDataResult)
    End Class

    Public Class cancelInvRespone
        Public Property Status As Boolean
        Public Property Data As String
    End Class

    Public Class downloadInvPDFFkeyRespone
        Public Property Status As Boolean
        Public Property Data As String
    End Class

    Public Class ServiceHoaDon
        Public Property UrlPublishService As String
        Public Property UrlPortalService As String
        Public Property UrlBusinessService As String

        Private ReadOnly mRegister As New InvoiceRegister("VNPT")

        ''' <summary>Refuses a call whose service address or login is missing, as the provider does.</summary>
        Private Shared Sub Check(ByVal url As String, ByVal service As String, ByVal ParamArray logins() As String)
            If String.IsNullOrEmpty(url) Then Throw New InvalidOperationException("ERR:1 Chưa có địa chỉ " & service & ".")
            If logins.Any(Function(s) String.IsNullOrEmpty(s)) Then Throw New InvalidOperationException("ERR:1 Tài khoản đăng nhập sai hoặc không có quyền.")
        End Sub

        Private Shared Function Record(ByVal key As String, ByVal x As ReplaceInv, ByVal pattern As String, ByVal serial As String) As IssuedInvoice
            Dim r As New IssuedInvoice With {.Key = key, .Pattern = pattern, .Serial = serial, .Extra = x.Extra, .CusCode = x.CusCode, .CusName = x.CusName,
                .Buyer = x.Buyer, .Address = x.CusAddress, .TaxCode = x.CusTaxCode, .PaymentMethod = x.PaymentMethod, .AmountInWords = x.AmountInWords}
            For Each p In If(x.Products, New List(Of Product))
                r.AddLine(p.ProdName, p.Amount)
            Next
            r.Total = r.Lines.Sum(Function(l) l.Amount)
            Return r
        End Function

        Private Shared Function Result(ByVal r As IssuedInvoice) As InvDataResult
            Dim id As Integer = 0
            Integer.TryParse(r.Extra, id)
            Return New InvDataResult With {.ID_Bien_Lai = id, .ID_Transaction = r.Key, .num = r.Num.ToString(), .Pattern = r.Pattern, .serial = r.Serial}
        End Function

        Public Function UpdateCus(ByVal data As CusDataModel, ByVal user As String, ByVal pass As String, ByVal convert As Integer) As String
            Try
                Check(UrlPublishService, "PublishService", user, pass)
                Return "OK:" & If(data.Customers, New List(Of Customer)).Count
            Catch ex As InvalidOperationException
                Return ex.Message
            End Try
        End Function

        ''' <summary>Publishes the batch as a whole: one refused invoice refuses them all.</summary>
        Public Function ImportAndPublishInv(ByVal data As InvData, ByVal account As String, ByVal acPass As String, ByVal user As String, ByVal pass As String,
                                            ByVal pattern As String, ByVal serial As String, ByVal convert As Integer) As InvDatasResult
            Try
                Check(UrlPublishService, "PublishService", account, acPass, user, pass, pattern, serial)
                Dim invs = If(data.Invoices, New List(Of Inv))
                If invs.Count = 0 Then Throw New InvalidOperationException("ERR:3 Không có hóa đơn nào.")
                Dim issued = mRegister.Change(Function(list)
                                                  Dim added As New List(Of InvDataResult)
                                                  For Each i In invs
                                                      Dim x As New ReplaceInv With {.Extra = i.Invoice.Extra, .CusCode = i.Invoice.CusCode, .CusName = i.Invoice.CusName,
                                                          .Buyer = i.Invoice.Buyer, .CusAddress = i.Invoice.CusAddress, .CusTaxCode = i.Invoice.CusTaxCode,
                                                          .PaymentMethod = i.Invoice.PaymentMethod, .AmountInWords = i.Invoice.AmountInWords, .Products = i.Invoice.Products}
                                                      Dim r = Record(i.key, x, pattern, serial)
                                                      InvoiceRegister.Issue(list, r)
                                                      added.Add(Result(r))
                                                  Next
                                                  Return added
                                              End Function)
                Return New InvDatasResult With {.Status = True, .Message = "OK:" & issued.Count, .Data = issued}
            Catch ex As InvalidOperationException
                Return New InvDatasResult With {.Status = False, .Message = ex.Message}
            End Try
        End Function

        Private Function Supersede(ByVal x As ReplaceInv, ByVal account As String, ByVal acPass As String, ByVal user As String, ByVal pass As String,
                                   ByVal fkeyOld As String, ByVal newStatus As String) As InvDatasResult
            Try
                Check(UrlBusinessService, "BusinessService", account, acPass, user, pass)
                Dim res = mRegister.Change(Function(list)
                                               Dim old = InvoiceRegister.Active(list, fkeyOld)
                                               old.Status = newStatus
                                               Dim r = Record(x.key, x, old.Pattern, old.Serial)
                                               r.OldKey = fkeyOld
                                               InvoiceRegister.Issue(list, r)
                                               Return Result(r)
                                           End Function)
                Return New InvDatasResult With {.Status = True, .Message = "OK:", .Data = New List(Of InvDataResult) From {res}}
            Catch ex As InvalidOperationException
                Return New InvDatasResult With {.Status = False, .Message = ex.Message}
            End Try
        End Function

        Public Function adjustInv(ByVal inv As AdjustInv, ByVal account As String, ByVal acPass As String, ByVal user As String, ByVal pass As String,
                                  ByVal fkeyOld As String, ByVal convert As Integer) As InvDatasResult
            Return Supersede(inv, account, acPass, user, pass, fkeyOld, "Adjusted")
        End Function

        Public Function replaceInv(ByVal inv As ReplaceInv, ByVal account As String, ByVal acPass As String, ByVal user As String, ByVal pass As String,
                                   ByVal fkeyOld As String, ByVal convert As Integer) As InvDatasResult
            Return Supersede(inv, account, acPass, user, pass, fkeyOld, "Replaced")
        End Function

        Public Function cancelInv(ByVal account As String, ByVal acPass As String, ByVal user As String, ByVal pass As String, ByVal fkey As String) As cancelInvRespone
            Try
                Check(UrlBusinessService, "BusinessService", account, acPass, user, pass)
                mRegister.Change(Function(list)
                                     InvoiceRegister.Active(list, fkey).Status = "Cancelled"
                                     Return True
                                 End Function)
                Return New cancelInvRespone With {.Status = True, .Data = "OK:"}
            Catch ex As InvalidOperationException
                Return New cancelInvRespone With {.Status = False, .Data = ex.Message}
            End Try
        End Function

        Private Function Download(ByVal fkey As String, ByVal user As String, ByVal pass As String, ByVal render As Func(Of IssuedInvoice, String)) As downloadInvPDFFkeyRespone
            Try
                Check(UrlPortalService, "PortalService", user, pass)
                Dim r = mRegister.Find(fkey)
                If r Is Nothing Then Throw New InvalidOperationException("ERR:6 Không tìm thấy hóa đơn có khóa '" & fkey & "'.")
                Return New downloadInvPDFFkeyRespone With {.Status = True, .Data = render(r)}
            Catch ex As InvalidOperationException
                Return New downloadInvPDFFkeyRespone With {.Status = False, .Data = ex.Message}
            End Try
        End Function

        ''' <summary>Data: the invoice as a Base64 PDF.</summary>
        Public Function downloadInvPDFFkey(ByVal fkey As String, ByVal user As String, ByVal pass As String) As downloadInvPDFFkeyRespone
            Return Download(fkey, user, pass, Function(r) Convert.ToBase64String(InvoiceRegister.Pdf(r)))
        End Function

        ''' <summary>Data: the converted invoice as HTML.</summary>
        Public Function convertForVerifyFkey(ByVal fkey As String, ByVal user As String, ByVal pass As String) As downloadInvPDFFkeyRespone
            Return Download(fkey, user, pass, AddressOf InvoiceRegister.Html)
        End Function

        Public Function SendHoaDon(ByVal toEmail As String, ByVal subject As String, ByVal body As String, ByVal senderPass As String, ByVal senderEmail As String,
                                   ByVal base64Pdf As String, ByVal fileName As String) As Boolean
            Return InvoiceRegister.SaveMail(toEmail, senderEmail, subject, body, fileName, Convert.FromBase64String(base64Pdf))
        End Function

        Public Function SendXacNhan(ByVal toEmail As String, ByVal subject As String, ByVal htmlBody As String, ByVal senderPass As String, ByVal senderEmail As String) As Boolean
            Return InvoiceRegister.SaveMail(toEmail, senderEmail, subject, htmlBody)
        End Function

        Public Function SendHoaDonChuyenDoi(ByVal toEmail As String, ByVal subject As String, ByVal body As String, ByVal senderPass As String, ByVal senderEmail As String,
                                            ByVal html As String, ByVal fileName As String, ByVal fullPath As String) As Boolean
            Return InvoiceRegister.SaveMail(toEmail, senderEmail, subject, body, fileName, Text.Encoding.UTF8.GetBytes(html))
        End Function
    End Class
End Namespace
