' Passes decision records (QuyetDinh) between callers and QuyetDinh_DAL. It covers loads by staff
' member, by decision number, by type or for retirement, plus lists, inserts, updates, deletes and
' existence checks. Each method builds its own QuyetDinh_DAL, makes one call and returns its
' result, so calls share no state and need no order. Failures are caught and thrown again to the
' caller.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports System.Data.SqlClient

''' <summary>
''' Inherits the QuyetDinh entity, though no method here reads inherited members; all input arrives
''' through parameters.
''' </summary>
Public Class QuyetDinh_BLL
    Inherits QuyetDinh

    Public Function Load_QuyetDinh(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh(ID_can_bo)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Looks decisions up by decision number, not by staff member.
    ''' </summary>
    Public Function Load_QuyetDinh_SoQD(ByVal SoQD As String) As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh_SoQD(SoQD)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Passes the staff id, decision type and decision number on together; the DAL decides how the
    ''' three combine into a filter.
    ''' </summary>
    Public Function Load_QuyetDinh_LoaiQuyetDinh(ByVal ID_can_bo As Integer, ByVal Loai_quyet_dinh As Integer, ByVal So_quyet_dinh As String) As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh_LoaiQuyetDinh(ID_can_bo, Loai_quyet_dinh, So_quyet_dinh)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Loads one staff member's retirement decisions; the decision type is chosen by the DAL
    ''' instead of passed in.
    ''' </summary>
    Public Function Load_QuyetDinh_LoaiQuyetDinhNghiHuu(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh_LoaiQuyetDinhNghiHuu(ID_can_bo)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Overload with no filter; the one below narrows by a department list string whose format the
    ''' DAL defines.
    ''' </summary>
    Public Function Load_QuyetDinh_List() As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh_List()
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function


    Public Function Load_QuyetDinh_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim dttData As DataTable
            dttData = QuyetDinhDAL.Load_QuyetDinh_List(ID_phong_ban_list)
            Return dttData
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    Public Function Insert_QuyetDinh(ByVal objQuyetDinh As QuyetDinh) As Integer
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim intResult As Integer
            intResult = QuyetDinhDAL.Insert_QuyetDinh(objQuyetDinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Edits a decision from separate field values plus ModifyUserName instead of a QuyetDinh
    ''' object, so only these fields reach the DAL. Update_QuyetDinh below sends the whole entity
    ''' instead.
    ''' </summary>
    Public Function Update_QuyetDinh_SuaThongTin(ByVal ID_quyet_dinh As Integer, ByVal So_quyet_dinh As String, ByVal Ngay_quyet_dinh As Date, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal Don_vi_quyet_dinh As String, ByVal Nguoi_ky_quyet_dinh As String, ByVal Noi_dung_quyet_dinh As String, ByVal Ly_do As String, ByVal ModifyUserName As String) As Integer
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim intResult As Integer
            intResult = QuyetDinhDAL.Update_QuyetDinh_SuaThongTin(ID_quyet_dinh, So_quyet_dinh, Ngay_quyet_dinh, Tu_ngay, Den_ngay, Don_vi_quyet_dinh, Nguoi_ky_quyet_dinh, Noi_dung_quyet_dinh, Ly_do, ModifyUserName)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Update_QuyetDinh(ByVal objQuyetDinh As QuyetDinh, ByVal ID_quyet_dinh As Integer) As Integer
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim intResult As Integer
            intResult = QuyetDinhDAL.Update_QuyetDinh(objQuyetDinh, ID_quyet_dinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by decision id; the Integer result comes straight from the DAL.
    ''' </summary>
    Public Function Delete_QuyetDinh(ByVal ID_quyet_dinh As Integer) As Integer
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim intResult As Integer
            intResult = QuyetDinhDAL.Delete_QuyetDinh(ID_quyet_dinh)
            Return intResult
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Both existence checks take a whole QuyetDinh, and which of its fields decide a match is up
    ''' to the DAL.
    ''' </summary>
    Public Function CheckExist_hrQuyetDinh(ByVal objQuyetDinh As QuyetDinh) As Boolean
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim blnCheck As Boolean
            blnCheck = QuyetDinhDAL.CheckExist_QuyetDinh(objQuyetDinh)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function CheckExist_QuyetDinh_NghiHuu(ByVal objQuyetDinh As QuyetDinh) As Boolean
        Try
            Dim QuyetDinhDAL As New QuyetDinh_DAL
            Dim blnCheck As Boolean
            blnCheck = QuyetDinhDAL.CheckExist_QuyetDinh_NghiHuu(objQuyetDinh)
            Return blnCheck
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

End Class
