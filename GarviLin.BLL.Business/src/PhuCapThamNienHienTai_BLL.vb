' The class inherits the PhuCapThamNienHienTai entity, but every method forwards to
' PhuCapThamNienQuaTrinh_DAL, making a new instance per call and returning its result unchanged.
' Insert and update hand that DAL an object of the PhuCapThamNienHienTai type. Loads are either
' for one ID_can_bo or for the whole list, and no state is kept between calls.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class PhuCapThamNienHienTai_BLL
    Inherits Entity.Entity.PhuCapThamNienHienTai

    Public Sub New()

    End Sub

    Public Function Load_PhuCapThamNienQuaTrinh(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
            Dim dtb As DataTable
            dtb = PhuCapThamNienQuaTrinh_DAL.Load_PhuCapThamNienQuaTrinh(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Load All
    Public Function Load_PhuCapThamNienQuaTrinh_List() As DataTable
        Try
            Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
            Dim dtb As DataTable
            dtb = PhuCapThamNienQuaTrinh_DAL.Load_PhuCapThamNienQuaTrinh_List()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The entity goes to the DAL as is; no field is checked or defaulted here.
    ''' </summary>
    Public Function Insert_PhuCapThamNienQuaTrinh(ByVal objPhuCapThamNienQuaTrinh As Entity.Entity.PhuCapThamNienHienTai) As Integer
        Try
            Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
            Return PhuCapThamNienQuaTrinh_DAL.Insert_PhuCapThamNienQuaTrinh(objPhuCapThamNienQuaTrinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_PhuCapThamNienQuaTrinh(ByVal objPhuCapThamNienQuaTrinh As Entity.Entity.PhuCapThamNienHienTai) As Integer
        Try
            Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
            Return PhuCapThamNienQuaTrinh_DAL.Update_PhuCapThamNienQuaTrinh(objPhuCapThamNienQuaTrinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' This method and the existence check below have no Try block, so DAL exceptions reach the
    ''' caller directly.
    ''' </summary>
    Public Function Delete_PhuCapThamNienQuaTrinh(ByVal ID_phu_cap_tham_nien_qua_trinh As Integer) As Integer
        Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
        Return PhuCapThamNienQuaTrinh_DAL.Delete_PhuCapThamNienQuaTrinh(ID_phu_cap_tham_nien_qua_trinh)
    End Function

    ''' <summary>
    ''' A record is looked up by three values together: the person, ID_chuc_danh and a coefficient
    ''' declared Integer, so the coefficient is compared as a whole number.
    ''' </summary>
    Public Function CheckExist_PhuCapThamNienQuaTrinh(ByVal ID_can_bo As Integer, ByVal ID_chuc_danh As Integer, ByVal He_so_phu_cap_tham_nien_qua_trinh As Integer) As Boolean
        Dim PhuCapThamNienQuaTrinh_DAL As New PhuCapThamNienQuaTrinh_DAL
        Return PhuCapThamNienQuaTrinh_DAL.CheckExist_PhuCapThamNienQuaTrinh(ID_can_bo, ID_chuc_danh, He_so_phu_cap_tham_nien_qua_trinh)
    End Function
End Class
