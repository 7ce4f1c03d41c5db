' Forwards every CongTacNuocNgoai operation to a ChucVu-style pass-through: each call builds a new
' CongTacNuocNgoai_DAL, invokes the matching method and returns its result unchanged, rethrowing
' any exception. No state is kept between calls, and nothing inherited from CongTacNuocNgoai is
' read. Beyond plain create, read, update and delete, it offers an import update and two existence
' checks, one by ID and one by a whole entity.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class CongTacNuocNgoai_BLL
    Inherits CongTacNuocNgoai

    ''' <summary>
    ''' Returns the single record for one ID; the following two return the records of one ID_can_bo
    ''' or every record.
    ''' </summary>
    Public Function Load_CongTacNuocNgoai(ByVal ID_cong_tac_NN As Integer) As DataTable
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacNuocNgoai(ID_cong_tac_NN)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_CongTacNuocNgoai_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacNuocNgoai_List(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_CongTacNuocNgoai_List_All() As DataTable
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Dim dtb As DataTable = objDAL.Load_CongTacNuocNgoai_List_All()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_CongTacNuocNgoai(ByVal objCongTacNuocNgoai As CongTacNuocNgoai) As Integer
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.Insert_CongTacNuocNgoai(objCongTacNuocNgoai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes the target ID as its own argument alongside the entity.
    ''' </summary>
    Public Function Update_CongTacNuocNgoai(ByVal objCongTacNuocNgoai As CongTacNuocNgoai, ByVal ID_cong_tac_NN As Integer) As Integer
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.Update_CongTacNuocNgoai(objCongTacNuocNgoai, ID_cong_tac_NN)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike Update_CongTacNuocNgoai, no ID is passed, so the DAL receives only the entity and any
    ''' row identification must come from its fields.
    ''' </summary>
    Public Function Update_CongTacNuocNgoai_Import(ByVal objCongTacNuocNgoai As CongTacNuocNgoai) As Integer
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.Update_CongTacNuocNgoai_Import(objCongTacNuocNgoai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_CongTacNuocNgoai(ByVal ID_cong_tac_NN As Integer) As Integer
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.Delete_CongTacNuocNgoai(ID_cong_tac_NN)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Both existence checks call DAL methods of the same name, and the argument type, Integer here
    ''' or entity below, decides which DAL overload runs.
    ''' </summary>
    Public Function CheckExist_hrCongTacNuocNgoai(ByVal ID_cong_tac_NN As Integer) As Boolean
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.CheckExist_CongTacNuocNgoai(ID_cong_tac_NN)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Checks by the contents of a whole entity rather than by a single key, returning the DAL's
    ''' Boolean as is.
    ''' </summary>
    Public Function CheckExist_CongTacNuocNgoai(ByVal objCongTac As CongTacNuocNgoai) As Boolean
        Try
            Dim objDAL As New CongTacNuocNgoai_DAL
            Return objDAL.CheckExist_CongTacNuocNgoai(objCongTac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
