Namespace Entity
    ''' <summary>A per-credit rate of one course for a fee category (table svMucHocPhiTinChiHocPhan).</summary>
    Public Class MucHocPhiTinChiHocPhan
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot As Integer
        Public Property ID_he As Integer
        Public Property ID_doi_tuong_hoc_phi As Integer
        Public Property ID_mon As Integer
        Public Property So_tien As Decimal
        Public Property So_tien_thuc_hanh As Decimal
    End Class
End Namespace
