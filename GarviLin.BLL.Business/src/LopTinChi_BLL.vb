Imports GarviLin.DAL.DBManager
''' <summary>Credit classes: registrations per class and the cost of running each.</summary>
Public Class LopTinChi_BLL
    Public Sub New()
    End Sub

    ''' <summary>The screens pass the id of a credit class here (0 = none); no member depends on it.</summary>
    Public Sub New(ByVal ID_lop_tc As Integer)
    End Sub

    Public Function Load_LopSVDangKyTinChi(ByVal Ky_dang_ky As Object, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal ID_nganh As Integer, ByVal ID_chuyen_nganh As Integer) As DataTable
        Dim ky As Integer = If(Ky_dang_ky Is Nothing OrElse IsDBNull(Ky_dang_ky), 0, CInt(Ky_dang_ky))
        Return New LopTinChi_DAL().Load_LopSVDangKyTinChi(ky, ID_he, ID_khoa, Khoa_hoc, ID_nganh, ID_chuyen_nganh)
    End Function

    Public Function Update_SoTienLopTC(ByVal ID_lop_tc As Object, ByVal Don_gia_tiet As Integer, ByVal So_tien_lop_tin_chi As Integer, ByVal Don_gia_nop_sv As Integer) As Integer
        Return New LopTinChi_DAL().Update_SoTienLopTC(CInt(ID_lop_tc), Don_gia_tiet, So_tien_lop_tin_chi, Don_gia_nop_sv)
    End Function
End Class
