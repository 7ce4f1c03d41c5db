' Runs two read-only loads, each creating a QuanLyBoiDuongNghiepVu_DAL and returning its DataTable
' as is. Both pass their ID_phong_ban_list string straight through. The class inherits no entity
' and keeps no state.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyBoiDuongNghiepVu_BLL

    Public Function Load_BoiDuongNghiepVuCaoNhat_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyBoiDuongNghiepVu_DAL As New QuanLyBoiDuongNghiepVu_DAL
            Dim dtb As DataTable
            dtb = QuanLyBoiDuongNghiepVu_DAL.Load_BoiDuongNghiepVuCaoNhat_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Same shape as the method above; only the DAL query differs, QuaTrinh instead of CaoNhat.
    ''' </summary>
    Public Function Load_BoiDuongNghiepVuQuaTrinh_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyBoiDuongNghiepVu_DAL As New QuanLyBoiDuongNghiepVu_DAL
            Dim dtb As DataTable
            dtb = QuanLyBoiDuongNghiepVu_DAL.Load_BoiDuongNghiepVuQuaTrinh_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
