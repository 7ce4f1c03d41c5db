Namespace Entity
    ''' <summary>A student's fee category for one term (table svDanhSachDoiTuongHocPhi).</summary>
    Public Class DanhSachDoiTuongHocPhi
        Public Property ID_sv As Integer
        Public Property ID_lop As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property ID_doi_tuong_hoc_phi As Integer
    End Class
End Namespace
