Namespace Entity
    ''' <summary>A receipt/invoice series of a year (table svBienLaiHoaDon), keyed by Nam and Ky_hieu_bien_lai.</summary>
    Public Class BienLaiHoaDon
        Public Property Nam As Integer
        Public Property Ky_hieu_bien_lai As String = ""
        Public Property Ten_loai_bien_lai As String = ""
        Public Property Ky_hieu_mau_bien_lai As String = ""
        Public Property So_hoa_don_ton_tu As Integer
        Public Property So_hoa_don_ton_den As Integer
        Public Property So_hoa_don_phat_hanh_tu As Integer
        Public Property So_hoa_don_phat_hanh_den As Integer
        Public Property So_hoa_don_xoa_bo As Integer
        Public Property Hoa_don_xoa_bo_so As String = ""
        Public Property So_hoa_don_mat As Integer
        Public Property Hoa_don_mat As String = ""
    End Class
End Namespace
