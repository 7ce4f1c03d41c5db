' Each call for MucHocPhiTinChiHocPhan data goes straight to MucHocPhiTinChiHocPhan_DAL, and its
' result comes back unchanged. Every method makes its own DAL instance, so no state is kept
' between calls and the methods can run in any order. Update, Delete and CheckExist take the same
' six values in the same order. Every catch rethrows with Throw ex, which resets the exception's
' stack trace to start in this class.
Imports System.Data
Imports System.Data.SqlClient
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class MucHocPhiTinChiHocPhan_BLL
    ''' <summary>
    ''' The class has no fields, so the constructor sets nothing up.
    ''' </summary>
    Public Sub New()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Watch the argument order: Dot comes before ID_he here, while Update, Delete and CheckExist
    ''' take ID_he before Dot.
    ''' </summary>
    Public Function Load_MucHocPhiTinChiHocPhan_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer, ByVal ID_doi_tuong_hoc_phi As Integer) As DataTable
        Try
            Dim obj As New MucHocPhiTinChiHocPhan_DAL
            Dim dt As New DataTable
            dt = obj.Load_MucHocPhiTinChiHocPhan_List(Hoc_ky, Nam_hoc, Dot, ID_he, ID_doi_tuong_hoc_phi)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_DanhMucHeDaoTao_List() As DataTable
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.Load_DanhMucHeDaoTao_List()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The source term and year come first and the target pair second; the integer result is
    ''' whatever the DAL returns.
    ''' </summary>
    Public Function Coppy_MucHocPhiTinChiHocPhan(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.Coppy_MucHocPhiTinChiHocPhan(Hoc_ky_old, Nam_hoc_old, Hoc_ky_new, Nam_hoc_new)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Nothing is checked before the insert; CheckExist_svMucHocPhiTinChiHocPhan is the separate
    ''' test over the six values.
    ''' </summary>
    Public Function Insert_MucHocPhiTinChiHocPhan(ByVal objMucHocPhiTinChiHocPhan As MucHocPhiTinChiHocPhan) As Integer
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.Insert_MucHocPhiTinChiHocPhan(objMucHocPhiTinChiHocPhan)

        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The entity carries the new values, and the six values after it follow the same order as
    ''' Delete and CheckExist.
    ''' </summary>
    Public Function Update_MucHocPhiTinChiHocPhan(ByVal objMucHocPhiTinChiHocPhan As MucHocPhiTinChiHocPhan, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Integer
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.Update_MucHocPhiTinChiHocPhan(objMucHocPhiTinChiHocPhan, Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_MucHocPhiTinChiHocPhan(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Integer
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.Delete_MucHocPhiTinChiHocPhan(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The name here carries an sv prefix that the DAL method it calls does not have.
    ''' </summary>
    Public Function CheckExist_svMucHocPhiTinChiHocPhan(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Boolean
        Try
            Dim objMucHocPhiTinChiHocPhan_DAL As New MucHocPhiTinChiHocPhan_DAL()
            Return objMucHocPhiTinChiHocPhan_DAL.CheckExist_MucHocPhiTinChiHocPhan(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
