' Reads every document-type row once, when an instance is built, and keeps them as entity objects
' for the instance's lifetime. The grid table is built from that cached copy rather than from a
' fresh query. Insert, update, delete and the existence check instead each go straight to a new
' LoaiVanBang_DAL and never touch the cache, so after any of them a new instance is needed before
' Danh_sach_loai_van_bang shows the change. Failures are rethrown to the caller.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class LoaiVanBang_BLL
    ''' <summary>
    ''' Cache of LoaiVanBang entities, filled only in the constructor, in the row order the DAL
    ''' returned.
    ''' </summary>
    Private arrLoaiVanBang As ArrayList

    ''' <summary>
    ''' Loads the list and converts each row through Converting; if the query or any conversion
    ''' throws, construction fails and no instance exists.
    ''' </summary>
    Public Sub New()
        Try
            Dim loaivanbang As New LoaiVanBang_DAL
            Dim hrLoaiVanBang As DataTable = loaivanbang.Load_LoaiVanBang_List()

            Dim objLoaiVanBang As Entity.Entity.LoaiVanBang = Nothing
            Dim drLoaiVanBang As DataRow = Nothing
            arrLoaiVanBang = New ArrayList()
            For Each drLoaiVanBang In hrLoaiVanBang.Rows
                objLoaiVanBang = Converting(drLoaiVanBang)
                arrLoaiVanBang.Add(objLoaiVanBang)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new table on each call from the cache, one row per entity in cache order, with a
    ''' leading Boolean Chon column set to False for selection; with an empty cache the result has
    ''' the five columns and no rows.
    ''' </summary>
    Public Function Danh_sach_loai_van_bang() As DataTable
        '
        Dim dtLoaiVanBang As New DataTable()
        dtLoaiVanBang.Columns.Add("Chon", GetType(Boolean))
        dtLoaiVanBang.Columns.Add("ID_loai_boi_duong", GetType(Integer))
        dtLoaiVanBang.Columns.Add("ID_loai_van_bang", GetType(Integer))
        dtLoaiVanBang.Columns.Add("Ten_loai_van_bang", GetType(String))
        dtLoaiVanBang.Columns.Add("Thu_tu_loai_van_bang", GetType(Integer))
        '
        For i As Integer = 0 To arrLoaiVanBang.Count - 1
            Dim objLoaiVanBang As Entity.Entity.LoaiVanBang = CType(arrLoaiVanBang(i), Entity.Entity.LoaiVanBang)

            Dim drLoaiVanBang As DataRow = dtLoaiVanBang.NewRow()
            drLoaiVanBang("Chon") = False
            '
            drLoaiVanBang("ID_loai_boi_duong") = objLoaiVanBang.ID_loai_boi_duong
            drLoaiVanBang("ID_loai_van_bang") = objLoaiVanBang.ID_loai_van_bang
            drLoaiVanBang("Ten_loai_van_bang") = objLoaiVanBang.Ten_loai_van_bang
            drLoaiVanBang("Thu_tu_loai_van_bang") = objLoaiVanBang.Thu_tu_loai_van_bang
            dtLoaiVanBang.Rows.Add(drLoaiVanBang)
        Next
        '
        Return dtLoaiVanBang
    End Function
    '
    Public Function Insert_LoaiVanBang(ByVal objLoaiVanBang As Entity.Entity.LoaiVanBang) As Integer
        '
        Try
            Dim loaivanbang As New LoaiVanBang_DAL
            Return loaivanbang.Insert_LoaiVanBang(objLoaiVanBang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Update_LoaiVanBang(ByVal objLoaiVanBang As Entity.Entity.LoaiVanBang, ByVal ID_loai_van_bang As Integer) As Integer
        '
        Try
            Dim loaivanbang As New LoaiVanBang_DAL
            Return loaivanbang.Update_LoaiVanBang(objLoaiVanBang, ID_loai_van_bang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_LoaiVanBang(ByVal ID_loai_van_bang As Integer) As Integer
        '
        Try
            Dim loaivanbang As New LoaiVanBang_DAL
            Return loaivanbang.Delete_LoaiVanBang(ID_loai_van_bang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Forwards the name to the DAL and returns its integer unchanged; what a nonzero value means
    ''' is decided there.
    ''' </summary>
    Public Function CheckExist_hrLoaiVanBang(ByVal Ten_loai_van_bang As String) As Integer
        '
        Try
            Dim loaivanbang As New LoaiVanBang_DAL
            Return loaivanbang.CheckExist_LoaiVanBang(Ten_loai_van_bang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' A DBNull column converts to an empty string under ToString, so the guards leave the matching
    ''' property at its default; for example a row with a null Thu_tu_loai_van_bang keeps the
    ''' default order value. Ten_loai_van_bang has no guard, so a null name becomes an empty string.
    ''' </summary>
    Private Function Converting(drLoaiVanBang As DataRow) As Entity.Entity.LoaiVanBang
        Dim objLoaiVanBang As Entity.Entity.LoaiVanBang
        Try
            objLoaiVanBang = New Entity.Entity.LoaiVanBang()
            If drLoaiVanBang("ID_loai_van_bang").ToString() <> "" Then objLoaiVanBang.ID_loai_van_bang = drLoaiVanBang("ID_loai_van_bang").ToString()
            If drLoaiVanBang("ID_loai_boi_duong").ToString() <> "" Then objLoaiVanBang.ID_loai_boi_duong = drLoaiVanBang("ID_loai_boi_duong").ToString()
            If drLoaiVanBang("Thu_tu_loai_van_bang").ToString() <> "" Then objLoaiVanBang.Thu_tu_loai_van_bang = drLoaiVanBang("Thu_tu_loai_van_bang").ToString()
            objLoaiVanBang.Ten_loai_van_bang = drLoaiVanBang("Ten_loai_van_bang").ToString()
        Catch ex As Exception
            Throw ex
        End Try
        Return objLoaiVanBang
    End Function

End Class
