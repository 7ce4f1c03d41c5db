' Passes ThongTinKhac reads and writes straight to ThongTinKhac_DAL, creating a new DAL object in
' each call and keeping no state between calls. Loads return the DAL's DataTable, and insert,
' update and delete return its Integer unchanged. Any exception is rethrown to the caller.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class ThongTinKhac_BLL
    Public Function Load_ThongTinKhac(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objThongTinKhacDAL As New ThongTinKhac_DAL
            Dim dtList As DataTable
            dtList = objThongTinKhacDAL.Load_ThongTinKhac(ID_can_bo)
            Return dtList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Takes no filter, so it returns every row the DAL's list query yields.
    ''' </summary>
    Public Function Load_ThongTinKhac_List() As DataTable
        Try
            Dim objThongTinKhacDAL As New ThongTinKhac_DAL
            Dim dtList As DataTable
            dtList = objThongTinKhacDAL.Load_ThongTinKhac_List()

            Return dtList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_ThongTinKhac(ByVal objThongTinKhac As ThongTinKhac) As Integer
        Try
            Dim objThongTinKhacDAL As New ThongTinKhac_DAL
            Insert_ThongTinKhac = objThongTinKhacDAL.Insert_ThongTinKhac(objThongTinKhac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_ThongTinKhac(ByVal objThongTinKhac As ThongTinKhac) As Integer
        Try
            Dim objThongTinKhacDAL As New ThongTinKhac_DAL
            Update_ThongTinKhac = objThongTinKhacDAL.Update_ThongTinKhac(objThongTinKhac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Deletes by ID_can_bo, the same key Load_ThongTinKhac filters on, rather than by a separate
    ''' record key.
    ''' </summary>
    Public Function Delete_ThongTinKhac(ByVal ID_can_bo As Integer) As Integer
        Try
            Dim objThongTinKhacDAL As New ThongTinKhac_DAL
            Delete_ThongTinKhac = objThongTinKhacDAL.Delete_ThongTinKhac(ID_can_bo)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
