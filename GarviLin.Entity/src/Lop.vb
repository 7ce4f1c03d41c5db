Namespace Entity
    ''' <summary>A class (svLop) as frmLopList hands it to frmLop for editing.</summary>
    Public Class Lop
        Public Property ID_lop As Integer
        Public Property Ten_lop As String = ""
        Public Property ID_he As Integer
        Public Property ID_khoa As Integer
        Public Property Khoa_hoc As Integer
        Public Property ID_nganh As Integer
        Public Property ID_chuyen_nganh As Integer
        Public Property Nien_khoa As String = ""
        Public Property So_sv As Integer
    End Class
End Namespace
