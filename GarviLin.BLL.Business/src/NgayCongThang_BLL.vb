' Forwards monthly work-day records to NgayCongThang_DAL: every public method builds its own DAL
' instance, passes its arguments through and hands back the result, keeping no state between
' calls. Loading is either by department list with month and year or for all records, and writes
' go by entity or by record ID. The class inherits the NgayCongThang entity's members.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class NgayCongThang_BLL
    Inherits Entity.Entity.NgayCongThang
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The department-ID list string is forwarded untouched; Thang and Nam narrow the result to a
    ''' single month of one year.
    ''' </summary>
    Public Function Load_NgayCongThang_Load_List(ByVal ID_phong_ban_list As String, ByVal Thang As Integer, ByVal Nam As Integer) As DataTable
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Dim dt As DataTable = ngaycong.Load_NgayCongThang_Load_List(ID_phong_ban_list, Thang, Nam)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes no filter, so the table holds whatever the DAL's unfiltered query returns.
    ''' </summary>
    Public Function Load_NgayCongThang_Load_List_All() As DataTable
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Dim dt As DataTable = ngaycong.Load_NgayCongThang_Load_List_All()
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_NgayCongThang(ByVal objNgayCongThang As Entity.Entity.NgayCongThang) As Integer
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Return ngaycong.Insert_NgayCongThang(objNgayCongThang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' The entity is the only argument, so the record to change must be identified by data carried
    ''' inside it; the returned integer comes straight from the DAL.
    ''' </summary>
    Public Function Update_NgayCongThang(ByVal objNgayCongThang As Entity.Entity.NgayCongThang) As Integer
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Return ngaycong.Update_NgayCongThang(objNgayCongThang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Deletes by record ID and returns the DAL's integer result as is.
    ''' </summary>
    Public Function Delete_NgayCongThang(ByVal ID_ngay_cong_thang As Integer) As Integer
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Return ngaycong.Delete_NgayCongThang(ID_ngay_cong_thang)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function
    ''' <summary>
    ''' Turns the DAL's integer into a Boolean: 0 means no record for that employee, month and year,
    ''' and any other value, such as 1 or 3, means one exists.
    ''' </summary>
    Public Function CheckExist_NgayCongThang(ByVal ID_can_bo As Integer, ByVal Thang As Integer, ByVal Nam As Integer) As Boolean
        Try
            Dim ngaycong As New NgayCongThang_DAL
            Return ngaycong.CheckExist_NgayCongThang(ID_can_bo, Thang, Nam) <> 0
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function Converting(drNgayCongThang As DataRow) As Entity.Entity.NgayCongThang
        Dim objNgayCong As Entity.Entity.NgayCongThang
        Try
            objNgayCong = New Entity.Entity.NgayCongThang()

            If drNgayCongThang("ID_ngay_cong_thang").ToString() <> "" Then objNgayCong.ID_ngay_cong_thang = drNgayCongThang("ID_ngay_cong_thang").ToString()
            If drNgayCongThang("ID_can_bo").ToString() <> "" Then objNgayCong.ID_can_bo = drNgayCongThang("ID_can_bo").ToString()
            If drNgayCongThang("Thang").ToString() <> "" Then objNgayCong.Thang = drNgayCongThang("Thang").ToString()
            If drNgayCongThang("Nam").ToString() <> "" Then objNgayCong.Nam = drNgayCongThang("Nam").ToString()
            If drNgayCongThang("So_ngay_cong_thang").ToString() <> "" Then objNgayCong.So_ngay_cong_thang = drNgayCongThang("So_ngay_cong_thang").ToString()
            If drNgayCongThang("So_ngay_cong_thuc_te").ToString() <> "" Then objNgayCong.So_ngay_cong_thuc_te = CInt(drNgayCongThang("So_ngay_cong_thuc_te").ToString())
            objNgayCong.CreateUserName = drNgayCongThang("CreateUserName").ToString()
            If drNgayCongThang("CreateDate").ToString() <> "" Then objNgayCong.CreateDate = drNgayCongThang("CreateDate").ToString()

        Catch ex As Exception
            Throw ex
        End Try
        Return objNgayCong
    End Function
End Class
