' Keeps the full ThanhPhanGiaDinh list in memory and serves it as a DataTable with a Boolean Chon
' column, and it passes insert, update, delete and existence checks to ThanhPhanGiaDinh_DAL. The
' constructor reads every row once through Load_ThanhPhanGiaDinh_List, converts each row with
' Converting and stores the result in arrThanhPhanGiaDinh. Danh_sach_thanh_phan_gia_dinh reads
' only that cache. The write methods use a fresh DAL object and leave the cache untouched, so a
' new instance is needed to see their effect in the table.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports System.DirectoryServices
Public Class ThanhPhanGiaDinh_BLL
    ''' <summary>
    ''' Filled once by the constructor and only read after that. It holds entities in the order the
    ''' DAL returned the rows.
    ''' </summary>
    Private arrThanhPhanGiaDinh As ArrayList
    Public Sub New()
        Try
            Dim objThanhPhanGiaDinhDAL As New ThanhPhanGiaDinh_DAL
            Dim dtbThanhPhanGiaDinh As DataTable = objThanhPhanGiaDinhDAL.Load_ThanhPhanGiaDinh_List
            Dim objThanhPhanGiaDinh As ThanhPhanGiaDinh = Nothing
            Dim drThanhPhanGiaDinh As DataRow = Nothing

            ' Created before the loop so that an empty result still gives an empty list rather
            ' than Nothing, which the listing loop would fail on.
            arrThanhPhanGiaDinh = New ArrayList

            For Each drThanhPhanGiaDinh In dtbThanhPhanGiaDinh.Rows
                objThanhPhanGiaDinh = Converting(drThanhPhanGiaDinh)
                arrThanhPhanGiaDinh.Add(objThanhPhanGiaDinh)
            Next

        Catch ex As Exception
            ' A failure in the DAL or in Converting ends construction, so no half-filled instance
            ' reaches the caller.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Builds a new table on each call from the cached entities, one row per entity with Chon set
    ''' to False. If nothing is cached, the table has its three columns and zero rows.
    ''' </summary>
    Public Function Danh_sach_thanh_phan_gia_dinh() As DataTable
        Dim dtbList As New DataTable

        dtbList.Columns.Add("Chon", GetType(Boolean))
        dtbList.Columns.Add("ID_thanh_phan_gia_dinh", GetType(Integer))
        dtbList.Columns.Add("Thanh_phan_gia_dinh", GetType(String))

        For i As Integer = 0 To arrThanhPhanGiaDinh.Count - 1
            ' The cast holds because only results of Converting are added to the list.
            Dim objThanhPhanGiaDinh As ThanhPhanGiaDinh = CType(arrThanhPhanGiaDinh(i), ThanhPhanGiaDinh)


            Dim drNew As DataRow = dtbList.NewRow
            drNew("Chon") = False
            drNew("ID_thanh_phan_gia_dinh") = objThanhPhanGiaDinh.ID_thanh_phan_gia_dinh
            drNew("Thanh_phan_gia_dinh") = objThanhPhanGiaDinh.Thanh_phan_gia_dinh
            dtbList.Rows.Add(drNew)
        Next

        Return dtbList
    End Function

    Public Function Insert_ThanhPhanGiaDinh(ByVal objThanhPhanGiaDinh As ThanhPhanGiaDinh) As Integer
        Try
            Dim objThanhPhanGiaDinhDAL As New ThanhPhanGiaDinh_DAL
            Insert_ThanhPhanGiaDinh = objThanhPhanGiaDinhDAL.Insert_ThanhPhanGiaDinh(objThanhPhanGiaDinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The key is passed apart from the entity and both go to the DAL. The Integer result is
    ''' returned unchanged.
    ''' </summary>
    Public Function Update_ThanhPhanGiaDinh(ByVal objThanhPhanGiaDinh As ThanhPhanGiaDinh, ByVal ID_thanh_phan_gia_dinh As Integer) As Integer
        Try
            Dim objThanhPhanGiaDinhDAL As New ThanhPhanGiaDinh_DAL
            Update_ThanhPhanGiaDinh = objThanhPhanGiaDinhDAL.Update_ThanhPhanGiaDinh(objThanhPhanGiaDinh, ID_thanh_phan_gia_dinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_ThanhPhanGiaDinh(ByVal ID_thanh_phan_gia_dinh As Integer) As Integer
        Try
            Dim objThanhPhanGiaDinhDAL As New ThanhPhanGiaDinh_DAL
            Delete_ThanhPhanGiaDinh = objThanhPhanGiaDinhDAL.Delete_ThanhPhanGiaDinh(ID_thanh_phan_gia_dinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the DAL's Integer result for the given name without interpreting it.
    ''' </summary>
    Public Function CheckExist_hrThanhPhanGiaDinh(ByVal Thanh_phan_gia_dinh As String) As Integer
        Try
            Dim objThanhPhanGiaDinh As New ThanhPhanGiaDinh_DAL
            CheckExist_hrThanhPhanGiaDinh = objThanhPhanGiaDinh.CheckExist_ThanhPhanGiaDinh(Thanh_phan_gia_dinh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Maps one row to an entity. ToString turns a DBNull ID into an empty string, so a null ID is
    ''' skipped and the property keeps its default. For example, a cell holding 7 becomes "7" and
    ''' then 7 through CInt, while non-numeric text makes CInt throw and the error is rethrown. A
    ''' null name becomes an empty string.
    ''' </summary>
    Private Function Converting(ByVal drThanhPhanGiaDinh As DataRow) As ThanhPhanGiaDinh
        Try
            Converting = New ThanhPhanGiaDinh

            If drThanhPhanGiaDinh.Item("ID_thanh_phan_gia_dinh").ToString <> "" Then Converting.ID_thanh_phan_gia_dinh = CInt(drThanhPhanGiaDinh.Item("ID_thanh_phan_gia_dinh").ToString)
            Converting.Thanh_phan_gia_dinh = drThanhPhanGiaDinh.Item("Thanh_phan_gia_dinh").ToString

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
