' Passes each call for ChucVuDangDoan records straight to a newly created ChucVuDangDoan_DAL and
' returns its DataTable, Integer or Boolean result unchanged, rethrowing any exception. The class
' holds no fields of its own, and none of its methods read anything inherited from ChucVuDangDoan,
' so the methods can be called in any order on any instance.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Public Class ChucVuDangDoan_BLL
    Inherits ChucVuDangDoan

    ''' <summary>
    ''' Loads one record by its own ID; the next two load either the records for one ID_can_bo or
    ''' every record.
    ''' </summary>
    Public Function Load_ChucVuDangDoan(ByVal ID_chuc_vu_dang_doan As Integer) As DataTable
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Dim dtb As DataTable = objDAL.Load_ChucVuDangDoan(ID_chuc_vu_dang_doan)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_ChucVuDangDoan_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Dim dtb As DataTable = objDAL.Load_ChucVuDangDoan_List(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_ChucVuDangDoan_List_All() As DataTable
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Dim dtb As DataTable = objDAL.Load_ChucVuDangDoan_List_All()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_ChucVuDangDoan(ByVal objChucVuDangDoan As ChucVuDangDoan) As Integer
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Return objDAL.Insert_ChucVuDangDoan(objChucVuDangDoan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The ID of the row to change is passed separately from the entity, and both go to the DAL
    ''' unchanged.
    ''' </summary>
    Public Function Update_ChucVuDangDoan(ByVal objChucVuDangDoan As ChucVuDangDoan, ByVal ID_chuc_vu_dang_doan As Integer) As Integer
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Return objDAL.Update_ChucVuDangDoan(objChucVuDangDoan, ID_chuc_vu_dang_doan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_ChucVuDangDoan(ByVal ID_chuc_vu_dang_doan As Integer) As Integer
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Return objDAL.Delete_ChucVuDangDoan(ID_chuc_vu_dang_doan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Checks existence by ID only and returns the DAL's Boolean as is.
    ''' </summary>
    Public Function CheckExist_hrChucVuDangDoan(ByVal ID_chuc_vu_dang_doan As Integer) As Boolean
        Try
            Dim objDAL As New ChucVuDangDoan_DAL
            Return objDAL.CheckExist_ChucVuDangDoan(ID_chuc_vu_dang_doan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
