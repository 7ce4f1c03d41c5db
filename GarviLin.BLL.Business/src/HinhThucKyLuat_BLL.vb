' Caches all HinhThucKyLuat items when the object is constructed and hands them out as a DataTable
' with an unticked Chon column for each row. The constructor loads rows through HinhThucKyLuat_DAL
' and converts each with Converting into arrHinhThucKyLuat, which Danh_sach_hinh_thuc_ky_luat
' reads. Insert, update, delete and the name check are direct calls to a fresh HinhThucKyLuat_DAL
' and leave the cache as it was, so the list output shows only what was loaded at construction.
' Any exception is rethrown to the caller.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class HinhThucKyLuat_BLL
    ''' <summary>
    ''' Holds items as Object, so readers cast each one back with DirectCast.
    ''' </summary>
    Private arrHinhThucKyLuat As ArrayList
    Public Sub New()
        Try
            Dim objHinhThucKyLuat_DAL As New HinhThucKyLuat_DAL
            Dim dt As DataTable = objHinhThucKyLuat_DAL.Load_HinhThucKyLuat_List()
            Dim objHinhThucKyLuat As HinhThucKyLuat = Nothing
            Dim dr As DataRow = Nothing
            ' Allocated before the loop, so zero rows still give a valid empty cache.
            arrHinhThucKyLuat = New ArrayList()
            For Each dr In dt.Rows
                objHinhThucKyLuat = Converting(dr)
                arrHinhThucKyLuat.Add(objHinhThucKyLuat)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Creates a new three-column table (Chon, ID, name) on each call. The loop runs from 0 to
    ''' Count - 1, so four cached items give four rows, and an empty cache gives 0 To -1, no
    ''' iterations, and a table with columns but no rows.
    ''' </summary>
    Public Function Danh_sach_hinh_thuc_ky_luat() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_hinh_thuc_ky_luat", GetType(System.Int32))
        dt.Columns.Add("Hinh_thuc_ky_luat", GetType(System.String))

        For i As Integer = 0 To arrHinhThucKyLuat.Count - 1
            Dim objHinhThucKyLuat As HinhThucKyLuat = DirectCast(arrHinhThucKyLuat(i), HinhThucKyLuat)
            Dim dr As DataRow = dt.NewRow()
            dr("Chon") = False
            ' An item whose ID column was empty carries the entity's default ID into this Int32
            ' column.
            dr("ID_hinh_thuc_ky_luat") = objHinhThucKyLuat.ID_hinh_thuc_ky_luat
            dr("Hinh_thuc_ky_luat") = objHinhThucKyLuat.Hinh_thuc_ky_luat
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function Insert_HinhThucKyLuat(ByVal objHinhThucKyLuat As HinhThucKyLuat) As Integer
        Try
            Dim objHinhThucKyLuat_DAL As New HinhThucKyLuat_DAL
            Insert_HinhThucKyLuat = objHinhThucKyLuat_DAL.Insert_HinhThucKyLuat(objHinhThucKyLuat)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The ID of the row to change is passed apart from the object holding the new values.
    ''' </summary>
    Public Function Update_HinhThucKyLuat(ByVal objHinhThucKyLuat As HinhThucKyLuat, ByVal ID_hinh_thuc_ky_luat As Integer) As Integer
        Try
            Dim objHinhThucKyLuat_DAL As New HinhThucKyLuat_DAL
            Return objHinhThucKyLuat_DAL.Update_HinhThucKyLuat(objHinhThucKyLuat, ID_hinh_thuc_ky_luat)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_HinhThucKyLuat(ByVal ID_hinh_thuc_ky_luat As Integer) As Integer
        Try
            Dim objHinhThucKyLuat_DAL As New HinhThucKyLuat_DAL
            Return objHinhThucKyLuat_DAL.Delete_HinhThucKyLuat(ID_hinh_thuc_ky_luat)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Takes the name text, not an ID, and returns the DAL's Integer result unchanged.
    ''' </summary>
    Public Function CheckExist_hrHinhThucKyLuat(ByVal Hinh_thuc_ky_luat As String) As Integer
        Try
            Dim objHinhThucKyLuat_DAL As New HinhThucKyLuat_DAL
            Return objHinhThucKyLuat_DAL.CheckExist_HinhThucKyLuat(Hinh_thuc_ky_luat)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ToString gives "" for a DBNull column, so an empty ID keeps the object's default. The name
    ''' is copied without a check and becomes "" if null.
    ''' </summary>
    Private Function Converting(ByVal drHinhThucKyLuat As DataRow) As HinhThucKyLuat
        Try
            Dim objHinhThucKyLuat As New HinhThucKyLuat()
            If drHinhThucKyLuat("ID_hinh_thuc_ky_luat").ToString() <> "" Then
                objHinhThucKyLuat.ID_hinh_thuc_ky_luat = drHinhThucKyLuat("ID_hinh_thuc_ky_luat").ToString()
            End If
            objHinhThucKyLuat.Hinh_thuc_ky_luat = drHinhThucKyLuat("Hinh_thuc_ky_luat").ToString()

            Return objHinhThucKyLuat
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
