Namespace Entity
    ''' <summary>One use of a program function, sent to the vendor's usage-log service.</summary>
    Public Class LogNguoiDung
        Public Property Ma_truong As String
        Public Property Ten_truong As String
        Public Property Phan_he As String
        Public Property Ma_chuc_nang As String
        Public Property Ten_chuc_nang As String
        Public Property Ten_nguoi_dung As String
        Public Property Ho_ten_nguoi_dung As String
        Public Property Ten_don_vi As String
    End Class
End Namespace
