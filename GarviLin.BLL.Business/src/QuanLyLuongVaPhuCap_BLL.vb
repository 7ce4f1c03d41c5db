' Forwards a bulk update and two loads to a new QuanLyLuongVaPhuCap_DAL per call and returns its
' result unchanged. The update takes only a Luong_co_ban value and a user name, with no record
' key, so its arguments do not narrow it to one person.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyLuongVaPhuCap_BLL

    ''' <summary>
    ''' No check is made on Luong_co_ban here, so zero or a negative amount reaches the DAL as
    ''' given.
    ''' </summary>
    Public Function Luong_Update_Theo_Luong_Coban(ByVal Luong_co_ban As Double, ByVal ModifyUserName As String) As Integer
        Try
            Dim QuanLyLuongVaPhuCap_DAL As New QuanLyLuongVaPhuCap_DAL
            Return QuanLyLuongVaPhuCap_DAL.Luong_Update_Theo_Luong_Coban(Luong_co_ban, ModifyUserName)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_QuanLyLuongVaPhuCap_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyLuongVaPhuCap_DAL As New QuanLyLuongVaPhuCap_DAL
            Dim dtb As DataTable
            dtb = QuanLyLuongVaPhuCap_DAL.Load_QuanLyLuongVaPhuCap_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Per-person counterpart of the list load above, keyed by ID_can_bo.
    ''' </summary>
    Public Function Load_QuanLyLuongVaPhuCap_CanBo(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuanLyLuongVaPhuCap_DAL As New QuanLyLuongVaPhuCap_DAL
            Dim dtb As DataTable
            dtb = QuanLyLuongVaPhuCap_DAL.Load_QuanLyLuongVaPhuCap_CanBo(ID_can_bo)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
