' Forwards published-book records (SachXuatBan) to SachXuatBan_DAL: load one, list by staff member
' or all, insert, update, delete and check existence. Each method creates its own DAL, returns the
' result unchanged and rethrows any failure.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class SachXuatBan_BLL
    Private arrSachXuatBan As ArrayList

    ''' <summary>
    ''' Loads by the book record's own id, unlike the list methods below, which go by staff member
    ''' or take no filter.
    ''' </summary>
    Public Function Load_SachXuatBan(ByVal ID_sach_xuat_ban As Integer) As DataTable
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim dttData As DataTable
            dttData = SachXuatBanDAL.Load_SachXuatBan(ID_sach_xuat_ban)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Load_SachXuatBan_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim dttData As DataTable
            dttData = SachXuatBanDAL.Load_SachXuatBan_List(ID_can_bo)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Takes no filter; the set of rows returned is decided by the DAL.
    ''' </summary>
    Public Function Load_SachXuatBan_List_All() As DataTable
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim dttData As DataTable
            dttData = SachXuatBanDAL.Load_SachXuatBan_List_All()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Insert_SachXuatBan(ByVal objSachXuatBan As SachXuatBan) As Integer
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim intResult As Integer
            intResult = SachXuatBanDAL.Insert_SachXuatBan(objSachXuatBan)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The row to change is named by ID_sach_xuat_ban, passed apart from the entity.
    ''' </summary>
    Public Function Update_SachXuatBan(ByVal objSachXuatBan As SachXuatBan, ByVal ID_sach_xuat_ban As Integer) As Integer
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim intResult As Integer
            intResult = SachXuatBanDAL.Update_SachXuatBan(objSachXuatBan, ID_sach_xuat_ban)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_SachXuatBan(ByVal ID_sach_xuat_ban As Integer) As Integer
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim intResult As Integer
            intResult = SachXuatBanDAL.Delete_SachXuatBan(ID_sach_xuat_ban)

            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Checks by book record id, the same key that Load_SachXuatBan and Delete_SachXuatBan use.
    ''' </summary>
    Public Function CheckExist_hrSachXuatBan(ByVal ID_sach_xuat_ban As Integer) As Boolean
        Try
            Dim SachXuatBanDAL As New SachXuatBan_DAL
            Dim blnCheck As Boolean
            blnCheck = SachXuatBanDAL.CheckExist_SachXuatBan(ID_sach_xuat_ban)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
End Class
