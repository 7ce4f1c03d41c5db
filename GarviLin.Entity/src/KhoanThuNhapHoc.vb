Namespace Entity
    ''' <summary>An admission fee of a year, programme and major (table svKhoanThuNhapHoc).</summary>
    Public Class KhoanThuNhapHoc
        Public Property Nam_hoc As String = ""
        Public Property ID_he As Integer
        Public Property ID_nganh As Integer
        Public Property ID_thu_chi As Integer
        Public Property So_tien As Integer
        Public Property Chon_mac_dinh As Boolean
    End Class
End Namespace
