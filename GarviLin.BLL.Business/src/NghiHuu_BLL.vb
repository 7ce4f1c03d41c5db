' Forwards operations on NghiHuu records to a new NghiHuu_DAL created in each call and returns the
' DAL's result unchanged. The list load passes its ID_phong_ban_list string through as is. No
' method reads a field, so calls need no particular order.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class NghiHuu_BLL
    Inherits Entity.Entity.NghiHuu
    Public Sub New()

    End Sub

    ' Load All
    Public Function Load_NghiHuu_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim NghiHuu_DAL As New NghiHuu_DAL
            Dim dtb As DataTable
            dtb = NghiHuu_DAL.Load_NghiHuu_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function Insert_NghiHuu(ByVal objNghiHuu As Entity.Entity.NghiHuu) As Integer
        Try
            Dim NghiHuu_DAL As New NghiHuu_DAL
            Return NghiHuu_DAL.Insert_NghiHuu(objNghiHuu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function Update_NghiHuu(ByVal objNghiHuu As Entity.Entity.NghiHuu) As Integer
        Try
            Dim NghiHuu_DAL As New NghiHuu_DAL
            Return NghiHuu_DAL.Update_NghiHuu(objNghiHuu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function Delete_NghiHuu(ByVal ID_nghi_huu As Integer) As Integer
        Try
            Dim NghiHuu_DAL As New NghiHuu_DAL
            Return NghiHuu_DAL.Delete_NghiHuu(ID_nghi_huu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' This method and the next have no Try block, so a DAL exception reaches the caller directly
    ''' rather than through a rethrow.
    ''' </summary>
    Public Function Update_TrangThai_NghiHuu(ByVal ID_can_bo As Integer) As Boolean
        Dim NghiHuu_DAL As New NghiHuu_DAL
        Return NghiHuu_DAL.Update_TrangThai_NghiHuu(ID_can_bo)
    End Function

    ''' <summary>
    ''' The check is keyed by ID_can_bo, so it answers per person, not per NghiHuu record.
    ''' </summary>
    Public Function CheckExist_hrNghiHuu(ByVal ID_can_bo As Integer) As Boolean
        Dim NghiHuu_DAL As New NghiHuu_DAL
        Return NghiHuu_DAL.CheckExist_NghiHuu(ID_can_bo)
    End Function

End Class
