Namespace Entity
    ''' <summary>Living-cost support of an approved student for one month of a term (svDanhSachHoTroSinhHoatPhi).</summary>
    Public Class DanhSachHoTroSinhHoatPhi
        Public Property ID_sv As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Thang As Integer
        Public Property So_tien_sinh_hoat_phi As Integer
    End Class
End Namespace
