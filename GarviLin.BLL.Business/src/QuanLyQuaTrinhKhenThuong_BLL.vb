' Has one method: it creates a QuanLyQuaTrinhKhenThuong_DAL, passes the ID_phong_ban_list string
' to its list load and returns the resulting DataTable as is, rethrowing any failure.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyQuaTrinhKhenThuong_BLL

    ' Load All
    Public Function Load_QuanLyQuaTrinhKhenThuong_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyQuaTrinhKhenThuong_DAL As New QuanLyQuaTrinhKhenThuong_DAL
            Dim dtb As DataTable
            dtb = QuanLyQuaTrinhKhenThuong_DAL.Load_QuanLyQuaTrinhKhenThuong_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
