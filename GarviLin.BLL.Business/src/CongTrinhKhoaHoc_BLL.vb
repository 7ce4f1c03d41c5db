' Passes requests for CongTrinhKhoaHoc records to CongTrinhKhoaHoc_DAL and returns what it gives
' back: a DataTable for the three loads, an Integer for insert, update and delete, and a Boolean
' for the existence check. No state is kept between calls. Each method builds its own DAL object,
' so the methods can be called in any order. Any exception raised below is caught and thrown again
' to the caller.
Imports System
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class CongTrinhKhoaHoc_BLL

    ''' <summary>
    ''' Filters by an Integer staff ID and by a second ID that travels as a String, unlike the
    ''' Integer IDs of Update and Delete. Both go to the DAL unchanged. The two nested Try blocks
    ''' only rethrow, so together they act like one.
    ''' </summary>
    Public Function Load_CongTrinhKhoaHoc(ByVal ID_can_bo As Integer, ByVal ID_de_tai_khoa_hoc As String) As DataTable
        Try
            Try
                Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
                Dim dt As DataTable = objCongTrinhKhoaHoc_DAL.Load_CongTrinhKhoaHoc(ID_can_bo, ID_de_tai_khoa_hoc)
                Return dt
            Catch ex As Exception
                Throw ex
            End Try
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_CongTrinhKhoaHoc_List(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            Dim dt As DataTable = objCongTrinhKhoaHoc_DAL.Load_CongTrinhKhoaHoc_List(ID_can_bo)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes no filter, unlike Load_CongTrinhKhoaHoc_List, which narrows the rows by ID_can_bo.
    ''' </summary>
    Public Function Load_CongTrinhKhoaHoc_List_All() As DataTable
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            Dim dt As DataTable = objCongTrinhKhoaHoc_DAL.Load_CongTrinhKhoaHoc_List_All()
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_CongTrinhKhoaHoc(ByVal objCongTrinhKhoaHoc As CongTrinhKhoaHoc) As Integer
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            ' The DAL result is assigned to the function name, and that value is returned when the
            ' Try ends.
            Insert_CongTrinhKhoaHoc = objCongTrinhKhoaHoc_DAL.Insert_CongTrinhKhoaHoc(objCongTrinhKhoaHoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The row to change is named by the two ID arguments, which come separately from the object
    ''' that carries the new values.
    ''' </summary>
    Public Function Update_CongTrinhKhoaHoc(ByVal objCongTrinhKhoaHoc As CongTrinhKhoaHoc, ByVal ID_can_bo As Integer, ByVal ID_cong_trinh_khoa_hoc As Integer) As Integer
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            Return objCongTrinhKhoaHoc_DAL.Update_CongTrinhKhoaHoc(objCongTrinhKhoaHoc, ID_can_bo, ID_cong_trinh_khoa_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_CongTrinhKhoaHoc(ByVal ID_can_bo As Integer, ByVal ID_cong_trinh_khoa_hoc As Integer) As Integer
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            Return objCongTrinhKhoaHoc_DAL.Delete_CongTrinhKhoaHoc(ID_can_bo, ID_cong_trinh_khoa_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Forwards to the DAL's CheckExist_CongTrinhKhoaHoc with the same ID pair that Delete uses.
    ''' </summary>
    Public Function CheckExist_hrCongTrinhKhoaHoc(ByVal ID_can_bo As Integer, ByVal ID_cong_trinh_khoa_hoc As Integer) As Boolean
        Try
            Dim objCongTrinhKhoaHoc_DAL As New CongTrinhKhoaHoc_DAL
            Return objCongTrinhKhoaHoc_DAL.CheckExist_CongTrinhKhoaHoc(ID_can_bo, ID_cong_trinh_khoa_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
