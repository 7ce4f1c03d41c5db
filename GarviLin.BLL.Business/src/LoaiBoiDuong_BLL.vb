' Reads every LoaiBoiDuong row once, in the constructor, converts each row to an entity and caches
' the entities in arrLoaiBoiDuong. Danh_sach_loai_boi_duong builds its table from that cache, so
' it shows the data as it stood at construction. Later inserts, updates or deletes made through
' the same instance do not appear in it. The write and existence-check methods each open their own
' LoaiBoiDuong_DAL and return its integer result. Converting is the one place where a row becomes
' an entity.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class LoaiBoiDuong_BLL

#Region "Constructor"
    ''' <summary>
    ''' Holds the snapshot built by the constructor; no other member adds or removes items.
    ''' </summary>
    Private arrLoaiBoiDuong As ArrayList
    Public Sub New()
        Try
            Dim objDAL As New LoaiBoiDuong_DAL
            Dim dt As DataTable = objDAL.Load_LoaiBoiDuong_List

            Dim objLoaiBoiDuong As LoaiBoiDuong = Nothing
            Dim dr As DataRow = Nothing

            ' The list is created before the loop, so an empty DAL result still gives an empty
            ' list and later a list table with columns but no rows.
            arrLoaiBoiDuong = New ArrayList

            For Each dr In dt.Rows
                objLoaiBoiDuong = Converting(dr)
                arrLoaiBoiDuong.Add(objLoaiBoiDuong)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Rows are added in cache order, so the table keeps the DAL's row order. Chon is False in
    ''' every row returned.
    ''' </summary>
    Public Function Danh_sach_loai_boi_duong() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_loai_boi_duong", GetType(System.Int32))
        dt.Columns.Add("Loai_boi_duong", GetType(System.String))

        For i As Integer = 0 To arrLoaiBoiDuong.Count - 1
            Dim objLoaiBoiDuong As LoaiBoiDuong = CType(arrLoaiBoiDuong(i), LoaiBoiDuong)

            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_loai_boi_duong") = objLoaiBoiDuong.ID_loai_boi_duong
            dr("Loai_boi_duong") = objLoaiBoiDuong.Loai_boi_duong

            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    Public Function Insert_LoaiBoiDuong(ByVal objLoaiBoiDuong As LoaiBoiDuong) As Integer
        Try
            Dim objDAL As New LoaiBoiDuong_DAL
            Return objDAL.Insert_LoaiBoiDuong(objLoaiBoiDuong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_LoaiBoiDuong(ByVal objLoaiBoiDuong As LoaiBoiDuong, ByVal ID_loai_boi_duong As Integer) As Integer
        Try
            Dim objDAL As New LoaiBoiDuong_DAL
            Return objDAL.Update_LoaiBoiDuong(objLoaiBoiDuong, ID_loai_boi_duong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_LoaiBoiDuong(ByVal ID_loai_boi_duong As Integer) As Integer
        Try
            Dim objDAL As New LoaiBoiDuong_DAL
            Return objDAL.Delete_LoaiBoiDuong(ID_loai_boi_duong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CheckExist_hrLoaiBoiDuong(ByVal Loai_boi_duong As String) As Integer
        Try
            Dim objDAL As New LoaiBoiDuong_DAL
            Return objDAL.CheckExist_LoaiBoiDuong(Loai_boi_duong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' An empty ID, including a null read as an empty string, leaves the entity's default value.
    ''' Any other non-numeric text makes CType throw, and the exception propagates out of the
    ''' constructor.
    ''' </summary>
    Private Function Converting(ByVal drLoaiBoiDuong As DataRow) As LoaiBoiDuong
        Try
            Dim objLoaiBoiDuong As New LoaiBoiDuong

            If drLoaiBoiDuong("ID_loai_boi_duong").ToString <> "" Then objLoaiBoiDuong.ID_loai_boi_duong = CType(drLoaiBoiDuong("ID_loai_boi_duong").ToString, Integer)
            objLoaiBoiDuong.Loai_boi_duong = drLoaiBoiDuong("Loai_boi_duong").ToString

            Return objLoaiBoiDuong

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
