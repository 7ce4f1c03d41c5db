' Loads every HinhThucKhenThuong row once, when the instance is built, converts each row through
' Converting and keeps the results in arrHinhThucKhenThuong. Danh_sach_hinh_thuc_khen_thuong turns
' that list into a table with a Chon column. Insert, update, delete and the name check go straight
' to HinhThucKhenThuong_DAL, each through its own DAL object, and never refresh the list. As a
' result, the table lists the rows that existed at construction, and a new instance is needed to
' see later changes. Exceptions from the DAL or from conversion are rethrown to the caller.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class HinhThucKhenThuong_BLL
    ''' <summary>
    ''' Filled only by the constructor, and read only by Danh_sach_hinh_thuc_khen_thuong.
    ''' </summary>
    Private arrHinhThucKhenThuong As ArrayList
    Public Sub New()
        Try
            Dim objHinhThucKhenThuong_DAL As New HinhThucKhenThuong_DAL
            Dim dt As DataTable = objHinhThucKhenThuong_DAL.Load_HinhThucKhenThuong_List()
            Dim objHinhThucKhenThuong As HinhThucKhenThuong = Nothing
            Dim dr As DataRow = Nothing
            ' Created before the loop, so an empty DataTable leaves an empty list rather than
            ' Nothing.
            arrHinhThucKhenThuong = New ArrayList()
            For Each dr In dt.Rows
                objHinhThucKhenThuong = Converting(dr)
                arrHinhThucKhenThuong.Add(objHinhThucKhenThuong)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Each call returns a fresh table, so changes a caller makes to it, such as ticking Chon, do
    ''' not reach the list. The rows follow the list's order, for example two items give rows 0 and
    ''' 1, both with Chon = False.
    ''' </summary>
    Public Function Danh_sach_hinh_thuc_khen_thuong() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_hinh_thuc_khen_thuong", GetType(System.Int32))
        dt.Columns.Add("Hinh_thuc_khen_thuong", GetType(System.String))

        For i As Integer = 0 To arrHinhThucKhenThuong.Count - 1
            Dim objHinhThucKhenThuong As HinhThucKhenThuong = DirectCast(arrHinhThucKhenThuong(i), HinhThucKhenThuong)
            Dim dr As DataRow = dt.NewRow()
            dr("Chon") = False
            ' An ID that Converting skipped as empty arrives here as the entity's default value.
            dr("ID_hinh_thuc_khen_thuong") = objHinhThucKhenThuong.ID_hinh_thuc_khen_thuong
            dr("Hinh_thuc_khen_thuong") = objHinhThucKhenThuong.Hinh_thuc_khen_thuong
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function Insert_HinhThucKhenThuong(ByVal objHinhThucKhenThuong As HinhThucKhenThuong) As Integer
        Try
            Dim objHinhThucKhenThuong_DAL As New HinhThucKhenThuong_DAL
            ' The DAL's result becomes the return value through assignment to the function name.
            Insert_HinhThucKhenThuong = objHinhThucKhenThuong_DAL.Insert_HinhThucKhenThuong(objHinhThucKhenThuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_HinhThucKhenThuong(ByVal objHinhThucKhenThuong As HinhThucKhenThuong, ByVal ID_hinh_thuc_khen_thuong As Integer) As Integer
        Try
            Dim objHinhThucKhenThuong_DAL As New HinhThucKhenThuong_DAL
            Return objHinhThucKhenThuong_DAL.Update_HinhThucKhenThuong(objHinhThucKhenThuong, ID_hinh_thuc_khen_thuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_HinhThucKhenThuong(ByVal ID_hinh_thuc_khen_thuong As Integer) As Integer
        Try
            Dim objHinhThucKhenThuong_DAL As New HinhThucKhenThuong_DAL
            Return objHinhThucKhenThuong_DAL.Delete_HinhThucKhenThuong(ID_hinh_thuc_khen_thuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Matches on the name text and passes back the DAL's Integer, not a Boolean.
    ''' </summary>
    Public Function CheckExist_hrHinhThucKhenThuong(ByVal Hinh_thuc_khen_thuong As String) As Integer
        Try
            Dim objHinhThucKhenThuong_DAL As New HinhThucKhenThuong_DAL
            Return objHinhThucKhenThuong_DAL.CheckExist_HinhThucKhenThuong(Hinh_thuc_khen_thuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' A null column turns into "" under ToString. A null ID therefore leaves the object's default,
    ''' and a null name is stored as "".
    ''' </summary>
    Private Function Converting(ByVal drHinhThucKhenThuong As DataRow) As HinhThucKhenThuong
        Try
            Dim objHinhThucKhenThuong As New HinhThucKhenThuong()
            If drHinhThucKhenThuong("ID_hinh_thuc_khen_thuong").ToString() <> "" Then
                objHinhThucKhenThuong.ID_hinh_thuc_khen_thuong = drHinhThucKhenThuong("ID_hinh_thuc_khen_thuong").ToString()
            End If
            objHinhThucKhenThuong.Hinh_thuc_khen_thuong = drHinhThucKhenThuong("Hinh_thuc_khen_thuong").ToString()

            Return objHinhThucKhenThuong
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
