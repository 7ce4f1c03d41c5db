' Offers two list loads that share one DAL class, QuanLyDangVien_DAL, which is created anew in
' each call. Both take an ID_phong_ban_list string and return the DAL's table unchanged,
' rethrowing any failure.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyDangVien_BLL

    ' Load All
    Public Function Load_QuanLyDangVien_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyDangVien_DAL As New QuanLyDangVien_DAL
            Dim dtb As DataTable
            dtb = QuanLyDangVien_DAL.Load_QuanLyDangVien_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Load All
    Public Function Load_QuanLyDoanVien_List(ByVal ID_phong_ban_list As String) As DataTable
        ' Despite the class and DAL names, this runs the separate Load_QuanLyDoanVien_List query.
        Try
            Dim QuanLyDangVien_DAL As New QuanLyDangVien_DAL
            Dim dtb As DataTable
            dtb = QuanLyDangVien_DAL.Load_QuanLyDoanVien_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
