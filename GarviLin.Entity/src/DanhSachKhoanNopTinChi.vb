Namespace Entity
    ''' <summary>A student's credit-system amount due for a term and round (svDanhSachKhoanNopTinChi).</summary>
    Public Class DanhSachKhoanNopTinChi
        Public Property ID_sv As Integer
        Public Property ID_lop As Integer
        Public Property ID_doi_tuong_hoc_phi As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot As Integer = 1
        Public Property ID_thu_chi As Integer
        Public Property So_tc_hoc_di As Double
        Public Property So_tc_hoc_lai As Double
        Public Property So_tc_hoc_di_nganh2 As Double
        Public Property So_tc_hoc_lai_nganh2 As Double
        Public Property So_tien_hoc_di As Integer
        Public Property So_tien_hoc_lai As Integer
        Public Property So_tien_hoc_di_nganh2 As Integer
        Public Property So_tien_hoc_lai_nganh2 As Integer
        Public Property So_tien_phai_nop As Integer
        Public Property So_tien_mien_giam As Integer
        Public Property So_tien_con_nop As Integer
        Public Property So_tien_bu_kinh_phi As Integer
        Public Property Mon_dang_ky As String = ""
        Public Property Ngay_cap_nhat As Date = Now
    End Class

    ''' <summary>One priced course of a student's credit amount due (svDanhSachKhoanNopTinChiMon).</summary>
    Public Class DanhSachKhoanNopTinChiMon
        Public Property ID_sv As Integer
        Public Property Hoc_ky As Integer
        Public Property Nam_hoc As String = ""
        Public Property Dot As Integer = 1
        Public Property ID_mon As Integer
        Public Property Hoc_lai As Boolean
        Public Property Chuyen_nganh2 As Boolean
        Public Property So_tin_chi As Double
        Public Property Don_gia As Integer
        Public Property So_tien_phai_nop As Integer
        Public Property So_tien_mien_giam As Integer
        Public Property So_tien_con_nop As Integer
        Public Property So_tien_bu_kinh_phi As Integer
        Public Property Tinh_chat As String = ""
    End Class
End Namespace
