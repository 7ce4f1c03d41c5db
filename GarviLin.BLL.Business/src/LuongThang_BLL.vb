' Passes monthly salary requests straight through to LuongThang_DAL: each method creates its own
' DAL instance, forwards its arguments unchanged and returns the DAL's table, integer or flag as
' is. No state is shared between calls, so they can be made in any order, and exceptions reach the
' caller after being rethrown. The class also inherits the LuongThang entity's members.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class LuongThang_BLL
    Inherits Entity.Entity.LuongThang
    Private _load_Luong_List As DataTable
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Month and year are passed as separate integers together with a department-ID list string;
    ''' the list is not parsed or checked here, and its format is left to the DAL.
    ''' </summary>
    Public Function Load_LuongVaPhuCap_ChuaXet_TheoThang_List(ByVal ID_phong_ban_list As String, ByVal Thang_tinh_luong As Integer, ByVal Nam_tinh_luong As Integer) As DataTable
        Try
            Dim Luongthang As New LuongThang_DAL
            Dim dt As DataTable = Luongthang.Load_LuongVaPhuCap_ChuaXet_TheoThang_List(ID_phong_ban_list, Thang_tinh_luong, Nam_tinh_luong)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_LuongThang_DaXet_List(ByVal ID_phong_ban_list As String, ByVal Thang_tinh_luong As Integer, ByVal Nam_tinh_luong As Integer) As DataTable
        Try
            Dim Luongthang As New LuongThang_DAL
            Dim dt As DataTable = Luongthang.Load_LuongThang_DaXet_List(ID_phong_ban_list, Thang_tinh_luong, Nam_tinh_luong)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Same as the month-filtered query but with only the department list, so no month or year
    ''' restriction is applied at this layer.
    ''' </summary>
    Public Function Load_LuongThang_DaXet_List_All(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim Luongthang As New LuongThang_DAL
            Dim dt As DataTable = Luongthang.Load_LuongThang_DaXet_List_All(ID_phong_ban_list)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_LuongThang(ByVal objLuong As Entity.Entity.LuongThang) As Integer
        Try
            Dim Luongthang As New LuongThang_DAL
            Return Luongthang.Insert_LuongThang(objLuong)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Function Update_LuongThang(ByVal objLuong As Entity.Entity.LuongThang) As Integer
        Try
            Dim Luongthang As New LuongThang_DAL
            Return Luongthang.Update_LuongThang(objLuong)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_LuongThang(ByVal ID_luong_thang As Integer) As Integer
        Try
            Dim Luongthang As New LuongThang_DAL
            Return Luongthang.Delete_LuongThang(ID_luong_thang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' The DAL already answers with a Boolean, which is returned without conversion; one employee,
    ''' month and year together form the key that is checked.
    ''' </summary>
    Public Function CheckExist_hrLuongThang(ByVal ID_can_bo As Integer, ByVal Thang_tinh_luong As Integer, ByVal Nam_tinh_luong As Integer) As Boolean
        Try
            Dim Luongthang As New LuongThang_DAL
            Return Luongthang.CheckExist_LuongThang(ID_can_bo, Thang_tinh_luong, Nam_tinh_luong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
