Namespace Entity
    ''' <summary>A training contract (table HopDongDaoTao). The derived amounts are text because the list fills them unguarded.</summary>
    Public Class HopDongDaoTao
        Public Property ID_hd As Integer
        Public Property So_HD As String
        Public Property Ngay_ky_hd As Date
        Public Property Ma_lop As String
        Public Property Ten_lop As String
        Public Property Khoa As String
        Public Property Ngay_khai_giang As Date
        Public Property Dia_chi As String
        Public Property Dien_thoai_lien_lac As String
        Public Property So_hoc_vien As Integer
        Public Property Muc_hoc_phi As Integer
        Public Property So_tien_bo_sung1 As Integer
        Public Property Dien_giai_bo_sung1 As String
        Public Property So_tien_bo_sung2 As Integer
        Public Property Dien_giai_bo_sung2 As String
        Public Property Thanh_toan_dot1 As String
        Public Property Thanh_toan_dot2 As String
        Public Property Thanh_toan_dot3 As String
        Public Property Thanh_toan_dot4 As String
        Public Property Han_thanh_toan_dot1 As Date
        Public Property Han_thanh_toan_dot2 As Date
        Public Property Han_thanh_toan_dot3 As Date
        Public Property Han_thanh_toan_dot4 As Date
        Public Property So_tien_tra_benA As Integer
        Public Property Dien_giai_tra_benA As String
        Public Property Ghi_chu As String
        Public Property Noi_dung_hop_dong As String
        Public Property Ngay_ket_thuc_hop_dong As Date
        Public Property Thanh_ly_hop_dong As Boolean
        Public Property So_tin_chi As Integer
        Public Property Chi_phi_tin_chi As Integer
        Public Property CreateUserName As String
        Public Property ModifyUserName As String
        Public Property CreateDate As Date
        Public Property ModifyDate As Date
        Public Property Thanh_tien As String
        Public Property Tong_thu As String
        Public Property Da_thanh_toan As String
        Public Property So_tien_con_lai As String
        Public Property So_tien_da_tra_benA As String
        Public Property So_tien_con_lai_benA As String
    End Class
End Namespace
