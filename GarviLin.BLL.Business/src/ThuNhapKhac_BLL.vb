' Forwards ThuNhapKhac loads and writes to ThuNhapKhac_DAL, building a new DAL object in every
' call and holding no fields. DataTables and Integer results come back exactly as the DAL returns
' them. Exceptions are caught only to be thrown again.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class ThuNhapKhac_BLL
    Public Function Load_ThuNhapKhac(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objThuNhapKhacDAL As New ThuNhapKhac_DAL
            Dim dtList As DataTable
            dtList = objThuNhapKhacDAL.Load_ThuNhapKhac(ID_can_bo)
            Return dtList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Has no parameter, so the whole list the DAL returns is passed on.
    ''' </summary>
    Public Function Load_ThuNhapKhac_List() As DataTable
        Try
            Dim objThuNhapKhacDAL As New ThuNhapKhac_DAL
            Dim dtList As DataTable
            dtList = objThuNhapKhacDAL.Load_ThuNhapKhac_List()

            Return dtList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_ThuNhapKhac(ByVal objThuNhapKhac As ThuNhapKhac) As Integer
        Try
            Dim objThuNhapKhacDAL As New ThuNhapKhac_DAL
            Insert_ThuNhapKhac = objThuNhapKhacDAL.Insert_ThuNhapKhac(objThuNhapKhac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_ThuNhapKhac(ByVal objThuNhapKhac As ThuNhapKhac) As Integer
        Try
            Dim objThuNhapKhacDAL As New ThuNhapKhac_DAL
            Update_ThuNhapKhac = objThuNhapKhacDAL.Update_ThuNhapKhac(objThuNhapKhac)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Keyed by ID_can_bo, matching Load_ThuNhapKhac, so the DAL decides how many rows for that key
    ''' are removed.
    ''' </summary>
    Public Function Delete_ThuNhapKhac(ByVal ID_can_bo As Integer) As Integer
        Try
            Dim objThuNhapKhacDAL As New ThuNhapKhac_DAL
            Delete_ThuNhapKhac = objThuNhapKhacDAL.Delete_ThuNhapKhac(ID_can_bo)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
