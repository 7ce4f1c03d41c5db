Namespace Entity
    ''' <summary>A per-credit rate of a fee category (table svMucHocPhiTinChi).</summary>
    Public Class MucHocPhiTinChi
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot As Integer
        Public Property ID_he As Integer
        Public Property ID_doi_tuong_hoc_phi As Integer
        Public Property Nganh2 As Boolean
        Public Property Hoc_lai As Boolean
        Public Property Ngoai_gio As Boolean
        Public Property Mien_giam As Boolean
        Public Property Khoa_hoc As Integer
        Public Property Tinh_chat As String = ""
        Public Property So_tien As Decimal
        Public Property So_tien_thuc_hanh As Decimal
        Public Property Bu_kinh_phi As Decimal
    End Class
End Namespace
