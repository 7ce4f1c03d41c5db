' Hands requests for DanhGiaCanBo records to DanhGiaCanBo_DAL. Each call creates a new DAL object
' and returns its DataTable, Integer or Boolean result unchanged. Delete and the existence check
' identify a record by the pair ID_can_bo and Nam_danh_gia, while insert and update take
' everything from a DanhGiaCanBo object. The class inherits DanhGiaCanBo, but its methods read
' only their arguments and never the inherited members. Exceptions are caught and rethrown to the
' caller.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class DanhGiaCanBo_BLL
    Inherits DanhGiaCanBo
    ''' <summary>
    ''' The filter is one String passed through unchanged; this layer neither parses nor checks it.
    ''' </summary>
    Public Function Load_DanhGiaCanBo_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Dim dt As DataTable = objDanhGiaCanBo_DAL.Load_DanhGiaCanBo_List(ID_phong_ban_list)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_DanhGiaCanBo_Load(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Dim dt As DataTable = objDanhGiaCanBo_DAL.Load_DanhGiaCanBo_Load(ID_can_bo)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_DanhGiaCanBo(ByVal objDanhGiaCanBo As DanhGiaCanBo) As Integer
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Insert_DanhGiaCanBo = objDanhGiaCanBo_DAL.Insert_DanhGiaCanBo(objDanhGiaCanBo)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike Delete and CheckExist, this takes no key arguments, so the object alone carries
    ''' whatever the DAL needs to find the row.
    ''' </summary>
    Public Function Update_DanhGiaCanBo(ByVal objDanhGiaCanBo As DanhGiaCanBo) As Integer
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Return objDanhGiaCanBo_DAL.Update_DanhGiaCanBo(objDanhGiaCanBo)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_DanhGiaCanBo(ByVal ID_can_bo As Integer, ByVal Nam_danh_gia As Integer) As Integer
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Return objDanhGiaCanBo_DAL.Delete_DanhGiaCanBo(ID_can_bo, Nam_danh_gia)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The same ID_can_bo and Nam_danh_gia pair as Delete, so a caller can test for a record before
    ''' inserting or removing it.
    ''' </summary>
    Public Function CheckExist_DanhGiaCanBo(ByVal ID_can_bo As Integer, ByVal Nam_danh_gia As Integer) As Boolean
        Try
            Dim objDanhGiaCanBo_DAL As New DanhGiaCanBo_DAL
            Dim b As Boolean = objDanhGiaCanBo_DAL.CheckExist_DanhGiaCanBo(ID_can_bo, Nam_danh_gia)
            Return b
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Builds a DanhGiaCanBo from one row. A DBNull column turns into "" under ToString, so when a
    ''' guarded column is empty its field keeps the new object's default. Ghi_chu_danh_gia is copied
    ''' unguarded and becomes "" for a null note. Values are assigned as text, and any conversion to
    ''' a property's type is left to Visual Basic.
    ''' </summary>
    Private Function Converting(ByVal drDanhGiaCanBo As DataRow) As DanhGiaCanBo
        Try
            Dim objDanhGiaCanBo As New DanhGiaCanBo()
            If drDanhGiaCanBo("ID_can_bo").ToString() <> "" Then
                objDanhGiaCanBo.ID_can_bo = drDanhGiaCanBo("ID_can_bo").ToString()
            End If
            If drDanhGiaCanBo("ID_ket_qua_danh_gia").ToString() <> "" Then
                objDanhGiaCanBo.ID_ket_qua_danh_gia = drDanhGiaCanBo("ID_ket_qua_danh_gia").ToString()
            End If
            If drDanhGiaCanBo("Nam_danh_gia").ToString() <> "" Then
                objDanhGiaCanBo.Nam_danh_gia = drDanhGiaCanBo("Nam_danh_gia").ToString()
            End If
            objDanhGiaCanBo.Ghi_chu_danh_gia = drDanhGiaCanBo("Ghi_chu_danh_gia").ToString()

            Return objDanhGiaCanBo
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
