Namespace Entity
    ''' <summary>Receipt or payment voucher header (table svBienLaiThu).</summary>
    Public Class BienLaiThu
        Public Property ID_bien_lai As Integer
        Public Property ID_sv As Integer
        Public Property ID_lop As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot_thu As Integer = 1
        Public Property Lan_thu As Integer = 1
        Public Property Ngay_thu As Date = Date.Now
        Public Property Noi_dung As String = ""
        Public Property So_tien As Double
        Public Property So_tien_chu As String = ""
        Public Property Nguoi_thu As String = ""
        Public Property Ghi_chu As String = ""
        Public Property Ngoai_te As String = "VND"
        ''' <summary>1 = receipt, 0 = payment voucher.</summary>
        Public Property Thu_chi As Integer = 1
        ''' <summary>0 = cash, 1 = bank, 2 = other.</summary>
        Public Property Gian_thu As Integer
        Public Property Loai_thu As Integer
        Public Property Nhap_hoc As Boolean
        Public Property Username As String = ""
        Public Property So_phieu_header As String = ""
        Public Property So_phieu As Integer
        Public Property Printed As Boolean
    End Class
End Namespace
