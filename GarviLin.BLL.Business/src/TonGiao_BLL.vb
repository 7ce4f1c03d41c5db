' Loads all TonGiao rows once into an in-memory list and presents them as a DataTable with an
' unchecked Chon column. Insert, update, delete and existence checks go directly to TonGiao_DAL.
' The cache is filled only in the constructor, so writes made through this object appear in
' Danh_sach_ton_giao only after a new instance is created.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports System.DirectoryServices
Public Class TonGiao_BLL
    ''' <summary>
    ''' Written once by the constructor and read by Danh_sach_ton_giao, in the row order the DAL
    ''' returned.
    ''' </summary>
    Private arrTonGiao As ArrayList
    Public Sub New()
        Try
            Dim objTonGiaoDAL As New TonGiao_DAL
            Dim dtbTonGiao As DataTable = objTonGiaoDAL.Load_TonGiao_List
            Dim objTonGiao As TonGiao = Nothing
            Dim drTonGiao As DataRow = Nothing

            ' Created before the loop so that an empty source still leaves a usable empty list.
            arrTonGiao = New ArrayList

            For Each drTonGiao In dtbTonGiao.Rows
                objTonGiao = Converting(drTonGiao)
                arrTonGiao.Add(objTonGiao)
            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns a fresh table each call, so callers may edit Chon without affecting the cache. With
    ''' no cached entities it has the columns and zero rows.
    ''' </summary>
    Public Function Danh_sach_ton_giao() As DataTable
        Dim dtbList As New DataTable

        dtbList.Columns.Add("Chon", GetType(Boolean))
        dtbList.Columns.Add("ID_ton_giao", GetType(Integer))
        dtbList.Columns.Add("Ton_giao", GetType(String))

        For i As Integer = 0 To arrTonGiao.Count - 1
            Dim objTonGiao As TonGiao = CType(arrTonGiao(i), TonGiao)


            Dim drNew As DataRow = dtbList.NewRow
            drNew("Chon") = False
            drNew("ID_ton_giao") = objTonGiao.ID_ton_giao
            drNew("Ton_giao") = objTonGiao.Ton_giao
            dtbList.Rows.Add(drNew)
        Next

        Return dtbList
    End Function

    Public Function Insert_TonGiao(ByVal objTonGiao As TonGiao) As Integer
        Try
            Dim objTonGiaoDAL As New TonGiao_DAL
            Insert_TonGiao = objTonGiaoDAL.Insert_TonGiao(objTonGiao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Sends both the entity and the separate ID to the DAL, and returns its Integer unchanged.
    ''' </summary>
    Public Function Update_TonGiao(ByVal objTonGiao As TonGiao, ByVal ID_ton_giao As Integer) As Integer
        Try
            Dim objTonGiaoDAL As New TonGiao_DAL
            Update_TonGiao = objTonGiaoDAL.Update_TonGiao(objTonGiao, ID_ton_giao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_TonGiao(ByVal ID_ton_giao As Integer) As Integer
        Try
            Dim objTonGiaoDAL As New TonGiao_DAL
            Delete_TonGiao = objTonGiaoDAL.Delete_TonGiao(ID_ton_giao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CheckExist_hrTonGiao(ByVal Ton_giao As String) As Integer
        Try
            Dim objTonGiao As New TonGiao_DAL
            CheckExist_hrTonGiao = objTonGiao.CheckExist_TonGiao(Ton_giao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Maps a row to an entity. An ID cell that is DBNull gives an empty string and is skipped,
    ''' while "12" becomes 12 through CInt. Non-numeric text makes CInt throw, and the error is
    ''' rethrown. A null name becomes an empty string.
    ''' </summary>
    Private Function Converting(ByVal drTonGiao As DataRow) As TonGiao
        Try
            Converting = New TonGiao

            If drTonGiao.Item("ID_ton_giao").ToString <> "" Then Converting.ID_ton_giao = CInt(drTonGiao.Item("ID_ton_giao").ToString)
            Converting.Ton_giao = drTonGiao.Item("Ton_giao").ToString

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
