' Serves NgachLuong data in two ways. The constructor reads the full list through
' NgachLuong_DAL.Load_NgachLuong_List, turns each row into an entity with Converting and caches
' the entities in arrNgachLuong. Danh_sach_ngach_luong later rebuilds a typed table from that
' cache, so it shows the data as it was at construction, not later inserts, updates or deletes.
' Every other method skips the cache, forwards to a new NgachLuong_DAL and returns its result as
' is. Because the constructor queries the database, every instance costs one full list load.
Imports System
Imports System.Collections
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class NgachLuong_BLL
    Inherits Entity.Entity.NgachLuong
    'Biến lưu giữ tạm các NgachLuong đổ từ DB ra
    Private arrNgachLuong As ArrayList
    ''' <summary>
    ''' Truy xuất từ database
    ''' </summary>
    Public Sub New()
        Dim ngachLuongDal As NgachLuong_DAL
        Dim dt As DataTable
        Dim NgachLuongInfo As Entity.Entity.NgachLuong = Nothing
        Dim drNgachLuong As DataRow = Nothing
        Try
            ngachLuongDal = New NgachLuong_DAL
            dt = ngachLuongDal.Load_NgachLuong_List()
            ' The list is created only after the query returns; if the query or any row conversion
            ' throws, the constructor rethrows and no instance is produced.
            arrNgachLuong = New ArrayList()
            ' Entities keep the row order the DAL returned, and Danh_sach_ngach_luong emits them
            ' in that order.
            For Each drNgachLuong In dt.Rows
                NgachLuongInfo = Converting(drNgachLuong)
                arrNgachLuong.Add(NgachLuongInfo)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function Danh_sach_ngach_luong() As DataTable
        Dim dtb As New DataTable()
        ' Chon has no source field in the entity; every row starts as False, and the code that
        ' receives the table sets it.
        dtb.Columns.Add("Chon", GetType(Boolean))
        dtb.Columns.Add("ID_ngach_luong", GetType(Integer))
        dtb.Columns.Add("ID_loai_ngach_luong", GetType(Integer))
        dtb.Columns.Add("Ma_ngach_luong", GetType(String))
        dtb.Columns.Add("Ten_ngach_luong", GetType(String))
        dtb.Columns.Add("So_bac_luong", GetType(Integer))
        dtb.Columns.Add("So_nam_nang_bac", GetType(Integer))

        ' An empty cache gives a table with the seven columns and no rows. The table is new on
        ' each call, so edits to it never reach the cache.
        For index As Integer = 0 To arrNgachLuong.Count - 1
            Dim p As Entity.Entity.NgachLuong = DirectCast(arrNgachLuong(index), Entity.Entity.NgachLuong)
            Dim drNgachLuong As DataRow = dtb.NewRow()
            drNgachLuong("Chon") = False
            ' If Converting skipped a property because its cell was empty, the property still
            ' holds the entity's default, so that default is written here, not DBNull.
            drNgachLuong("ID_ngach_luong") = p.ID_ngach_luong
            drNgachLuong("ID_loai_ngach_luong") = p.ID_loai_ngach_luong
            drNgachLuong("Ma_ngach_luong") = p.Ma_ngach_luong
            drNgachLuong("Ten_ngach_luong") = p.Ten_ngach_luong
            drNgachLuong("So_bac_luong") = p.So_bac_luong
            drNgachLuong("So_nam_nang_bac") = p.So_nam_nang_bac
            dtb.Rows.Add(drNgachLuong)
        Next
        Return dtb
    End Function
    ' Load By ID
    Public Function Load_NgachLuong(ByVal ID_ngach_luong As Integer) As DataTable
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Dim dtb As DataTable
            dtb = NgachLuong_DAL.Load_NgachLuong(ID_ngach_luong)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Load All
    Public Function Load_NgachLuong_List() As DataTable
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Dim dtb As DataTable
            dtb = NgachLuong_DAL.Load_NgachLuong_List()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_NgachLuong_BacLuong_List() As DataTable
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Dim dtb As DataTable
            dtb = NgachLuong_DAL.Load_NgachLuong_BacLuong_List()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_NgachLuong(ByVal objNgachLuong As Entity.Entity.NgachLuong) As Integer
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Return NgachLuong_DAL.Insert_NgachLuong(objNgachLuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_NgachLuong(ByVal objNgachLuong As Entity.Entity.NgachLuong, ByVal ID_ngach_luong As Integer) As Integer
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Return NgachLuong_DAL.Update_NgachLuong(objNgachLuong, ID_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_NgachLuong(ByVal ID_ngach_luong As Integer) As Integer
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Return NgachLuong_DAL.Delete_NgachLuong(ID_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Existence is tested by the text code Ma_ngach_luong, not by the numeric ID_ngach_luong.
    ''' </summary>
    Public Function CheckExist_hrNgachLuong(ByVal Ma_ngach_luong As String) As Boolean
        Try
            Dim NgachLuong_DAL As New NgachLuong_DAL
            Return NgachLuong_DAL.CheckExist_NgachLuong(Ma_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Numeric columns are read through ToString and converted with CType only when the text is
    ''' non-empty, so a DBNull cell (empty text) leaves the property at its default. For example,
    ''' So_bac_luong "12" sets 12, while DBNull skips the assignment. Text columns are always
    ''' assigned, with DBNull becoming an empty string. Non-numeric text makes CType throw, which
    ''' stops the constructor; a row missing any of the six columns also throws.
    ''' </summary>
    Private Function Converting(ByVal drNgachLuong As DataRow) As Entity.Entity.NgachLuong
        Try
            Dim NgachLuongInfo As New Entity.Entity.NgachLuong
            If drNgachLuong("ID_ngach_luong").ToString() <> "" Then
                NgachLuongInfo.ID_ngach_luong = CType(drNgachLuong("ID_ngach_luong").ToString(), Integer)
            End If
            NgachLuongInfo.Ma_ngach_luong = drNgachLuong("Ma_ngach_luong").ToString()
            NgachLuongInfo.Ten_ngach_luong = drNgachLuong("Ten_ngach_luong").ToString()
            If drNgachLuong("ID_loai_ngach_luong").ToString() <> "" Then
                NgachLuongInfo.ID_loai_ngach_luong = CType(drNgachLuong("ID_loai_ngach_luong").ToString(), Integer)
            End If

            If drNgachLuong("So_bac_luong").ToString() <> "" Then
                NgachLuongInfo.So_bac_luong = CType(drNgachLuong("So_bac_luong").ToString(), Integer)
            End If
            If drNgachLuong("So_nam_nang_bac").ToString() <> "" Then
                NgachLuongInfo.So_nam_nang_bac = CType(drNgachLuong("So_nam_nang_bac").ToString(), Integer)
            End If
            Return NgachLuongInfo
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
