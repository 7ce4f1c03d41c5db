Namespace Entity
    ''' <summary>One fee line of a receipt (table svBienLaiThuChiTiet).</summary>
    Public Class BienLaiThuChiTiet
        Public Property ID_bien_lai As Integer
        Public Property ID_thu_chi As Integer
        Public Property Dot As Integer = 1
        Public Property ID_mon As Integer
        Public Property Ten_mon As String = ""
        ''' <summary>Major of the due line the line pays (its Loai_khoan_nop, of a course its Chuyen_nganh2): 0 = first major, 1 = second.</summary>
        Public Property Loai_khoan_nop As Integer
        Public Property Thieu_thua_ky_truoc As Double
        Public Property So_tien_phai_nop As Double
        Public Property So_tien_mien_giam As Double
        Public Property So_tien_nop_ky As Double
        Public Property So_tien_da_nop As Double
        Public Property So_tien_thuc_nop As Double
        Public Property Ghi_chu As String = ""
    End Class
End Namespace
