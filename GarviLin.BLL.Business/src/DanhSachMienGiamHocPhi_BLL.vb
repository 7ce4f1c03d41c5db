Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>
''' Exemptions and reductions of students per term and fee item: a percentage and/or a fixed amount. A record
''' is keyed by ID_sv, Hoc_ky, Nam_hoc and ID_thu_chi. Every method forwards to the data layer.
''' </summary>
Public Class DanhSachMienGiamHocPhi_BLL
    Public Function Load_DanhMucDoiTuongChinhSach_List() As DataTable
        Return New DanhSachMienGiamHocPhi_DAL().Load_DanhMucDoiTuongChinhSach_List()
    End Function

    Public Function Load_DanhMucLoaiThuChi_List() As DataTable
        Return New DanhSachMienGiamHocPhi_DAL().Load_DanhMucLoaiThuChi_List()
    End Function

    ''' <summary>Students of the classes (comma list of ids) without an exemption of the fee item for the term.</summary>
    Public Function Load_DanhSachMienGiamHocPhiChuaXacDinh_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer, ByVal ID_lop_list As String) As DataTable
        Return New DanhSachMienGiamHocPhi_DAL().Load_DanhSachMienGiamHocPhiChuaXacDinh_List(Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop_list)
    End Function

    Public Function Load_DanhSachMienGiamHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer, ByVal ID_lop_list As String) As DataTable
        Return New DanhSachMienGiamHocPhi_DAL().Load_DanhSachMienGiamHocPhi_List(Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop_list)
    End Function

    Public Function CheckExist_svDanhSachMienGiamHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Boolean
        Return New DanhSachMienGiamHocPhi_DAL().CheckExist_svDanhSachMienGiamHocPhi(ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi)
    End Function

    Public Function Insert_DanhSachMienGiamHocPhi(ByVal obj As DanhSachMienGiamHocPhi) As Integer
        Return New DanhSachMienGiamHocPhi_DAL().Insert_DanhSachMienGiamHocPhi(obj)
    End Function

    Public Function Update_DanhSachMienGiamHocPhi(ByVal obj As DanhSachMienGiamHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Integer
        Return New DanhSachMienGiamHocPhi_DAL().Update_DanhSachMienGiamHocPhi(obj, ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi)
    End Function

    Public Function Delete_DanhSachMienGiamHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Integer
        Return New DanhSachMienGiamHocPhi_DAL().Delete_DanhSachMienGiamHocPhi(ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi)
    End Function

    ''' <summary>Copies the fee item's exemptions of a term to another; students already exempted there keep theirs.</summary>
    Public Function Coppy_DanhSachMienGiamHocPhi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String, ByVal ID_thu_chi As Integer) As Integer
        Return New DanhSachMienGiamHocPhi_DAL().Coppy_DanhSachMienGiamHocPhi(Hoc_ky_old, Nam_hoc_old, Hoc_ky_new, Nam_hoc_new, ID_thu_chi)
    End Function
End Class
