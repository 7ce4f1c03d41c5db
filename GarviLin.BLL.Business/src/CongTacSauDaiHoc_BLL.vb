' Forwards each CongTacSauDaiHoc operation to a CongTacSauDaiHoc_DAL created for that call alone
' and returns its DataTable, Integer or Boolean result unchanged. Exceptions are rethrown to the
' caller. The class has no fields of its own and reads nothing it inherits, so calls are
' independent of one another and of order.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class CongTacSauDaiHoc_BLL
    Inherits CongTacSauDaiHoc
    ''' <summary>
    ''' Loads a single record by ID_cong_tac_SDH.
    ''' </summary>
    Public Function Load_CongTacSauDaiHoc(ByVal ID_cong_tac_SDH As Integer) As DataTable
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacSauDaiHoc(ID_cong_tac_SDH)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Loads the records belonging to one ID_can_bo, whereas the next method takes no filter and
    ''' loads every record.
    ''' </summary>
    Public Function Load_CongTacSauDaiHoc_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacSauDaiHoc_List(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_CongTacSauDaiHoc_List_All() As DataTable
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacSauDaiHoc_List_All()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_CongTacSauDaiHoc(ByVal objCongTacSauDaiHoc As CongTacSauDaiHoc) As Integer
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Return objDAL.Insert_CongTacSauDaiHoc(objCongTacSauDaiHoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The ID of the row to change travels separately from the entity.
    ''' </summary>
    Public Function Update_CongTacSauDaiHoc(ByVal objCongTacSauDaiHoc As CongTacSauDaiHoc, ByVal ID_cong_tac_SDH As Integer) As Integer
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Return objDAL.Update_CongTacSauDaiHoc(objCongTacSauDaiHoc, ID_cong_tac_SDH)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_CongTacSauDaiHoc(ByVal ID_cong_tac_SDH As Integer) As Integer
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Return objDAL.Delete_CongTacSauDaiHoc(ID_cong_tac_SDH)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Checks existence by ID and returns the DAL's Boolean unchanged.
    ''' </summary>
    Public Function CheckExist_hrCongTacSauDaiHoc(ByVal ID_cong_tac_SDH As Integer) As Boolean
        Try
            Dim objDAL As New CongTacSauDaiHoc_DAL
            Return objDAL.CheckExist_CongTacSauDaiHoc(ID_cong_tac_SDH)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
