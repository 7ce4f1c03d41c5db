' Forwards operations on MienNhiemChucVu records to MienNhiemChucVu_DAL, creating a new DAL
' instance in every call and returning its result as is; any exception is rethrown to the caller.
' Only the per-person load reshapes what the DAL returns: it adds a text column,
' HinhThuc_MienNhiem, filled from the code column Hinh_thuc_mien_nhiem. The methods read no
' fields, so they can be called in any order and on any instance.
Imports System
Imports System.Data.SqlClient
Imports GarviLin.Entity
Imports GarviLin.DAL
Imports GarviLin.DAL.DBManager
Public Class MienNhiemChucVu_BLL
    Inherits Entity.Entity.MienNhiemChucVu
    Public Sub New()

    End Sub

    Public Function Load_MienNhiemChucVu(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Dim dtb As DataTable
            dtb = MienNhiemChucVu_DAL.Load_MienNhiemChucVu(ID_can_bo)
            ' The guard lets the method work on a table that already has the display column
            ' without a duplicate-name error; a column added by name alone is typed String, and
            ' its cells start as DBNull.
            If Not dtb.Columns.Contains("HinhThuc_MienNhiem") Then
                dtb.Columns.Add("HinhThuc_MienNhiem")
            End If
            For Each r As DataRow In dtb.Rows
                ' Codes are compared as text, so a 1 stored as a number or a string gives "Miễn
                ' nhiệm" and a 0 gives "Từ chức". DBNull or any other code leaves the display cell
                ' untouched, which is DBNull when the column was just added.
                If r("Hinh_thuc_mien_nhiem").ToString() = "1" Then
                    r("HinhThuc_MienNhiem") = "Miễn nhiệm"
                ElseIf r("Hinh_thuc_mien_nhiem").ToString() = "0" Then
                    r("HinhThuc_MienNhiem") = "Từ chức"
                End If
            Next
            ' Rows are edited in place, so the caller gets the DAL's own table with the extra
            ' column filled in.
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ' Load All
    Public Function Load_MienNhiemChucVu_List() As DataTable
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Dim dtb As DataTable
            dtb = MienNhiemChucVu_DAL.Load_MienNhiemChucVu_List()
            Return dtb
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_MienNhiemChucVu(ByVal objMienNhiemChucVu As Entity.Entity.MienNhiemChucVu) As Integer
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Return MienNhiemChucVu_DAL.Insert_MienNhiemChucVu(objMienNhiemChucVu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_MienNhiemChucVu(ByVal objMienNhiemChucVu As Entity.Entity.MienNhiemChucVu) As Integer
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Return MienNhiemChucVu_DAL.Update_MienNhiemChucVu(objMienNhiemChucVu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_MienNhiemChucVu(ByVal ID_mien_nhiem_chuc_vu As Integer) As Integer
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Return MienNhiemChucVu_DAL.Delete_MienNhiemChucVu(ID_mien_nhiem_chuc_vu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The lookup key is an ID_bo_nhiem_chuc_vu, not the ID_mien_nhiem_chuc_vu that Delete takes;
    ''' the DAL decides what counts as existing.
    ''' </summary>
    Public Function CheckExist_hrMienNhiemChucVu(ByVal ID_bo_nhiem_chuc_vu As Integer) As Boolean
        Try
            Dim MienNhiemChucVu_DAL As New MienNhiemChucVu_DAL
            Return MienNhiemChucVu_DAL.CheckExist_MienNhiemChucVu(ID_bo_nhiem_chuc_vu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
