' Has an empty constructor and one load that creates a QuanLyTuyenDungHopDong_DAL, passes the
' ID_phong_ban_list string through and returns the resulting DataTable as is.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyTuyenDungHopDong_BLL
    Public Sub New()

    End Sub
    Public Function QuanLyTuyenDungHopDong_Load_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyTuyenDungHopDong_DAL As New QuanLyTuyenDungHopDong_DAL
            Dim dtb As DataTable
            dtb = QuanLyTuyenDungHopDong_DAL.QuanLyTuyenDungHopDong_Load_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
