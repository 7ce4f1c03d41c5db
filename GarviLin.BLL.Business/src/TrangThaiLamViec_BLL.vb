' Loads the full TrangThaiLamViec list once, when an instance is constructed, turning each DataRow
' into an entity through Converting and caching the results in arrTrangThaiLamViec.
' Danh_sach_trang_thai_lam_viec builds its table only from that cache. Rows added, changed or
' removed through the Insert, Update and Delete methods here therefore do not appear in it until a
' new instance is created. Those write methods and the existence check bypass the cache and go
' straight to a fresh TrangThaiLamViec_DAL.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

Public Class TrangThaiLamViec_BLL
    ''' <summary>
    ''' Filled only by the constructor; holds TrangThaiLamViec objects in the order the DAL returned
    ''' their rows.
    ''' </summary>
    Private arrTrangThaiLamViec As ArrayList
    Public Sub New()
        Try
            Dim objTrangThaiLamViec_DAL As New TrangThaiLamViec_DAL
            Dim dt As DataTable = objTrangThaiLamViec_DAL.Load_TrangThaiLamViec_List()
            Dim objTrangThaiLamViec As TrangThaiLamViec = Nothing
            Dim dr As DataRow = Nothing
            arrTrangThaiLamViec = New ArrayList
            ' A DAL failure, or a Converting failure on any row, aborts construction, so the
            ' caller never receives an instance with a half-filled cache.
            For Each dr In dt.Rows
                objTrangThaiLamViec = Converting(dr)
                arrTrangThaiLamViec.Add(objTrangThaiLamViec)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Function Danh_sach_trang_thai_lam_viec() As DataTable
        Dim dt As New DataTable
        ' Chon is an extra Boolean column not present on the entity, and every row starts with it
        ' False; for example, a cache of two entries yields two rows, both with Chon False.
        dt.Columns.Add("Chon", GetType(Boolean))
        dt.Columns.Add("ID_trang_thai_lam_viec", GetType(Integer))
        dt.Columns.Add("Trang_thai_lam_viec", GetType(String))
        dt.Columns.Add("Khong_tinh_luong", GetType(Boolean))
        dt.Columns.Add("Ve_huu", GetType(Boolean))
        dt.Columns.Add("Thoi_viec", GetType(Boolean))
        For i As Integer = 0 To arrTrangThaiLamViec.Count - 1
            Dim objTrangThaiLamViec As TrangThaiLamViec = arrTrangThaiLamViec(i)
            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_trang_thai_lam_viec") = objTrangThaiLamViec.ID_trang_thai_lam_viec
            dr("Trang_thai_lam_viec") = objTrangThaiLamViec.Trang_thai_lam_viec
            dr("Khong_tinh_luong") = objTrangThaiLamViec.Khong_tinh_luong
            dr("Ve_huu") = objTrangThaiLamViec.Ve_huu
            dr("Thoi_viec") = objTrangThaiLamViec.Thoi_viec
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function
    Public Function Insert_TrangThaiLamViec(ByVal objTrangThaiLamViec As TrangThaiLamViec) As Integer
        Try
            Dim objTrangThaiLamViec_DAL As New TrangThaiLamViec_DAL
            Return objTrangThaiLamViec_DAL.Insert_TrangThaiLamViec(objTrangThaiLamViec)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_TrangThaiLamViec(ByVal objTrangThaiLamViec As TrangThaiLamViec, ByVal ID_trang_thai_lam_viec As Integer) As Integer
        Try
            Dim objTrangThaiLamViec_DAL As New TrangThaiLamViec_DAL
            Return objTrangThaiLamViec_DAL.Update_TrangThaiLamViec(objTrangThaiLamViec, ID_trang_thai_lam_viec)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_TrangThaiLamViec(ByVal ID_trang_thai_lam_viec As Integer) As Integer
        Try
            Dim objTrangThaiLamViec_DAL As New TrangThaiLamViec_DAL
            Return objTrangThaiLamViec_DAL.Delete_TrangThaiLamViec(ID_trang_thai_lam_viec)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function CheckExist_hrTrangThaiLamViec(ByVal ID_trang_thai_lam_viec As String) As Integer
        Try
            Dim objTrangThaiLamViec_DAL As New TrangThaiLamViec_DAL
            Dim TrangThaiLamViecExist As Integer
            TrangThaiLamViecExist = objTrangThaiLamViec_DAL.CheckExist_TrangThaiLamViec(ID_trang_thai_lam_viec)
            Return TrangThaiLamViecExist
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function Converting(ByVal drTrangThaiLamViec As DataRow) As TrangThaiLamViec
        Try
            Dim objTrangThaiLamViec As New TrangThaiLamViec
            ' DBNull.ToString() gives an empty string, so a null ID leaves the entity's default ID
            ' instead of assigning empty text, while a value such as 5 is assigned from its text
            ' form "5".
            If drTrangThaiLamViec("ID_trang_thai_lam_viec").ToString() <> "" Then
                objTrangThaiLamViec.ID_trang_thai_lam_viec = drTrangThaiLamViec("ID_trang_thai_lam_viec").ToString()
            End If
            objTrangThaiLamViec.Trang_thai_lam_viec = drTrangThaiLamViec("Trang_thai_lam_viec").ToString()
            ' The three flag columns have no such empty-text guard and are assigned from their
            ' text exactly as read.
            objTrangThaiLamViec.Thoi_viec = drTrangThaiLamViec("Thoi_viec").ToString()
            objTrangThaiLamViec.Ve_huu = drTrangThaiLamViec("Ve_huu").ToString()
            objTrangThaiLamViec.Khong_tinh_luong = drTrangThaiLamViec("Khong_tinh_luong").ToString()
            Return objTrangThaiLamViec
        Catch ex As Exception

            Throw ex
        End Try
    End Function
End Class
