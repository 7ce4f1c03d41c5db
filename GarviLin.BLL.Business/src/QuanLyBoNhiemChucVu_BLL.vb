' Forwards two calls on BoNhiemChucVu records to a new QuanLyBoNhiemChucVu_DAL each time: a list
' load for an ID_phong_ban_list string, and a change of the Trang_thai_hieu_luc flag on one
' record. Results come back unchanged, and exceptions are rethrown.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyBoNhiemChucVu_BLL
    Inherits Entity.Entity.BoNhiemChucVu

    Public Function Load_QuanLy_BoNhiemChucVu(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyBoNhiemChucVu_DAL As New QuanLyBoNhiemChucVu_DAL
            Dim dtb As DataTable
            dtb = QuanLyBoNhiemChucVu_DAL.Load_QuanLy_BoNhiemChucVu(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The flag and ModifyUserName go to the DAL unchanged; the Integer returned is the DAL's own
    ''' result.
    ''' </summary>
    Public Function Update_HieuLuc_BoNhiemChucVu(ByVal ID_bo_nhiem_chuc_vu As Integer, ByVal Trang_thai_hieu_luc As Boolean, ByVal ModifyUserName As String) As Integer
        Try
            Dim QuanLyBoNhiemChucVu_DAL As New QuanLyBoNhiemChucVu_DAL
            Return QuanLyBoNhiemChucVu_DAL.Update_HieuLuc_BoNhiemChucVu(ID_bo_nhiem_chuc_vu, Trang_thai_hieu_luc, ModifyUserName)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
