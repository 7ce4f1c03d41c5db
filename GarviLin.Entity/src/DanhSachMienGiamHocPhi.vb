Namespace Entity
    ''' <summary>A student's exemption for one fee item and term (table svDanhSachMienGiamHocPhi): a percentage and/or an amount.</summary>
    Public Class DanhSachMienGiamHocPhi
        Public Property ID_sv As Integer
        Public Property ID_lop As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property ID_thu_chi As Integer
        Public Property Phan_tram_mien_giam As Double
        Public Property So_tien_mien_giam As Double
        Public Property Ghi_chu_mien_giam As String = ""
    End Class
End Namespace
