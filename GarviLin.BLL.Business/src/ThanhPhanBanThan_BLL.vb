' Serves the personal-background category list: the constructor reads all rows through
' ThanhPhanBanThan_DAL, converts each to an entity and caches them, and
' Danh_sach_thanh_phan_ban_than turns that cache into a table for selection. The remaining public
' methods forward one insert, update, delete or name check to a newly created DAL and return its
' integer, leaving the cache untouched. Because the cache is filled only at construction, the list
' an instance returns does not change after it is built.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class ThanhPhanBanThan_BLL
    ''' <summary>
    ''' Holds ThanhPhanBanThan entities in DAL row order; nothing but the constructor writes to it.
    ''' </summary>
    Private arrThanhPhanBanThan As ArrayList

    Public Sub New()
        Try
            Dim ThanhPhanBanThan As New ThanhPhanBanThan_DAL
            Dim hrThanhPhanBanThan As DataTable = ThanhPhanBanThan.Load_ThanhPhanBanThan_List()

            Dim objThanhPhanBanThan As Entity.Entity.ThanhPhanBanThan = Nothing
            Dim drThanhPhanBanThan As DataRow = Nothing
            arrThanhPhanBanThan = New ArrayList()
            ' Each DataRow goes through Converting before being stored, so the cache holds
            ' entities rather than rows.
            For Each drThanhPhanBanThan In hrThanhPhanBanThan.Rows
                objThanhPhanBanThan = Converting(drThanhPhanBanThan)
                arrThanhPhanBanThan.Add(objThanhPhanBanThan)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Builds a fresh table per call, so callers can change its Chon values without affecting the
    ''' cache; an empty cache gives a table with the three columns and zero rows.
    ''' </summary>
    Public Function Danh_sach_thanh_phan_ban_than() As DataTable
        '
        Dim dtThanhPhanBanThan As New DataTable()
        dtThanhPhanBanThan.Columns.Add("Chon", GetType(Boolean))
        dtThanhPhanBanThan.Columns.Add("ID_thanh_phan_ban_than", GetType(Integer))
        dtThanhPhanBanThan.Columns.Add("Thanh_phan_ban_than", GetType(String))
        '
        For i As Integer = 0 To arrThanhPhanBanThan.Count - 1
            Dim objThanhPhanBanThan As Entity.Entity.ThanhPhanBanThan = CType(arrThanhPhanBanThan(i), Entity.Entity.ThanhPhanBanThan)

            Dim drThanhPhanBanThan As DataRow = dtThanhPhanBanThan.NewRow()
            drThanhPhanBanThan("Chon") = False
            '
            drThanhPhanBanThan("ID_thanh_phan_ban_than") = objThanhPhanBanThan.ID_thanh_phan_ban_than
            drThanhPhanBanThan("Thanh_phan_ban_than") = objThanhPhanBanThan.Thanh_phan_ban_than
            dtThanhPhanBanThan.Rows.Add(drThanhPhanBanThan)
        Next
        '
        Return dtThanhPhanBanThan
    End Function
    '
    Public Function Insert_ThanhPhanBanThan(ByVal objThanhPhanBanThan As Entity.Entity.ThanhPhanBanThan) As Integer
        '
        Try
            Dim ThanhPhanBanThan As New ThanhPhanBanThan_DAL
            Return ThanhPhanBanThan.Insert_ThanhPhanBanThan(objThanhPhanBanThan)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The record is chosen by the ID argument passed alongside the entity; the DAL's integer
    ''' result is returned unchanged.
    ''' </summary>
    Public Function Update_ThanhPhanBanThan(ByVal objThanhPhanBanThan As Entity.Entity.ThanhPhanBanThan, ByVal ID_thanh_phan_ban_than As Integer) As Integer
        '
        Try
            Dim ThanhPhanBanThan As New ThanhPhanBanThan_DAL
            Return ThanhPhanBanThan.Update_ThanhPhanBanThan(objThanhPhanBanThan, ID_thanh_phan_ban_than)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_ThanhPhanBanThan(ByVal ID_thanh_phan_ban_than As Integer) As Integer
        '
        Try
            Dim ThanhPhanBanThan As New ThanhPhanBanThan_DAL
            Return ThanhPhanBanThan.Delete_ThanhPhanBanThan(ID_thanh_phan_ban_than)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Looks up by the category text and returns whatever integer the DAL reports.
    ''' </summary>
    Public Function CheckExist_hrThanhPhanBanThan(ByVal Thanh_phan_ban_than As String) As Integer
        '
        Try
            Dim ThanhPhanBanThan As New ThanhPhanBanThan_DAL
            Return ThanhPhanBanThan.CheckExist_ThanhPhanBanThan(Thanh_phan_ban_than)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' DBNull turns into an empty string under ToString, so the empty check on the ID keeps the
    ''' entity default when that column is null, while the text column is copied even when empty.
    ''' </summary>
    Private Function Converting(drThanhPhanBanThan As DataRow) As Entity.Entity.ThanhPhanBanThan
        Dim objThanhPhanBanThan As Entity.Entity.ThanhPhanBanThan
        Try
            objThanhPhanBanThan = New Entity.Entity.ThanhPhanBanThan()
            If drThanhPhanBanThan("ID_thanh_phan_ban_than").ToString() <> "" Then objThanhPhanBanThan.ID_thanh_phan_ban_than = drThanhPhanBanThan("ID_thanh_phan_ban_than").ToString()
            objThanhPhanBanThan.Thanh_phan_ban_than = drThanhPhanBanThan("Thanh_phan_ban_than").ToString()

        Catch ex As Exception
            Throw ex
        End Try
        Return objThanhPhanBanThan
    End Function


End Class
