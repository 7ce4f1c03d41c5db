' Keeps an in-memory list of HinhThucBoNhiem items and serves it as a DataTable, while insert,
' update, delete and the name check pass straight to HinhThucBoNhiem_DAL. The constructor reads
' the full list once through the DAL and converts each row with Converting into
' arrHinhThucBoNhiem. Danh_sach_hinh_thuc_bo_nhiem later reads only that list. The write methods
' never touch the list, so the table shows the rows as they were when the instance was built, and
' a row inserted afterwards will not appear in it. Errors at any step are rethrown.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class HinhThucBoNhiem_BLL
    ''' <summary>
    ''' Holds HinhThucBoNhiem objects typed as Object; readers cast them back with DirectCast.
    ''' </summary>
    Private arrHinhThucBoNhiem As ArrayList
    Public Sub New()
        Try
            Dim objHinhThucBoNhiem_DAL As New HinhThucBoNhiem_DAL
            Dim dt As DataTable = objHinhThucBoNhiem_DAL.Load_HinhThucBoNhiem_List()
            Dim objHinhThucBoNhiem As HinhThucBoNhiem = Nothing
            Dim dr As DataRow = Nothing
            ' The list is created before the loop, so an empty result from the DAL still leaves an
            ' empty, usable list.
            arrHinhThucBoNhiem = New ArrayList()
            For Each dr In dt.Rows
                objHinhThucBoNhiem = Converting(dr)
                arrHinhThucBoNhiem.Add(objHinhThucBoNhiem)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds a new table on each call, with columns Chon, ID and name in that order, and gives
    ''' each row Chon = False. With three items the loop runs i = 0 to 2 and adds three rows. With
    ''' none it runs 0 To -1, zero times, and returns the empty three-column table.
    ''' </summary>
    Public Function Danh_sach_hinh_thuc_bo_nhiem() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_hinh_thuc_bo_nhiem", GetType(System.Int32))
        dt.Columns.Add("Hinh_thuc_bo_nhiem", GetType(System.String))

        For i As Integer = 0 To arrHinhThucBoNhiem.Count - 1
            Dim objHinhThucBoNhiem As HinhThucBoNhiem = DirectCast(arrHinhThucBoNhiem(i), HinhThucBoNhiem)
            Dim dr As DataRow = dt.NewRow()
            dr("Chon") = False
            ' If Converting skipped an empty ID, the entity's default ID is stored here.
            dr("ID_hinh_thuc_bo_nhiem") = objHinhThucBoNhiem.ID_hinh_thuc_bo_nhiem
            dr("Hinh_thuc_bo_nhiem") = objHinhThucBoNhiem.Hinh_thuc_bo_nhiem
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function Insert_HinhThucBoNhiem(ByVal objHinhThucBoNhiem As HinhThucBoNhiem) As Integer
        Try
            Dim objHinhThucBoNhiem_DAL As New HinhThucBoNhiem_DAL
            Insert_HinhThucBoNhiem = objHinhThucBoNhiem_DAL.Insert_HinhThucBoNhiem(objHinhThucBoNhiem)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_HinhThucBoNhiem(ByVal objHinhThucBoNhiem As HinhThucBoNhiem, ByVal ID_hinh_thuc_bo_nhiem As Integer) As Integer
        Try
            Dim objHinhThucBoNhiem_DAL As New HinhThucBoNhiem_DAL
            Return objHinhThucBoNhiem_DAL.Update_HinhThucBoNhiem(objHinhThucBoNhiem, ID_hinh_thuc_bo_nhiem)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_HinhThucBoNhiem(ByVal ID_hinh_thuc_bo_nhiem As Integer) As Integer
        Try
            Dim objHinhThucBoNhiem_DAL As New HinhThucBoNhiem_DAL
            Return objHinhThucBoNhiem_DAL.Delete_HinhThucBoNhiem(ID_hinh_thuc_bo_nhiem)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Looks up by name text rather than by ID, and returns the DAL's Integer as it is rather than
    ''' a Boolean.
    ''' </summary>
    Public Function CheckExist_hrHinhThucBoNhiem(ByVal Hinh_thuc_bo_nhiem As String) As Integer
        Try
            Dim objHinhThucBoNhiem_DAL As New HinhThucBoNhiem_DAL
            Return objHinhThucBoNhiem_DAL.CheckExist_HinhThucBoNhiem(Hinh_thuc_bo_nhiem)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ToString gives "" for DBNull, so an empty ID leaves the object's default, while the name is
    ''' always copied and becomes "" when null.
    ''' </summary>
    Private Function Converting(ByVal drHinhThucBoNhiem As DataRow) As HinhThucBoNhiem
        Try
            Dim objHinhThucBoNhiem As New HinhThucBoNhiem()
            If drHinhThucBoNhiem("ID_hinh_thuc_bo_nhiem").ToString() <> "" Then
                objHinhThucBoNhiem.ID_hinh_thuc_bo_nhiem = drHinhThucBoNhiem("ID_hinh_thuc_bo_nhiem").ToString()
            End If
            objHinhThucBoNhiem.Hinh_thuc_bo_nhiem = drHinhThucBoNhiem("Hinh_thuc_bo_nhiem").ToString()

            Return objHinhThucBoNhiem
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
