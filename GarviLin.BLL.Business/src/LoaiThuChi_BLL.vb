Imports GarviLin.DAL.DBManager
''' <summary>
''' Fee and expense items (frmDMLoaiThuChi, frmDMLoaiThuChiSyn) and the starting receipt numbers of each
''' user per receipt kind (frmDMMucBienLaiThuSoPhieu).
''' </summary>
Public Class LoaiThuChi_BLL
    ''' <summary>ID_thu_chi, Ten_thu_chi, So_tien, Thu_chi and the flags Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai, Khoan_thu_ktx.</summary>
    Public Function Load_LoaiThuChi() As DataTable
        Return New LoaiThuChi_DAL().Load_LoaiThuChi()
    End Function

    Public Function CheckUsed_LoaiThuChi(ByVal ID_thu_chi As Integer) As Boolean
        Return New LoaiThuChi_DAL().CheckUsed_LoaiThuChi(ID_thu_chi)
    End Function

    Public Function Delete_LoaiThuChi(ByVal ID_thu_chi As Integer) As Integer
        Return New LoaiThuChi_DAL().Delete_LoaiThuChi(ID_thu_chi)
    End Function

    Public Function Update_LoaiThuChi(ByVal objLoaiThuChi As Entity.Entity.LoaiThuChi, ByVal ID_thu_chi As Integer) As Integer
        Return New LoaiThuChi_DAL().Update_LoaiThuChi(objLoaiThuChi, ID_thu_chi)
    End Function

    ''' <summary>Returns the new ID_thu_chi.</summary>
    Public Function Insert_LoaiThuChi(ByVal objLoaiThuChi As Entity.Entity.LoaiThuChi) As Integer
        Return New LoaiThuChi_DAL().Insert_LoaiThuChi(objLoaiThuChi)
    End Function

    ''' <summary>Moves every use of item ID_phu to item ID_chinh; non-zero when done (the caller then deletes ID_phu).</summary>
    Public Function Syn_LoaiThuChi(ByVal ID_chinh As Integer, ByVal ID_phu As Integer) As Integer
        Return New LoaiThuChi_DAL().Syn_LoaiThuChi(ID_chinh, ID_phu)
    End Function

    ''' <summary>One row per receipt kind: Loai_thu, Ten_loai_thu, So_phieu_header, So_phieu_bat_dau (blank when none is stored).</summary>
    Public Function Load_SoPhieuPhieuThu_List(ByVal UserName As String, ByVal Gian_thu As Integer) As DataTable
        Return New LoaiThuChi_DAL().Load_SoPhieuPhieuThu_List(UserName, Gian_thu)
    End Function

    Public Function CheckExist_svBienLaiThuSoPhieu(ByVal UserName As String, ByVal Loai_thu As Integer, ByVal Gian_thu As Integer) As Boolean
        Return New LoaiThuChi_DAL().CheckExist_BienLaiThuSoPhieu(UserName, Loai_thu, Gian_thu)
    End Function

    Public Function Update_BienLaiThuSoPhieu(ByVal So_phieu_bat_dau As Integer, ByVal UserName As String, ByVal Loai_thu As Integer, ByVal So_phieu_header As String, ByVal Gian_thu As Integer) As Integer
        Return New LoaiThuChi_DAL().Update_BienLaiThuSoPhieu(So_phieu_bat_dau, UserName, Loai_thu, So_phieu_header, Gian_thu)
    End Function

    Public Function Insert_BienLaiThuSoPhieu(ByVal So_phieu_bat_dau As Integer, ByVal UserName As String, ByVal Loai_thu As Integer, ByVal So_phieu_header As String, ByVal Gian_thu As Integer) As Integer
        Return New LoaiThuChi_DAL().Insert_BienLaiThuSoPhieu(So_phieu_bat_dau, UserName, Loai_thu, So_phieu_header, Gian_thu)
    End Function
End Class
