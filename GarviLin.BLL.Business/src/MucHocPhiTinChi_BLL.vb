Imports GarviLin.DAL.DBManager
''' <summary>Per-credit rates of the fee categories (frmDMMucHocPhiTinChi).</summary>
Public Class MucHocPhiTinChi_BLL
    Public Function Load_DanhMucHeDaoTao_List() As DataTable
        Return New MucHocPhiTinChi_DAL().Load_DanhMucHeDaoTao_List()
    End Function

    ''' <summary>One row per fee category, Nganh2 and Hoc_lai; So_tien blank when no rate is stored.</summary>
    Public Function Load_MucHocPhiTinChi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer) As DataTable
        Return New MucHocPhiTinChi_DAL().Load_MucHocPhiTinChi_List(Hoc_ky, Nam_hoc, Dot, ID_he)
    End Function

    ''' <summary>As Load_MucHocPhiTinChi_List, also by intake (Khoa_hoc) and, when Ngoai_gio, out of hours.</summary>
    Public Function Load_MucHocPhiTinChi_KhoaHoc_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer, ByVal Ngoai_gio As Boolean) As DataTable
        Return New MucHocPhiTinChi_DAL().Load_MucHocPhiTinChi_KhoaHoc_List(Hoc_ky, Nam_hoc, Dot, ID_he, Ngoai_gio)
    End Function

    Public Function CheckExist_svMucHocPhiTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer,
                                                 ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal Ngoai_gio As Boolean, ByVal Khoa_hoc As Integer) As Boolean
        Return New MucHocPhiTinChi_DAL().CheckExist_MucHocPhiTinChi(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc)
    End Function

    Public Function Update_MucHocPhiTinChi(ByVal objMucHocPhiTinChi As Entity.Entity.MucHocPhiTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer,
                                           ByVal ID_doi_tuong_hoc_phi As Integer, ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal Ngoai_gio As Boolean, ByVal Khoa_hoc As Integer) As Integer
        Return New MucHocPhiTinChi_DAL().Update_MucHocPhiTinChi(objMucHocPhiTinChi, Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc)
    End Function

    Public Function Insert_MucHocPhiTinChi(ByVal objMucHocPhiTinChi As Entity.Entity.MucHocPhiTinChi) As Integer
        Return New MucHocPhiTinChi_DAL().Insert_MucHocPhiTinChi(objMucHocPhiTinChi)
    End Function

    ''' <summary>Copies every rate of one term to another; rates the new term already has are kept.</summary>
    Public Function Coppy_MucHocPhiTinChi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
        Return New MucHocPhiTinChi_DAL().Coppy_MucHocPhiTinChi(Hoc_ky_old, Nam_hoc_old, Hoc_ky_new, Nam_hoc_new)
    End Function
End Class
