' Passes schedule-change records between callers and DoiBuGio_DAL. Two methods load records, one
' by a single ID_khoa and the other by term, year, class list and ID_bm, and two write either an
' approval decision or the moved-to-timetable flag. Each method builds its own DAL object, so
' calls share no state, and any exception is rethrown to the caller.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager


Public Class DoiBuGio_BLL


    Public Function Load_DoiBuGio_List(ByVal ID_khoa As Integer) As DataTable
        Try
            Dim objDoiBuGio As New DoiBuGio_DAL

            Return objDoiBuGio.Load_DoiBuGio_List(ID_khoa)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_DoiBuGio_List_All(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_lops As String, ByVal ID_bm As Integer) As DataTable
        Try
            Dim objDoiBuGio As New DoiBuGio_DAL

            Return objDoiBuGio.Load_DoiBuGio_List_All(Hoc_ky, Nam_hoc, ID_lops, ID_bm)

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Approval and cancellation go through one call: Duyet, the cancel reason, the user and the
    ''' date are passed on unchanged, and the DAL's integer result is returned as is.
    ''' </summary>
    Public Function Update_DoiBuGio_Duyet_HuyDuyet(ByVal ID_doi_gio As Integer, ByVal Duyet As Integer, ByVal Ly_do_huy_duyet As String, ByVal User_duyet As String, ByVal Ngay_duyet As DateTime) As Integer
        Try
            Dim objDoiBuGio As New DoiBuGio_DAL

            Return objDoiBuGio.Update_DoiBuGio_Duyet_HuyDuyet(ID_doi_gio, Duyet, Ly_do_huy_duyet, User_duyet, Ngay_duyet)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_DoiBuGio_DaChuyenTKB(ByVal ID_doi_gio As Integer, ByVal Da_chuyen_TKB As Boolean) As Integer
        Try
            Dim objDoiBuGio As New DoiBuGio_DAL

            Return objDoiBuGio.Update_DoiBuGio_DaChuyenTKB(ID_doi_gio, Da_chuyen_TKB)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
