' Passes LuongDaXet records between callers and LuongDaXet_DAL. Each method creates a fresh DAL
' object, forwards its arguments unchanged and returns the DAL's result, so no state is kept and
' the calls may be made in any order. The class inherits LuongDaXet, but the methods work on the
' LuongDaXet passed in as an argument, not on this instance's inherited values. Any DAL exception
' reaches the caller.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

Public Class LuongDaXet_BLL
    Inherits LuongDaXet

    Public Function Load_LuongDaXet(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            ' The ID_can_bo value selects the rows, and the DataTable is returned exactly as the
            ' DAL built it, with no filtering or reshaping here.
            Dim dt As DataTable = objLuongDaXet_DAL.Load_LuongDaXet(ID_can_bo)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_LuongDaXet_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            ' ID_phong_ban_list is one string handed through as is; how it is split or matched is
            ' decided by the DAL.
            Dim dt As DataTable = objLuongDaXet_DAL.Load_LuongDaXet_List(ID_phong_ban_list)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_LuongDaXet(ByVal objLuongDaXet As LuongDaXet) As Integer
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            Return objLuongDaXet_DAL.Insert_LuongDaXet(objLuongDaXet)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_LuongDaXet(ByVal objLuongDaXet As LuongDaXet) As Integer
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            Return objLuongDaXet_DAL.Update_LuongDaXet(objLuongDaXet)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_LuongDaXet(ByVal ID_can_bo As Integer, ByVal ID_ngach_luong As Integer) As Integer
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            ' The delete is identified by the pair ID_can_bo and ID_ngach_luong rather than by one
            ' key, and the returned integer is whatever the DAL reports.
            Return objLuongDaXet_DAL.Delete_LuongDaXet(ID_can_bo, ID_ngach_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function CheckExist_hrLuongDaXet(ByVal objLuongDaXet As LuongDaXet) As Boolean
        Try
            Dim objLuongDaXet_DAL As New LuongDaXet_DAL
            Return objLuongDaXet_DAL.CheckExist_LuongDaXet(objLuongDaXet)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
