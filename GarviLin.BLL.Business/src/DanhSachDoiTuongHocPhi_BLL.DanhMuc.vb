Imports GarviLin.DAL.DBManager
''' <summary>The fee-category catalogue (GarviLin.Catalogue.frmDMDoiTuongHocPhi).</summary>
Partial Public Class DanhSachDoiTuongHocPhi_BLL
    ''' <summary>Returns the new ID_doi_tuong_hoc_phi.</summary>
    Public Function Insert_DanhMucDoiTuongHocPhi(ByVal Ten_doi_tuong_hoc_phi As String, ByVal Ghi_chu As String) As Integer
        Return New DanhSachDoiTuongHocPhi_DAL().Insert_DanhMucDoiTuongHocPhi(Ten_doi_tuong_hoc_phi, Ghi_chu)
    End Function

    Public Function Update_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer, ByVal Ten_doi_tuong_hoc_phi As String, ByVal Ghi_chu As String) As Integer
        Return New DanhSachDoiTuongHocPhi_DAL().Update_DanhMucDoiTuongHocPhi(ID_doi_tuong_hoc_phi, Ten_doi_tuong_hoc_phi, Ghi_chu)
    End Function

    Public Function Delete_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer) As Integer
        Return New DanhSachDoiTuongHocPhi_DAL().Delete_DanhMucDoiTuongHocPhi(ID_doi_tuong_hoc_phi)
    End Function

    ''' <summary>True when a student's category of a term or a rate refers to the category.</summary>
    Public Function CheckUsed_DanhMucDoiTuongHocPhi(ByVal ID_doi_tuong_hoc_phi As Integer) As Boolean
        Return New DanhSachDoiTuongHocPhi_DAL().CheckUsed_DanhMucDoiTuongHocPhi(ID_doi_tuong_hoc_phi)
    End Function
End Class
