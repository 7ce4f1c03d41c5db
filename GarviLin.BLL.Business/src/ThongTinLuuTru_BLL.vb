' Forwards archive-information records (ThongTinLuuTru) to ThongTinLuuTru_DAL, using a new DAL per
' call, returning its result and rethrowing failures. Loading, deleting and the existence check
' are all keyed by staff id. Insert and update pass only the entity, with no separate id.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports System.Data.SqlClient

Public Class ThongTinLuuTru_BLL
    Inherits ThongTinLuuTru

    Public Function Load_ThongTinLuuTru(ByVal ID_can_bo As String) As DataTable
        Try
            Dim ThongTinLuuTruDAL As New ThongTinLuuTru_DAL
            Dim dttData As DataTable
            ' The id arrives as a String and CInt converts it here; an empty or non-numeric string
            ' throws InvalidCastException, which is rethrown.
            dttData = ThongTinLuuTruDAL.Load_ThongTinLuuTru(CInt(ID_can_bo))
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Lists by a department list string, passed on unchanged in whatever format the DAL expects.
    ''' </summary>
    Public Function Load_ThongTinLuuTru_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim ThongTinLuuTruDAL As New ThongTinLuuTru_DAL
            Dim dttData As DataTable
            dttData = ThongTinLuuTruDAL.Load_ThongTinLuuTru_List(ID_phong_ban_list)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Insert_ThongTinLuuTru(ByVal objThongTinLuuTru As ThongTinLuuTru) As Integer
        Try
            Dim ThongTinLuuTru As New ThongTinLuuTru_DAL
            Dim intResult As Integer
            intResult = ThongTinLuuTru.Insert_ThongTinLuuTru(objThongTinLuuTru)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Takes no id parameter, so whatever the DAL needs to find the row travels in the entity.
    ''' </summary>
    Public Function Update_ThongTinLuuTru(ByVal objThongTinLuuTru As ThongTinLuuTru) As Integer
        Try
            Dim ThongTinLuuTru As New ThongTinLuuTru_DAL
            Dim intResult As Integer
            intResult = ThongTinLuuTru.Update_ThongTinLuuTru(objThongTinLuuTru)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by staff id rather than by a record id of its own.
    ''' </summary>
    Public Function Delete_ThongTinLuuTru(ByVal ID_can_bo As Integer) As Integer
        Try
            Dim ThongTinLuuTru As New ThongTinLuuTru_DAL
            Dim intResult As Integer
            intResult = ThongTinLuuTru.Delete_ThongTinLuuTru(ID_can_bo)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function CheckExist_ThongTinLuuTru(ByVal ID_can_bo As Integer) As Boolean
        Try
            Dim ThongTinLuuTru As New ThongTinLuuTru_DAL
            Dim blnCheck As Boolean
            blnCheck = ThongTinLuuTru.CheckExist_ThongTinLuuTru(ID_can_bo)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

End Class
