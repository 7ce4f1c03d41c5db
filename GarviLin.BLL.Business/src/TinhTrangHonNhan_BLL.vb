' Keeps the full TinhTrangHonNhan list in memory and exposes it as a DataTable with a Boolean Chon
' column, and it forwards insert, update, delete and existence checks to TinhTrangHonNhan_DAL. The
' constructor loads every row once with Load_TinhTrangHonNhan_List, converts each row with
' Converting and stores the result in arrTinhTrangHonNhan. Danh_sach_tinh_trang_hon_nhan reads
' only that cache. The write methods open their own DAL object and do not refresh the cache, so a
' fresh instance is required to see changes in the table.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports System.DirectoryServices
Public Class TinhTrangHonNhan_BLL
    ''' <summary>
    ''' Set once by the constructor and only read afterwards. It keeps the DAL's row order.
    ''' </summary>
    Private arrTinhTrangHonNhan As ArrayList
    Public Sub New()
        Try
            Dim objTinhTrangHonNhanDAL As New TinhTrangHonNhan_DAL
            Dim dtbTinhTrangHonNhan As DataTable = objTinhTrangHonNhanDAL.Load_TinhTrangHonNhan_List
            Dim objTinhTrangHonNhan As TinhTrangHonNhan = Nothing
            Dim drTinhTrangHonNhan As DataRow = Nothing

            ' Created before the loop so that zero rows leave an empty list and not Nothing.
            arrTinhTrangHonNhan = New ArrayList

            For Each drTinhTrangHonNhan In dtbTinhTrangHonNhan.Rows
                objTinhTrangHonNhan = Converting(drTinhTrangHonNhan)
                arrTinhTrangHonNhan.Add(objTinhTrangHonNhan)
            Next

        Catch ex As Exception
            ' Any DAL or conversion error stops construction, so a partly built instance is never
            ' returned.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new table on every call, one row per cached entity, with Chon set to False and the
    ''' ID and name copied. An empty cache gives the three columns and no rows.
    ''' </summary>
    Public Function Danh_sach_tinh_trang_hon_nhan() As DataTable
        Dim dtbList As New DataTable

        dtbList.Columns.Add("Chon", GetType(Boolean))
        dtbList.Columns.Add("ID_tinh_trang_hon_nhan", GetType(Integer))
        dtbList.Columns.Add("Tinh_trang_hon_nhan", GetType(String))

        For i As Integer = 0 To arrTinhTrangHonNhan.Count - 1
            ' The cast is valid because only entities from Converting are placed in the list.
            Dim objTinhTrangHonNhan As TinhTrangHonNhan = CType(arrTinhTrangHonNhan(i), TinhTrangHonNhan)


            Dim drNew As DataRow = dtbList.NewRow
            drNew("Chon") = False
            drNew("ID_tinh_trang_hon_nhan") = objTinhTrangHonNhan.ID_tinh_trang_hon_nhan
            drNew("Tinh_trang_hon_nhan") = objTinhTrangHonNhan.Tinh_trang_hon_nhan
            dtbList.Rows.Add(drNew)
        Next

        Return dtbList
    End Function

    Public Function Insert_TinhTrangHonNhan(ByVal objTinhTrangHonNhan As TinhTrangHonNhan) As Integer
        Try
            Dim objTinhTrangHonNhanDAL As New TinhTrangHonNhan_DAL
            Insert_TinhTrangHonNhan = objTinhTrangHonNhanDAL.Insert_TinhTrangHonNhan(objTinhTrangHonNhan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The ID travels separately from the entity and both go to the DAL. The Integer result is
    ''' passed back unchanged.
    ''' </summary>
    Public Function Update_TinhTrangHonNhan(ByVal objTinhTrangHonNhan As TinhTrangHonNhan, ByVal ID_tinh_trang_hon_nhan As Integer) As Integer
        Try
            Dim objTinhTrangHonNhanDAL As New TinhTrangHonNhan_DAL
            Update_TinhTrangHonNhan = objTinhTrangHonNhanDAL.Update_TinhTrangHonNhan(objTinhTrangHonNhan, ID_tinh_trang_hon_nhan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_TinhTrangHonNhan(ByVal ID_tinh_trang_hon_nhan As Integer) As Integer
        Try
            Dim objTinhTrangHonNhanDAL As New TinhTrangHonNhan_DAL
            Delete_TinhTrangHonNhan = objTinhTrangHonNhanDAL.Delete_TinhTrangHonNhan(ID_tinh_trang_hon_nhan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the DAL's Integer answer for the given name as it is.
    ''' </summary>
    Public Function CheckExist_hrTinhTrangHonNhan(ByVal Tinh_trang_hon_nhan As String) As Integer
        Try
            Dim objTinhTrangHonNhan As New TinhTrangHonNhan_DAL
            CheckExist_hrTinhTrangHonNhan = objTinhTrangHonNhan.CheckExist_TinhTrangHonNhan(Tinh_trang_hon_nhan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Turns a row into an entity. A DBNull ID gives an empty string and is skipped, so the
    ''' property keeps its default. For example, a cell holding 3 becomes "3" and then 3 through
    ''' CInt, and non-numeric text makes CInt throw and is rethrown. A null name becomes an empty
    ''' string.
    ''' </summary>
    Private Function Converting(ByVal drTinhTrangHonNhan As DataRow) As TinhTrangHonNhan
        Try
            Converting = New TinhTrangHonNhan

            If drTinhTrangHonNhan.Item("ID_tinh_trang_hon_nhan").ToString <> "" Then Converting.ID_tinh_trang_hon_nhan = CInt(drTinhTrangHonNhan.Item("ID_tinh_trang_hon_nhan").ToString)
            Converting.Tinh_trang_hon_nhan = drTinhTrangHonNhan.Item("Tinh_trang_hon_nhan").ToString

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
