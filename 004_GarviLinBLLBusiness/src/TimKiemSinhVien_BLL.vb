Imports GarviLin.DAL.DBManager

''' <summary>Student search (frmTimKiemDonGian, frmTimKiemNangCao).</summary>
Public Class TimKiemSinhVien_BLL
    ''' <summary>
    ''' Students of the classes in dsID_lop matching code (prefix), name (part), birth date (Nothing = any) and fee
    ''' category (0 = any).
    ''' </summary>
    Public Function Tim_kiem_sinh_vien(ByVal dsID_lop As String, ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date,
                                       ByVal ID_doi_tuong_hoc_phi As Integer) As DataTable
        Return New TimKiemSinhVien_DAL().Tim_kiem_sinh_vien(dsID_lop, Ma_sv, Ho_ten, Ngay_sinh, ID_doi_tuong_hoc_phi)
    End Function
End Class
