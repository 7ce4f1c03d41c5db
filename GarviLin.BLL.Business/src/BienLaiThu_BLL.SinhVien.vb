Imports GarviLin.DAL.DBManager

''' <summary>The student search of the receipt screens (frmSearchSinhVienNhapHoc, frmSearchSinhVien).</summary>
Partial Public Class BienLaiThu_BLL
    ''' <summary>Students of the classes "0,12" (0 = not yet in a class) by name part, code and exam number (empty = any).</summary>
    Public Function Search_ThongTin_SinhVien(ByVal ID_lops As String, ByVal Ho_ten As String, ByVal Ma_sv As String, ByVal SBD As String) As DataTable
        Return New DanhSachSinhVien_DAL().Search_ThongTin_SinhVien(ID_lops, Ho_ten, Ma_sv, SBD)
    End Function

    ''' <summary>The programme and major of admission, by which the intake fees are set.</summary>
    Public Function Update_NganhNhapHoc(ByVal ID_sv As Integer, ByVal ID_he As Integer, ByVal ID_nganh As Integer) As Integer
        Return New DanhSachSinhVien_DAL().Update_NganhNhapHoc(ID_sv, ID_he, ID_nganh)
    End Function
End Class
