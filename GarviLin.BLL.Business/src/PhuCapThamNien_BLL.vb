' Forwards PhuCapThamNien reads, writes and existence checks to PhuCapThamNien_DAL. Each call
' creates a new DAL object and returns its result untouched, so no state is kept between calls.
' The methods act on the entity passed in, not on the fields this class inherits from
' PhuCapThamNien. In every method, exceptions from the DAL reach the caller, whether or not the
' method has a Try block.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

Public Class PhuCapThamNien_BLL
    Inherits PhuCapThamNien
    ''' <summary>
    ''' No filter is taken, so the table holds whatever full list the DAL returns.
    ''' </summary>
    Public Function Load_PhuCapThamNien_List() As DataTable
        Try
            Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
            Dim dt As DataTable = objPhuCapThamNien_DAL.Load_PhuCapThamNien_List()
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_PhuCapThamNien(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
            Dim dt As DataTable = objPhuCapThamNien_DAL.Load_PhuCapThamNien(ID_can_bo)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_PhuCapThamNien(ByVal objPhuCapThamNien As PhuCapThamNien) As Integer
        Try
            Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
            Return objPhuCapThamNien_DAL.Insert_PhuCapThamNien(objPhuCapThamNien)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_PhuCapThamNien(ByVal objPhuCapThamNien As PhuCapThamNien) As Integer
        Try
            Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
            Return objPhuCapThamNien_DAL.Update_PhuCapThamNien(objPhuCapThamNien)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Unlike most methods here, this one has no Try block; a DAL failure still propagates the same
    ''' way, because the others only rethrow.
    ''' </summary>
    Public Function Delete_PhuCapThamNien(ByVal ID_phu_cap_tham_nien As Integer) As Integer
        Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
        Return objPhuCapThamNien_DAL.Delete_PhuCapThamNien(ID_phu_cap_tham_nien)
    End Function
    ''' <summary>
    ''' Deletes by ID_can_bo instead of by ID_phu_cap_tham_nien, so one call may act on every record
    ''' the DAL links to that ID.
    ''' </summary>
    Public Function Delete_PhuCapThamNien_TheoCanBo(ByVal ID_can_bo As Integer) As Integer
        Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
        Return objPhuCapThamNien_DAL.Delete_PhuCapThamNien_TheoCanBo(ID_can_bo)
    End Function
    Public Function CheckExist_hrPhuCapThamNien(ByVal ID_phu_cap_tham_nien As Integer) As Boolean
        Try
            Dim objPhuCapThamNien_DAL As New PhuCapThamNien_DAL
            Dim Exist As Boolean
            Exist = objPhuCapThamNien_DAL.CheckExist_PhuCapThamNien(ID_phu_cap_tham_nien)
            Return Exist
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
