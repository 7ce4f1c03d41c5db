Imports GarviLin.BLL.Business

Namespace Global.GarviLin.Catalogue
    ''' <summary>Catalogue of fee categories (frmMain 543): the categories DanhSachDoiTuongHocPhi_BLL lists.</summary>
    Public Class frmDMDoiTuongHocPhi
        Inherits UniFees.frmDanhMucDon

        Friend ReadOnly txtTen_doi_tuong_hoc_phi As New TextBox
        Friend ReadOnly txtGhi_chu As New TextBox

        Public Sub New()
            MyBase.New("Danh mục đối tượng học phí")
            Them_truong("Ten_doi_tuong_hoc_phi", "Tên đối tượng học phí", txtTen_doi_tuong_hoc_phi)
            Them_truong("Ghi_chu", "Ghi chú", txtGhi_chu)
        End Sub

        Protected Overrides ReadOnly Property Cot_ID As String = "ID_doi_tuong_hoc_phi"
        Protected Overrides ReadOnly Property Ten_danh_muc As String = "đối tượng học phí"

        Protected Overrides Function Load_List() As DataTable
            Return New DanhSachDoiTuongHocPhi_BLL().Load_DanhMucDoiTuongHocPhi_List()
        End Function

        Protected Overrides Sub Luu(ByVal ID As Integer)
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            If ID = 0 Then
                bll.Insert_DanhMucDoiTuongHocPhi(Gia_tri("Ten_doi_tuong_hoc_phi"), Gia_tri("Ghi_chu"))
            Else
                bll.Update_DanhMucDoiTuongHocPhi(ID, Gia_tri("Ten_doi_tuong_hoc_phi"), Gia_tri("Ghi_chu"))
            End If
        End Sub

        Protected Overrides Sub Xoa(ByVal ID As Integer)
            Call New DanhSachDoiTuongHocPhi_BLL().Delete_DanhMucDoiTuongHocPhi(ID)
        End Sub

        Protected Overrides Function Dang_dung(ByVal ID As Integer) As Boolean
            Return New DanhSachDoiTuongHocPhi_BLL().CheckUsed_DanhMucDoiTuongHocPhi(ID)
        End Function
    End Class
End Namespace
