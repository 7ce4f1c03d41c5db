' Builds and reads per-class credit-course demand forecasts. TongHop_DuBaoLopTinChi collects
' first-time, not-yet-taken and second-major student counts through DuBaoLopTinChi_DAL.
' TongHop_DuBao_HocLai counts retake students from MarkCore grade data. Both upsert one row per
' term, year, subject, credits and class, calling CheckExist first to choose between update and
' insert. Load_DuBaoLopTinChi reads those rows back, adds derived planning columns and totals the
' student groups the caller selects, while the remaining methods pass single operations to a new
' DAL instance.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class DuBaoLopTinChi_BLL
    Dim arrDuBaoLopTinChi As ArrayList

    ''' <summary>
    ''' Fills only the retake count of forecast rows that already exist for the term, year and
    ''' classes in objLop.dsID_lop, writing one count per subject, credits and class; it has no Try
    ''' block, so DAL or grade-loading errors propagate directly.
    ''' </summary>
    Public Sub TongHop_DuBao_HocLai(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal objLop As MarkCore.Entity.Lop)
        Dim DuBaoLopTC_DAL As New DuBaoLopTinChi_DAL
        ' The grade helper is built for the class's ID_he, so the retake list below is loaded
        ' under that setting.
        Dim objDiemMonHoc As New MarkCore.Business.DiemMonHoc(objLop.ID_he)

        '1: Lay du lieu Du bao lop mon hoc cho Ky phai hoc lai
        Dim dt As DataTable = DuBaoLopTC_DAL.Load_DuBaoLopTinChi_Lop(Hoc_ky, Nam_hoc, objLop.dsID_lop)
        Dim dtv As DataView = dt.DefaultView

        '2: Lay du lieu ds Mon HP hoG Lai chi tiet cac Sv
        Dim dtv_HPLai As DataView = objDiemMonHoc.Load_DanhSachHocPhan_ThiLai_HocLai_ChiTietNhieuMon(objLop, False, 0, False, False, False)

        Dim objDuBaoLopTinChi As DuBaoLopTinChi
        For i As Integer = 0 To dtv.Count - 1
            ' The filter is replaced on every pass, so each count is independent of earlier rows.
            ' Credits are matched against So_hoc_trinh in the detail view. For example, a forecast
            ' row with ID_mon 12, ID_lop 3 and So_tin_chi 3 gives "ID_mon=12 AND ID_lop=3 AND
            ' So_hoc_trinh=3", and if 4 rows match, So_sv_hoc_lai becomes 4.
            dtv_HPLai.RowFilter = "ID_mon=" & dtv(i)("ID_mon").ToString() & " AND ID_lop=" & dtv(i)("ID_lop").ToString() & " AND So_hoc_trinh=" & dtv(i)("So_tin_chi").ToString()

            objDuBaoLopTinChi = New DuBaoLopTinChi
            objDuBaoLopTinChi.Hoc_ky = Hoc_ky
            objDuBaoLopTinChi.Nam_hoc = Nam_hoc
            objDuBaoLopTinChi.ID_lop = dtv(i)("ID_lop").ToString()
            objDuBaoLopTinChi.ID_mon = dtv(i)("ID_mon")
            objDuBaoLopTinChi.So_tin_chi = dtv(i)("So_tin_chi")
            objDuBaoLopTinChi.So_sv_hoc_lai = dtv_HPLai.Count

            ' The existence check uses the same five-part key as the update, so a row found here
            ' is updated in place rather than duplicated by the insert.
            If (DuBaoLopTC_DAL.CheckExist_DuBaoLopTinChi(Hoc_ky, Nam_hoc, dtv(i)("ID_mon"), dtv(i)("So_tin_chi"), dtv(i)("ID_lop").ToString())) Then
                'Update
                DuBaoLopTC_DAL.Update_DuBaoLopTinChi_HocLai(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, dtv(i)("ID_mon"), dtv(i)("So_tin_chi"), dtv(i)("ID_lop").ToString())
            Else
                'Insert
                DuBaoLopTC_DAL.Insert_DuBaoLopTinChi(objDuBaoLopTinChi)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs up to three independent passes for one class, program and semester index, and each flag
    ''' enables one pass. The passes run in a fixed order, and a row inserted by an earlier pass is
    ''' found by CheckExist in a later one and updated there. As a result, the counts from different
    ''' groups end up on the same forecast row.
    ''' </summary>
    Public Sub TongHop_DuBaoLopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_lop As Integer, ByVal ID_dt As Integer, ByVal Ky_thu As Integer, ByVal SV_hoc_lan1 As Boolean, ByVal SV_chua_hoc As Boolean, ByVal SV_hoc_lai As Boolean, ByVal SV_hoc_nganh2 As Boolean)
        Try
            Dim DuBaoLopTC_DAL As New DuBaoLopTinChi_DAL
            Dim dt As DataTable
            Dim objDuBaoLopTinChi As DuBaoLopTinChi

            ' Only this pass copies the period breakdown and He_so, so a row first inserted by a
            ' later pass carries just its own student count.
            If (SV_hoc_lan1) Then
                dt = DuBaoLopTC_DAL.TongHop_DuBaoLopTinChi_HocLan1(ID_lop, ID_dt, Ky_thu)
                For i As Integer = 0 To dt.Rows.Count - 1
                    'Mapping Data
                    objDuBaoLopTinChi = New DuBaoLopTinChi
                    objDuBaoLopTinChi.Hoc_ky = Hoc_ky
                    objDuBaoLopTinChi.Nam_hoc = Nam_hoc
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.ID_mon = dt.Rows(i)("ID_mon")
                    objDuBaoLopTinChi.So_tin_chi = dt.Rows(i)("So_tin_chi")
                    objDuBaoLopTinChi.Ly_thuyet = dt.Rows(i)("Ly_thuyet")
                    objDuBaoLopTinChi.Thuc_hanh = dt.Rows(i)("Thuc_hanh")
                    objDuBaoLopTinChi.Bai_tap = dt.Rows(i)("Bai_tap")
                    objDuBaoLopTinChi.Bai_tap_lon = dt.Rows(i)("Bai_tap_lon")
                    objDuBaoLopTinChi.He_so = dt.Rows(i)("He_so")
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.So_sv_hoc_lan1 = dt.Rows(i)("So_sv_hoc_lan1")

                    ' The key here uses the ID_lop parameter rather than a column of dt, because
                    ' every aggregated row belongs to that one class.
                    If (DuBaoLopTC_DAL.CheckExist_DuBaoLopTinChi(Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)) Then
                        'Update
                        DuBaoLopTC_DAL.Update_DuBaoLopTinChi_HocLan1(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)
                    Else
                        'Insert
                        DuBaoLopTC_DAL.Insert_DuBaoLopTinChi(objDuBaoLopTinChi)
                    End If
                Next
            End If

            ' Same mapping and upsert as above, but it carries only So_sv_chua_hoc and updates
            ' through the not-yet-taken variant.
            If (SV_chua_hoc) Then
                dt = DuBaoLopTC_DAL.TongHop_DuBaoLopTinChi_ChuaHoc(ID_lop, ID_dt, Ky_thu)
                For i As Integer = 0 To dt.Rows.Count - 1
                    'Mapping Data
                    objDuBaoLopTinChi = New DuBaoLopTinChi
                    objDuBaoLopTinChi.Hoc_ky = Hoc_ky
                    objDuBaoLopTinChi.Nam_hoc = Nam_hoc
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.ID_mon = dt.Rows(i)("ID_mon")
                    objDuBaoLopTinChi.So_tin_chi = dt.Rows(i)("So_tin_chi")
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.So_sv_chua_hoc = dt.Rows(i)("So_sv_chua_hoc")

                    If (DuBaoLopTC_DAL.CheckExist_DuBaoLopTinChi(Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)) Then
                        'Update
                        DuBaoLopTC_DAL.Update_DuBaoLopTinChi_ChuaHoc(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)
                    Else
                        'Insert
                        DuBaoLopTC_DAL.Insert_DuBaoLopTinChi(objDuBaoLopTinChi)
                    End If
                Next
            End If

            If (SV_hoc_lai) Then
            End If

            If (SV_hoc_nganh2) Then
                ' Second-major counts follow the same upsert pattern, using the HocNganh2 update
                ' variant.
                dt = DuBaoLopTC_DAL.TongHop_DuBaoLopTinChi_HocNganh2(ID_lop, ID_dt, Ky_thu)
                For i As Integer = 0 To dt.Rows.Count - 1
                    'Mapping Data
                    objDuBaoLopTinChi = New DuBaoLopTinChi
                    objDuBaoLopTinChi.Hoc_ky = Hoc_ky
                    objDuBaoLopTinChi.Nam_hoc = Nam_hoc
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.ID_mon = dt.Rows(i)("ID_mon")
                    objDuBaoLopTinChi.So_tin_chi = dt.Rows(i)("So_tin_chi")
                    objDuBaoLopTinChi.ID_lop = ID_lop
                    objDuBaoLopTinChi.So_sv_hoc_nganh2 = dt.Rows(i)("So_sv_hoc_nganh2")

                    If (DuBaoLopTC_DAL.CheckExist_DuBaoLopTinChi(Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)) Then
                        'Update
                        DuBaoLopTC_DAL.Update_DuBaoLopTinChi_HocNganh2(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, dt.Rows(i)("ID_mon"), dt.Rows(i)("So_tin_chi"), ID_lop)
                    Else
                        'Insert
                        DuBaoLopTC_DAL.Insert_DuBaoLopTinChi(objDuBaoLopTinChi)
                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the stored forecast rows with ten planning columns added. Tong_so_sv sums only the
    ''' student groups whose flags are true.
    ''' </summary>
    Public Function Load_DuBaoLopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String, ByVal SV_hoc_lan1 As Boolean, ByVal SV_chua_hoc As Boolean, ByVal SV_hoc_lai As Boolean, ByVal SV_hoc_nganh2 As Boolean) As DataTable
        Try
            Dim objDuBaoLopDAL As New DuBaoLopTinChi_DAL
            Dim dt As DataTable = objDuBaoLopDAL.Load_DuBaoLopTinChi(Hoc_ky, Nam_hoc, dsID_lop)

            ' Columns.Add throws DuplicateNameException if the DAL result already has a column
            ' with one of these names.
            dt.Columns.Add("So_tiet", GetType(Integer))
            dt.Columns.Add("Tong_so_sv", GetType(Integer))
            dt.Columns.Add("Ky_hieu_lop", GetType(String))
            dt.Columns.Add("So_tiet_tuan", GetType(Integer))
            dt.Columns.Add("So_lop", GetType(Integer))
            dt.Columns.Add("So_top", GetType(Integer))
            dt.Columns.Add("So_sv_min", GetType(Integer))
            dt.Columns.Add("So_sv_max", GetType(Integer))
            dt.Columns.Add("Cap_tiet_LT", GetType(Integer))
            dt.Columns.Add("Cap_tiet_TH", GetType(Integer))

            For i As Integer = 0 To dt.Rows.Count - 1
                ' Tong_so_sv starts at 0 so the additions below work even when the first-time
                ' group is not selected.
                dt.Rows(i)("Tong_so_sv") = 0
                dt.Rows(i)("Ky_hieu_lop") = dt.Rows(i)("Ky_hieu")
                dt.Rows(i)("So_tiet_tuan") = 0
                ' So_lop starts from the stored So_lop_hc value. Cap_tiet_LT defaults to 1, and
                ' the other planning fields default to 0 for the caller to adjust.
                dt.Rows(i)("So_lop") = dt.Rows(i)("So_lop_hc")
                dt.Rows(i)("So_top") = 0
                dt.Rows(i)("So_sv_min") = 0
                dt.Rows(i)("So_sv_max") = 0
                dt.Rows(i)("Cap_tiet_LT") = 1
                dt.Rows(i)("Cap_tiet_TH") = 0

                ' Total periods are the sum of the four period columns; for example, Ly_thuyet 30,
                ' Thuc_hanh 15, Bai_tap 0 and Bai_tap_lon 0 give So_tiet 45.
                dt.Rows(i)("So_tiet") = dt.Rows(i)("Ly_thuyet") + dt.Rows(i)("Thuc_hanh") + dt.Rows(i)("Bai_tap") + dt.Rows(i)("Bai_tap_lon")
                ' Assignment, not addition, is used here because this is the first group to be
                ' counted. For example, 40 first-time plus 5 not-yet-taken gives 45, and with only
                ' the second flag set the total is 5.
                If (SV_hoc_lan1) Then
                    dt.Rows(i)("Tong_so_sv") = dt.Rows(i)("So_sv_hoc_lan1")
                End If
                If (SV_chua_hoc) Then
                    dt.Rows(i)("Tong_so_sv") += dt.Rows(i)("So_sv_chua_hoc")
                End If
                If (SV_hoc_lai) Then
                    dt.Rows(i)("Tong_so_sv") += dt.Rows(i)("So_sv_hoc_lai")
                End If
                If (SV_hoc_nganh2) Then
                    dt.Rows(i)("Tong_so_sv") += dt.Rows(i)("So_sv_hoc_nganh2")
                End If
            Next

            ' The filter is set on DefaultView only: callers that bind to the view see rows with
            ' students, while dt.Rows still holds every row.
            dt.DefaultView.RowFilter = "Tong_so_sv>0"

            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    'Function dung de Xoa/Cap nhat/Them moi Du bao lop hoc phan
    Public Function Insert_DuBaoLopTinChi(ByVal objDuBaoLopTinChi As DuBaoLopTinChi) As Integer
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.Insert_DuBaoLopTinChi(objDuBaoLopTinChi)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_DuBaoLopTinChi_HocLan1(ByVal objDuBaoLopTinChi As DuBaoLopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_mon As Integer, ByVal So_tin_chi As Integer, ByVal ID_lop As Integer) As Integer
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.Update_DuBaoLopTinChi_HocLan1(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, ID_mon, So_tin_chi, ID_lop)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_DuBaoLopTinChi_HocLai(ByVal objDuBaoLopTinChi As DuBaoLopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_mon As Integer, ByVal So_tin_chi As Integer, ByVal ID_lop As Integer) As Integer
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.Update_DuBaoLopTinChi_HocLai(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, ID_mon, So_tin_chi, ID_lop)

        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_DuBaoLopTinChi_HocNganh2(ByVal objDuBaoLopTinChi As DuBaoLopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_mon As Integer, ByVal So_tin_chi As Integer, ByVal ID_lop As Integer) As Integer
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.Update_DuBaoLopTinChi_HocNganh2(objDuBaoLopTinChi, Hoc_ky, Nam_hoc, ID_mon, So_tin_chi, ID_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The delete is keyed by term, year, subject and credits, with no class id passed.
    ''' </summary>
    Public Function Delete_DuBaoLopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_mon As Integer, ByVal So_tin_chi As Integer) As Integer
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.Delete_DuBaoLopTinChi(Hoc_ky, Nam_hoc, ID_mon, So_tin_chi)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Exposes the same five-part key check that the summary methods use to decide between update
    ''' and insert.
    ''' </summary>
    Public Function CheckExist_tkbDuBaoLopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_mon As Integer, ByVal So_tin_chi As Integer, ByVal ID_lop As Integer) As Boolean
        Try
            Dim objDuBaoLopTinChi_DAL As New DuBaoLopTinChi_DAL

            Return objDuBaoLopTinChi_DAL.CheckExist_DuBaoLopTinChi(Hoc_ky, Nam_hoc, ID_mon, So_tin_chi, ID_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
