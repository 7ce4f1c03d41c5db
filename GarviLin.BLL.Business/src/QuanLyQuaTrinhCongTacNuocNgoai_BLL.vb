' Has one method, which creates a QuanLyQuaTrinhCongTacNuocNgoai_DAL, runs its list load with the
' given ID_phong_ban_list string and returns the DataTable unchanged, letting any exception reach
' the caller.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class QuanLyQuaTrinhCongTacNuocNgoai_BLL

    ' Load All
    Public Function Load_QuaTrinhCongTacNuocNgoai_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyQuaTrinhCongTacNuocNgoai_DAL As New QuanLyQuaTrinhCongTacNuocNgoai_DAL
            Dim dtb As DataTable
            dtb = QuanLyQuaTrinhCongTacNuocNgoai_DAL.Load_QuaTrinhCongTacNuocNgoai_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
