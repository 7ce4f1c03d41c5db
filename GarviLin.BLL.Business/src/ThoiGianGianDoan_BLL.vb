' Forwards ThoiGianGianDoan reads and writes to ThoiGianGianDoan_DAL, creating a new DAL object in
' each call and returning its result unchanged. The class derives from the ThoiGianGianDoan
' entity, but the shown methods work only from their arguments and read no inherited state. Loads
' return the DAL's DataTable and writes return its Integer, and any exception reaches the caller.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class ThoiGianGianDoan_BLL
    Inherits ThoiGianGianDoan

    ''' <summary>
    ''' Selects rows by the given ID_can_bo and returns the DAL's table as it is.
    ''' </summary>
    Public Function Load_ThoiGianGianDoan(ByVal ID_can_bo As Integer) As DataTable
        Try
            Dim objThoiGianGianDoanDAL As New ThoiGianGianDoan_DAL
            Load_ThoiGianGianDoan = objThoiGianGianDoanDAL.Load_ThoiGianGianDoan(ID_can_bo)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The ID_phong_ban_list string goes to the DAL untouched, so its format is whatever the DAL
    ''' expects. No check is made here.
    ''' </summary>
    Public Function Load_ThoiGianGianDoan_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objThoiGianGianDoanDAL As New ThoiGianGianDoan_DAL
            Dim dtList As DataTable
            dtList = objThoiGianGianDoanDAL.Load_ThoiGianGianDoan_List(ID_phong_ban_list)

            Return dtList
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_ThoiGianGianDoan(ByVal objThoiGianGianDoan As ThoiGianGianDoan) As Integer
        Try
            Dim objThoiGianGianDoanDAL As New ThoiGianGianDoan_DAL
            Insert_ThoiGianGianDoan = objThoiGianGianDoanDAL.Insert_ThoiGianGianDoan(objThoiGianGianDoan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Takes only the entity, so the key of the row to update travels inside it, unlike the lookup
    ''' classes that pass the ID separately.
    ''' </summary>
    Public Function Update_ThoiGianGianDoan(ByVal objThoiGianGianDoan As ThoiGianGianDoan) As Integer
        Try
            Dim objThoiGianGianDoanDAL As New ThoiGianGianDoan_DAL
            Update_ThoiGianGianDoan = objThoiGianGianDoanDAL.Update_ThoiGianGianDoan(objThoiGianGianDoan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Has no Try block, but a DAL exception still reaches the caller just as in the other methods.
    ''' </summary>
    Public Function Delete_ThoiGianGianDoan(ByVal ID_thoi_gian As Integer) As Integer
        Dim objThoiGianGianDoanDAL As New ThoiGianGianDoan_DAL
        Delete_ThoiGianGianDoan = objThoiGianGianDoanDAL.Delete_ThoiGianGianDoan(ID_thoi_gian)
    End Function

    Public Function CheckExist_hrThoiGianGianDoan() As Boolean
    End Function

    ''' <summary>
    ''' Maps a row to an entity. ID and date properties are set only when the cell's text is
    ''' non-empty, so a DBNull cell leaves the default value. Text columns become empty strings for
    ''' nulls.
    ''' </summary>
    Private Function Converting(ByVal drThoiGianGianDoan As DataRow) As ThoiGianGianDoan
        Try
            Converting = New ThoiGianGianDoan

            If drThoiGianGianDoan.Item("ID_thoi_gian").ToString <> "" Then Converting.ID_thoi_gian = CInt(drThoiGianGianDoan.Item("ID_thoi_gian").ToString)
            If drThoiGianGianDoan.Item("ID_can_bo").ToString <> "" Then Converting.ID_can_bo = CInt(drThoiGianGianDoan.Item("ID_can_bo").ToString)
            ' CDate parses the string form, so the result depends on the current culture's date
            ' format.
            If drThoiGianGianDoan.Item("Tu_ngay").ToString <> "" Then Converting.Tu_ngay = CDate(drThoiGianGianDoan.Item("Tu_ngay").ToString)
            If drThoiGianGianDoan.Item("Den_ngay").ToString <> "" Then Converting.Den_ngay = CDate(drThoiGianGianDoan.Item("Den_ngay").ToString)
            Converting.Noi_dung_gian_doan = drThoiGianGianDoan.Item("Noi_dung_gian_doan").ToString
            Converting.Ghi_chu = drThoiGianGianDoan.Item("Ghi_chu").ToString
            ' The two Boolean columns have no empty-string guard. "True" or "False" parses, but a
            ' null cell yields an empty string that CBool cannot convert, and that exception is
            ' rethrown.
            Converting.Khong_xet_len_luong = CBool(drThoiGianGianDoan.Item("Khong_xet_len_luong").ToString)
            Converting.Khong_xet_phu_cap = CBool(drThoiGianGianDoan.Item("Khong_xet_phu_cap").ToString)


            ' Audit fields follow the same rule: names fall back to empty strings, and dates are
            ' set only when present.
            Converting.CreateUserName = drThoiGianGianDoan.Item("CreateUserName").ToString
            Converting.ModifyUserName = drThoiGianGianDoan.Item("ModifyUserName").ToString
            If drThoiGianGianDoan.Item("CreateDate").ToString <> "" Then Converting.CreateDate = CDate(drThoiGianGianDoan.Item("CreateDate").ToString)
            If drThoiGianGianDoan.Item("ModifyDate").ToString <> "" Then Converting.ModifyDate = CDate(drThoiGianGianDoan.Item("ModifyDate").ToString)

        Catch ex As Exception
            Throw ex
        End Try
    End Function


End Class
