Namespace Entity
    ''' <summary>An annual-system amount due (svDanhSachKhoanNopNienChe): gross So_tien of one fee item.</summary>
    Public Class DanhSachKhoanNopNienChe
        Public Property ID_sv As Integer
        Public Property ID_lop As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot As Integer = 1
        Public Property ID_thu_chi As Integer
        ''' <summary>The sixth key part: 0 = first major, 1 = second major (frmLapDanhSachKhoanThuNienCheNganh2).</summary>
        Public Property Loai_khoan_nop As Integer
        Public Property So_tien As Long
        Public Property Ghi_chu As String = ""
    End Class
End Namespace
