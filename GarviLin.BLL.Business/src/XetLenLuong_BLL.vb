' Passes loads, inserts, updates, deletes and an existence check straight through to
' XetLenLuong_DAL and returns its result unchanged. Each method creates a new DAL object, so no
' state is shared between calls. The class inherits the XetLenLuong entity, yet every method works
' only on its parameters and never reads its own inherited fields. Any exception is caught and
' thrown again without further handling.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity
Public Class XetLenLuong_BLL
    Inherits Entity.Entity.XetLenLuong
    ''' <summary>
    ''' Selects by one ID_can_bo, while Load_XetLenLuong_List takes ID_phong_ban_list as a string
    ''' that is passed on with no parsing or checking here.
    ''' </summary>
    Public Function Load_XetLenLuong(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objXetLenLuong As New XetLenLuong_DAL
            Return (objXetLenLuong.Load_XetLenLuong(ID_can_bo))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_XetLenLuong_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objXetLenLuong As New XetLenLuong_DAL
            Return (objXetLenLuong.Load_XetLenLuong_List(ID_phong_ban_list))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Insert, Update and Delete all take the whole entity and return the DAL's integer result,
    ''' with no validation at this layer.
    ''' </summary>
    Public Function Insert_XetLenLuong(ByVal objXetLenLuong As Entity.Entity.XetLenLuong) As Integer
        Try
            Dim objXetLenLuongDAL As New XetLenLuong_DAL()
            Return (objXetLenLuongDAL.Insert_XetLenLuong(objXetLenLuong))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_XetLenLuong(ByVal objXetLenLuong As Entity.Entity.XetLenLuong) As Integer
        Try
            Dim objXetLenLuongDAL As New XetLenLuong_DAL()
            Return (objXetLenLuongDAL.Update_XetLenLuong(objXetLenLuong))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_XetLenLuong(ByVal objXetLenLuong As Entity.Entity.XetLenLuong) As Integer
        Try
            Dim objXetLenLuongDAL As New XetLenLuong_DAL()
            Return (objXetLenLuongDAL.Delete_XetLenLuong(objXetLenLuong))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Callers can call this before Insert_XetLenLuong to avoid a duplicate, but nothing in this
    ''' class enforces that order.
    ''' </summary>
    Public Function CheckExist_hrXetLenLuong(ByVal objXetLenLuong As Entity.Entity.XetLenLuong) As Boolean
        Try
            Dim objXetLenLuongDAL As New XetLenLuong_DAL()
            Return (objXetLenLuongDAL.CheckExist_XetLenLuong(objXetLenLuong))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
