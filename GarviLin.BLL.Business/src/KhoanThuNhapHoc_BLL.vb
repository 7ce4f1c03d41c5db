Imports GarviLin.DAL.DBManager
''' <summary>Admission fees per school year, programme, major and fee item (frmDMKhoanThuNhapHoc).</summary>
Public Class KhoanThuNhapHoc_BLL
    Public Function Load_DanhMucHeDaoTao_List() As DataTable
        Return New KhoanThuNhapHoc_DAL().Load_DanhMucHeDaoTao_List()
    End Function

    Public Function Load_DanhMucNganhDaoTao_List() As DataTable
        Return New KhoanThuNhapHoc_DAL().Load_DanhMucNganhDaoTao_List()
    End Function

    ''' <summary>One row per major and collected fee item; So_tien blank when no fee is stored.</summary>
    Public Function Load_KhoanThu_NhapHoc_List(ByVal Nam_hoc As String, ByVal ID_he As Integer) As DataTable
        Return New KhoanThuNhapHoc_DAL().Load_KhoanThu_NhapHoc_List(Nam_hoc, ID_he)
    End Function

    Public Function CheckExist_svKhoanThuNhapHoc(ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Boolean
        Return New KhoanThuNhapHoc_DAL().CheckExist_KhoanThuNhapHoc(Nam_hoc, ID_he, ID_nganh, ID_thu_chi)
    End Function

    Public Function Update_KhoanThuNhapHoc(ByVal objKhoanThuNhapHoc As Entity.Entity.KhoanThuNhapHoc, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Integer
        Return New KhoanThuNhapHoc_DAL().Update_KhoanThuNhapHoc(objKhoanThuNhapHoc, Nam_hoc, ID_he, ID_nganh, ID_thu_chi)
    End Function

    Public Function Insert_KhoanThuNhapHoc(ByVal objKhoanThuNhapHoc As Entity.Entity.KhoanThuNhapHoc) As Integer
        Return New KhoanThuNhapHoc_DAL().Insert_KhoanThuNhapHoc(objKhoanThuNhapHoc)
    End Function

    Public Function Delete_KhoanThuNhapHoc(ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Integer
        Return New KhoanThuNhapHoc_DAL().Delete_KhoanThuNhapHoc(Nam_hoc, ID_he, ID_nganh, ID_thu_chi)
    End Function

    ''' <summary>Copies the fees of one school year to another; fees the new year already has are kept.</summary>
    Public Function Coppy_KhoanThuNhapHoc(ByVal Nam_hoc_cu As String, ByVal Nam_hoc_moi As String) As Integer
        Return New KhoanThuNhapHoc_DAL().Coppy_KhoanThuNhapHoc(Nam_hoc_cu, Nam_hoc_moi)
    End Function
End Class
