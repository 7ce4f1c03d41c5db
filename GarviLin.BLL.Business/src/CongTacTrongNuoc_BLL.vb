' Forwards every CongTacTrongNuoc operation to a CongTacTrongNuoc_DAL created inside that call and
' returns its result unchanged, rethrowing any exception. No state survives between calls, and
' nothing inherited from CongTacTrongNuoc is read. Alongside plain create, read, update and
' delete, it provides an import update that takes only the entity, and existence checks both by ID
' and by a whole entity.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class CongTacTrongNuoc_BLL
    Inherits CongTacTrongNuoc

    Public Function Load_CongTacTrongNuoc(ByVal ID_cong_tac As Integer) As DataTable
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacTrongNuoc(ID_cong_tac)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Two overloads share this name: this one filters by ID_can_bo, while the one without
    ''' arguments calls the DAL's Load_CongTacTrongNuoc_List_All, so calling with or without an
    ''' argument changes which rows come back.
    ''' </summary>
    Public Function Load_CongTacTrongNuoc_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacTrongNuoc_List(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_CongTacTrongNuoc_List() As DataTable
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacTrongNuoc_List_All()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_CongTacTrongNuoc(ByVal objCongTacTrongNuoc As CongTacTrongNuoc) As Integer
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.Insert_CongTacTrongNuoc(objCongTacTrongNuoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The ID to update is passed alongside the entity, not read from it here.
    ''' </summary>
    Public Function Update_CongTacTrongNuoc(ByVal objCongTacTrongNuoc As CongTacTrongNuoc, ByVal ID_cong_tac As Integer) As Integer
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.Update_CongTacTrongNuoc(objCongTacTrongNuoc, ID_cong_tac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only the entity reaches the DAL, so whatever identifies the row must be set on its fields.
    ''' </summary>
    Public Function Update_CongTacTrongNuoc_Import(ByVal objCongTacTrongNuoc As CongTacTrongNuoc) As Integer
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.Update_CongTacTrongNuoc_Import(objCongTacTrongNuoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_CongTacTrongNuoc(ByVal ID_cong_tac As Integer) As Integer
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.Delete_CongTacTrongNuoc(ID_cong_tac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Both checks call DAL methods named CheckExist_CongTacTrongNuoc; an Integer argument selects
    ''' the by-ID form, and an entity selects the form below.
    ''' </summary>
    Public Function CheckExist_hrCongTacTrongNuoc(ByVal ID_cong_tac As Integer) As Boolean
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.CheckExist_CongTacTrongNuoc(ID_cong_tac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function CheckExist_CongTacTrongNuoc(ByVal objCongTac As CongTacTrongNuoc) As Boolean
        Try
            Dim objDAL As New CongTacTrongNuoc_DAL
            Return objDAL.CheckExist_CongTacTrongNuoc(objCongTac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
