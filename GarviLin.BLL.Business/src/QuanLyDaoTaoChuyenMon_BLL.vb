Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
''' <summary>
''' Two read-only lists share the same department-list string. Load_TrinhDoChuyenMonCaoNhat_List
''' and Load_TrinhDoChuyenMonQuaTrinh_List differ only in the DAL method they call.
''' </summary>
Public Class QuanLyDaoTaoChuyenMon_BLL

    ''' <summary>
    ''' The department-list string goes to the DAL exactly as given; nothing here parses it, trims
    ''' it or checks it for empty, so its format is whatever the DAL expects.
    ''' </summary>
    Public Function Load_TrinhDoChuyenMonCaoNhat_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            ' Each call builds its own DAL object and keeps no state afterwards, so the two list
            ' methods are independent and can run in any order.
            Dim QuanLyDaoTaoChuyenMon_DAL As New QuanLyDaoTaoChuyenMon_DAL
            Dim dtb As DataTable
            dtb = QuanLyDaoTaoChuyenMon_DAL.Load_TrinhDoChuyenMonCaoNhat_List(ID_phong_ban_list)
            ' The DAL's table is returned as is, with no columns added or rows changed.
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    Public Function Load_TrinhDoChuyenMonQuaTrinh_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuanLyDaoTaoChuyenMon_DAL As New QuanLyDaoTaoChuyenMon_DAL
            Dim dtb As DataTable
            dtb = QuanLyDaoTaoChuyenMon_DAL.Load_TrinhDoChuyenMonQuaTrinh_List(ID_phong_ban_list)
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
