' Wraps BienLaiHoaDon_DAL for records keyed by Nam and Ky_hieu_bien_lai. Each public method builds
' a new DAL object for its call, so the class keeps no state and needs no call order. The two list
' loaders reshape the DataTable the DAL returns by appending columns: a 1-based STT counter and,
' for the usage report, a count and a comma list of cancelled numbers taken from a second DAL
' query. Writes and the existence check return the DAL's result untouched, and each Catch
' rethrows, so failures reach the caller.
Imports GarviLin.DAL.DBManager
Public Class BienLaiHoaDon_BLL
    Public Sub New()
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function Load_BienLaiHoaDon_List(ByVal Nam_tai_chinh As Integer) As DataTable
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Dim dt As DataTable = objBienLaiHoaDon_DAL.Load_BienLaiHoaDon_List(Nam_tai_chinh)

            ' STT is added after the fetch, so the DAL table must not already have a column of
            ' that name, or Columns.Add throws a DuplicateNameException.
            dt.Columns.Add("STT", GetType(Integer))

            ' Rows are numbered 1, 2, 3 and so on in the order the DAL returned them, so a sort
            ' the caller applies later does not renumber them.
            For i As Integer = 0 To dt.Rows.Count - 1
                dt.Rows(i).Item("STT") = i + 1
            Next
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_BienLaiHoaDon_BaoCaoSuDung_List(ByVal Nam_tai_chinh As Integer) As DataTable
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Dim dt As DataTable = objBienLaiHoaDon_DAL.Load_BienLaiHoaDon_BaoCaoSuDung_List(Nam_tai_chinh)
            ' The cancelled rows are fetched for the same Nam_tai_chinh and joined to the report
            ' rows in memory below, not in the query.
            Dim dt_Cancel As DataTable = objBienLaiHoaDon_DAL.Load_BienLaiHoaDon_HuyPhieu_List(Nam_tai_chinh)
            Dim count As Integer = 0
            Dim ds As String = ""
            dt.Columns.Add("STT", GetType(Integer))
            dt.Columns.Add("So_hoa_don_huy", GetType(Integer))
            dt.Columns.Add("Hoa_don_huy", GetType(String))
            ' Each report row scans every cancelled row, so the cost grows with the product of the
            ' two row counts.
            For i As Integer = 0 To dt.Rows.Count - 1
                count = 0
                ds = ""
                For j As Integer = 0 To dt_Cancel.Rows.Count - 1
                    ' A cancelled row belongs to a report row when its So_phieu_header equals that
                    ' row's Ky_hieu_bien_lai. The comparison is late-bound between the two column
                    ' values.
                    If dt.Rows(i).Item("Ky_hieu_bien_lai") = dt_Cancel.Rows(j).Item("So_phieu_header") Then
                        '1060,1063,1065,
                        count = count + 1
                        ds = ds & dt_Cancel.Rows(j).Item("So_phieu").ToString & ","

                    End If
                Next
                ' Only rows with at least one match get values, so rows with no cancelled item
                ' keep DBNull in So_hoa_don_huy and Hoa_don_huy, not 0 or an empty string. For
                ' example, two matches with So_phieu 7 and 9 build ds as "7,9,". Left then drops
                ' the trailing comma, storing count 2 and "7,9".
                If ds <> "" Then
                    ds = Left(ds, ds.Length - 1)
                    dt.Rows(i).Item("So_hoa_don_huy") = count
                    dt.Rows(i).Item("Hoa_don_huy") = ds
                End If

                dt.Rows(i).Item("STT") = i + 1
            Next
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_BienLaiHoaDon(ByVal objBienLaiHoaDon As Entity.Entity.BienLaiHoaDon) As Integer
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Return objBienLaiHoaDon_DAL.Insert_BienLaiHoaDon(objBienLaiHoaDon)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_BienLaiHoaDon(ByVal objBienLaiHoaDon As Entity.Entity.BienLaiHoaDon, ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Integer
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Return objBienLaiHoaDon_DAL.Update_BienLaiHoaDon(objBienLaiHoaDon, Nam, Ky_hieu_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_BienLaiHoaDon(ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Integer
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Return objBienLaiHoaDon_DAL.Delete_BienLaiHoaDon(Nam, Ky_hieu_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CheckExist_svBienLaiHoaDon(ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Boolean
        Try
            Dim objBienLaiHoaDon_DAL As New BienLaiHoaDon_DAL
            Return objBienLaiHoaDon_DAL.CheckExist_BienLaiHoaDon(Nam, Ky_hieu_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#Region "Private functions"
    ''' <summary>
    ''' Maps one row to a new entity. Text columns are copied through ToString, so DBNull becomes an
    ''' empty string. Each integer column is set only when its text is non-empty, so a null there
    ''' leaves the entity's default. Non-numeric text makes CInt throw, and the row must contain
    ''' every column read here.
    ''' </summary>
    Private Function Converting(ByVal drBienLaiHoaDon As DataRow) As Entity.Entity.BienLaiHoaDon
        Dim objBienLaiHoaDon As Entity.Entity.BienLaiHoaDon
        Try
            objBienLaiHoaDon = New Entity.Entity.BienLaiHoaDon

            If drBienLaiHoaDon("Nam").ToString <> "" Then
                objBienLaiHoaDon.Nam = CInt(drBienLaiHoaDon("Nam").ToString)
            End If

            objBienLaiHoaDon.Ky_hieu_bien_lai = drBienLaiHoaDon("Ky_hieu_bien_lai").ToString

            objBienLaiHoaDon.Ten_loai_bien_lai = drBienLaiHoaDon("Ten_loai_bien_lai").ToString

            objBienLaiHoaDon.Ky_hieu_mau_bien_lai = drBienLaiHoaDon("Ky_hieu_mau_bien_lai").ToString

            If drBienLaiHoaDon("So_hoa_don_ton_tu").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_ton_tu = CInt(drBienLaiHoaDon("So_hoa_don_ton_tu").ToString)
            End If

            If drBienLaiHoaDon("So_hoa_don_ton_den").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_ton_den = CInt(drBienLaiHoaDon("So_hoa_don_ton_den").ToString)
            End If

            If drBienLaiHoaDon("So_hoa_don_phat_hanh_tu").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_phat_hanh_tu = CInt(drBienLaiHoaDon("So_hoa_don_phat_hanh_tu").ToString)
            End If

            If drBienLaiHoaDon("So_hoa_don_phat_hanh_den").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_phat_hanh_den = CInt(drBienLaiHoaDon("So_hoa_don_phat_hanh_den").ToString)
            End If

            If drBienLaiHoaDon("So_hoa_don_xoa_bo").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_xoa_bo = CInt(drBienLaiHoaDon("So_hoa_don_xoa_bo").ToString)
            End If

            objBienLaiHoaDon.Hoa_don_xoa_bo_so = drBienLaiHoaDon("Hoa_don_xoa_bo_so").ToString

            If drBienLaiHoaDon("So_hoa_don_mat").ToString <> "" Then
                objBienLaiHoaDon.So_hoa_don_mat = CInt(drBienLaiHoaDon("So_hoa_don_mat").ToString)
            End If

            objBienLaiHoaDon.Hoa_don_mat = drBienLaiHoaDon("Hoa_don_mat").ToString

        Catch ex As Exception
            Throw ex
        End Try
        Return objBienLaiHoaDon
    End Function

#End Region

End Class
