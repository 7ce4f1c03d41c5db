Namespace Entity
    ''' <summary>Connection settings of the Viettel/BKAV e-invoice service (svHoaDonDienTuViettelCauHinh).</summary>
    Public Class HoaDonDienTuViettelCauHinh
        Public Property UserName As String
        Public Property PassWord As String
        Public Property templateCode As String
        Public Property invoiceSeries As String
        Public Property LinkAPI As String
        Public Property sellerLegalName As String
        Public Property sellerAddressLine As String
        Public Property sellerTaxCode As String
        Public Property sellerPhoneNumber As String
        Public Property sellerEmail As String
        Public Property sellerBankName As String
        Public Property sellerBankAccount As String
        Public Property Supplier As String
    End Class
End Namespace
