' Caches every LoaiNgachLuong row as an entity when the object is constructed, and serves
' Danh_sach_loai_ngach_luong from that cache. Because of this, a new instance is needed to see
' changes written afterwards. Insert, update, delete and the existence check bypass the cache,
' each opening a new LoaiNgachLuong_DAL and returning its integer result. Converting maps one row
' to an entity, skipping the ID when its text is empty.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class LoaiNgachLuong_BLL
    
#Region "Constructor"
    ''' <summary>
    ''' Set only in the constructor; the list method reads it and nothing writes to it later.
    ''' </summary>
    Private arrLoaiNgachLuong As ArrayList
    Public Sub New()
        Try
            Dim objDAL As New LoaiNgachLuong_DAL
            Dim dt As DataTable = objDAL.Load_LoaiNgachLuong_List

            Dim objLoaiNgachLuong As LoaiNgachLuong = Nothing
            Dim dr As DataRow = Nothing

            arrLoaiNgachLuong = New ArrayList

            ' The loop preserves the DAL's row order, and Danh_sach_loai_ngach_luong later emits
            ' rows in that same order.
            For Each dr In dt.Rows
                objLoaiNgachLuong = Converting(dr)
                arrLoaiNgachLuong.Add(objLoaiNgachLuong)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' The output has a fixed three-column schema with Chon False on every row. An empty cache
    ''' yields the schema with zero rows.
    ''' </summary>
    Public Function Danh_sach_loai_ngach_luong() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_loai_ngach_luong", GetType(System.Int32))
        dt.Columns.Add("Loai_ngach_luong", GetType(System.String))

        For i As Integer = 0 To arrLoaiNgachLuong.Count - 1
            Dim objLoaiNgachLuong As LoaiNgachLuong = CType(arrLoaiNgachLuong(i), LoaiNgachLuong)

            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_loai_ngach_luong") = objLoaiNgachLuong.ID_loai_ngach_luong
            dr("Loai_ngach_luong") = objLoaiNgachLuong.Loai_ngach_luong

            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    Public Function Insert_LoaiNgachLuong(ByVal objLoaiNgachLuong As LoaiNgachLuong) As Integer
        Try
            Dim objDAL As New LoaiNgachLuong_DAL
            Return objDAL.Insert_LoaiNgachLuong(objLoaiNgachLuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_LoaiNgachLuong(ByVal objLoaiNgachLuong As LoaiNgachLuong, ByVal ID_loai_ngach_luong As Integer) As Integer
        Try
            Dim objDAL As New LoaiNgachLuong_DAL
            Return objDAL.Update_LoaiNgachLuong(objLoaiNgachLuong, ID_loai_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_LoaiNgachLuong(ByVal ID_loai_ngach_luong As Integer) As Integer
        Try
            Dim objDAL As New LoaiNgachLuong_DAL
            Return objDAL.Delete_LoaiNgachLuong(ID_loai_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The existence check is by the Loai_ngach_luong text; the integer returned is whatever the
    ''' DAL reports.
    ''' </summary>
    Public Function CheckExist_hrLoaiNgachLuong(ByVal Loai_ngach_luong As String) As Integer
        Try
            Dim objDAL As New LoaiNgachLuong_DAL
            Return objDAL.CheckExist_LoaiNgachLuong(Loai_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function Converting(ByVal drLoaiNgachLuong As DataRow) As LoaiNgachLuong
        Try
            Dim objLoaiNgachLuong As New LoaiNgachLuong

            ' The ID is parsed through its text form: a value of 7 becomes "7" and then 7 again.
            ' An empty value leaves the default, and non-numeric text throws.
            If drLoaiNgachLuong("ID_loai_ngach_luong").ToString <> "" Then objLoaiNgachLuong.ID_loai_ngach_luong = CType(drLoaiNgachLuong("ID_loai_ngach_luong").ToString, Integer)
            objLoaiNgachLuong.Loai_ngach_luong = drLoaiNgachLuong("Loai_ngach_luong").ToString

            Return objLoaiNgachLuong

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
