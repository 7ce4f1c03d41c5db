Namespace Entity
    ''' <summary>Title and signature block of the printed reports (htBaoCaoTieuDe), per unit and user (UserID 0 = whole unit).</summary>
    Public Class BaoCaoTieuDe
        Public Property ID_dv As String = ""
        Public Property UserID As Integer
        Public Property Tieu_de_ten_bo As String = ""
        Public Property Tieu_de_Ten_truong As String = ""
        Public Property Tieu_de_chuc_danh1 As String = ""
        Public Property Tieu_de_chuc_danh2 As String = ""
        Public Property Tieu_de_chuc_danh3 As String = ""
        Public Property Tieu_de_chuc_danh4 As String = ""
        Public Property Tieu_de_nguoi_ky1 As String = ""
        Public Property Tieu_de_nguoi_ky2 As String = ""
        Public Property Tieu_de_nguoi_ky3 As String = ""
        Public Property Tieu_de_nguoi_ky4 As String = ""
        Public Property Tieu_de_noi_ky As String = ""
    End Class
End Namespace
