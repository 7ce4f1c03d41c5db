Namespace Entity
    ''' <summary>A fee (income) or expense item (table svLoaiThuChi); Thu_chi True = income.</summary>
    Public Class LoaiThuChi
        Public Property ID_thu_chi As Integer
        Public Property Ten_thu_chi As String = ""
        Public Property So_tien As Integer
        Public Property Thu_chi As Boolean = True
        Public Property Hoc_phi As Boolean
        Public Property Kinh_phi_DT As Boolean
        Public Property Hoc_lai As Boolean
        Public Property Thi_lai As Boolean
    End Class
End Namespace
