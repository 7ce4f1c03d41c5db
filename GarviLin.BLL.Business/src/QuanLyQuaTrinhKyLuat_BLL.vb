' Has one method, which hands the ID_phong_ban_list string to the list load of a new
' QuanLyQuaTrinhKyLuat_DAL and returns its DataTable unchanged, rethrowing any failure.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyQuaTrinhKyLuat_BLL

    ' Load All
    Public Function Load_QuanLyQuaTrinhKyLuat_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyQuaTrinhKyLuat_DAL As New QuanLyQuaTrinhKyLuat_DAL
            Dim dtb As DataTable
            dtb = QuanLyQuaTrinhKyLuat_DAL.Load_QuanLyQuaTrinhKyLuat_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
