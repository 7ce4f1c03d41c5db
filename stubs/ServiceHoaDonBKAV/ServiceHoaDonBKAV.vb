' STAND-IN for the outside BKAV e-invoice client library ServiceHoaDonBKAV; not the provider's code and no network.
' Login accepts a configuration row with LinkAPI, UserName and PassWord; TestCreateInvoice issues a test
' invoice into the local register (InvoiceRegister.vb), numbered on per templateCode and invoiceSeries.
Namespace ServiceHoaDonBKAV

    Public Class InvoiceResult
        Public Property errorCode As String = ""
        Public Property description As String = ""
    End Class

    Public Class InvoiceCreate
        ''' <summary>After Login: the Authorization value, or the reason the login failed.</summary>
        Public Property pzAuthorization As String = ""

        Public Function Login(ByVal cfg As DataRow) As Boolean
            pzAuthorization = InvoiceRegister.LoginError(cfg)
            If pzAuthorization <> "" Then Return False
            pzAuthorization = "BKAV " & Guid.NewGuid().ToString("N")
            Return True
        End Function

        Public Function TestCreateInvoice(ByVal cfg As DataRow) As InvoiceResult
            If Not Login(cfg) Then Return New InvoiceResult With {.errorCode = "401", .description = pzAuthorization}
            Dim description As String = ""
            Dim code As String = New InvoiceRegister("BKAV").TestInvoice(cfg, description)
            Return New InvoiceResult With {.errorCode = code, .description = description}
        End Function
    End Class
End Namespace
