' Forwards recruitment records (TuyenDung) to TuyenDung_DAL, plus one list of contract-recruitment
' decisions read from QuanLyTuyenDungHopDong_DAL. Each method makes one call on a fresh DAL
' instance and returns the result unchanged, rethrowing any failure. The class inherits TuyenDung,
' but no method here reads inherited members.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports System.Data.SqlClient
Public Class TuyenDung_BLL
    Inherits TuyenDung


    'Quản lý quyết định tuyển dụng hợp đồng
    Public Function QuanLyTuyenDungHopDong_Load_List(ByVal ID_phong_ban_list As String) As DataTable
        ' Uses QuanLyTuyenDungHopDong_DAL, not TuyenDung_DAL like the other methods; the
        ' department list string is passed on as given.
        Try
            Dim TuyenDungDAL As New QuanLyTuyenDungHopDong_DAL
            Dim dttData As DataTable
            dttData = TuyenDungDAL.QuanLyTuyenDungHopDong_Load_List(ID_phong_ban_list)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Loads by staff id, while update and delete below go by recruitment record id.
    ''' </summary>
    Public Function Load_TuyenDung(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim dttData As DataTable
            dttData = TuyenDungDAL.Load_TuyenDung(ID_can_bo)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function


    Public Function Load_TuyenDung_List() As DataTable
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim dttData As DataTable
            dttData = TuyenDungDAL.Load_TuyenDung_List()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Insert_TuyenDung(ByVal objTuyenDung As TuyenDung) As Integer
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim intResult As Integer
            intResult = TuyenDungDAL.Insert_TuyenDung(objTuyenDung)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The record to change is named by ID_tuyen_dung, passed apart from the entity.
    ''' </summary>
    Public Function Update_TuyenDung(ByVal objTuyenDung As TuyenDung, ByVal ID_tuyen_dung As Integer) As Integer
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim intResult As Integer
            intResult = TuyenDungDAL.Update_TuyenDung(objTuyenDung, ID_tuyen_dung)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Unlike Update_TuyenDung, takes no id, so the DAL works only from the entity.
    ''' </summary>
    Public Function Update_TuyenDung_Import_Data(ByVal objTuyenDung As TuyenDung) As Integer
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim intResult As Integer
            intResult = TuyenDungDAL.Update_TuyenDung_Import_Data(objTuyenDung)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_TuyenDung(ByVal ID_tuyen_dung As Integer) As Integer
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim intResult As Integer
            intResult = TuyenDungDAL.Delete_TuyenDung(ID_tuyen_dung)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Checks by staff id, while Delete_TuyenDung takes a recruitment record id; the two keys are
    ''' not interchangeable.
    ''' </summary>
    Public Function CheckExist_hrTuyenDung(ByVal ID_can_bo As Integer) As Boolean
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim blnCheck As Boolean
            blnCheck = TuyenDungDAL.CheckExist_TuyenDung(ID_can_bo)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns the staff-category list from TuyenDung_DAL and takes no filter.
    ''' </summary>
    Public Function Load_DoiTuongCanBo_List() As DataTable
        Try
            Dim TuyenDungDAL As New TuyenDung_DAL
            Dim dttData As DataTable
            dttData = TuyenDungDAL.Load_DoiTuongCanBo_List()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
End Class
