Namespace Entity
    ''' <summary>A receipt (Thu) or payment (Chi) voucher of a training contract (table HopDongDaoTaoThanhToan).</summary>
    Public Class HopDongDaoTaoThanhToan
        Public Property ID_tt As Integer
        Public Property ID_hd As Integer
        Public Property So_chung_tu As String
        Public Property Ngay_chung_tu As Date
        Public Property Nguoi_nop As String
        Public Property Dia_chi As String
        Public Property Noi_dung As String
        Public Property So_tien As Integer
        Public Property Thu As Boolean
        Public Property Chi As Boolean
        Public Property Ghi_chu As String
        Public Property CreateUserName As String
        Public Property ModifyUserName As String
        Public Property CreateDate As Date
        Public Property ModifyDate As Date
    End Class
End Namespace
