Namespace DBManager
    ''' <summary>Credit classes (svLopTinChi) with their registration counts and the cost of running them.</summary>
    Public Class LopTinChi_DAL
        ''' <summary>
        ''' The credit classes of a registration round opened for the chosen programme, faculty, intake, major and
        ''' specialisation (0 on either side = any), with the number of students registered in each.
        ''' </summary>
        Public Function Load_LopSVDangKyTinChi(ByVal Ky_dang_ky As Integer, ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal ID_nganh As Integer, ByVal ID_chuyen_nganh As Integer) As DataTable
            Dim cond As String = ""
            For Each c As String In {"ID_he", "ID_khoa", "Khoa_hoc", "ID_nganh", "ID_chuyen_nganh"}
                cond &= " AND (@" & c & "=0 OR t." & c & "=0 OR t." & c & "=@" & c & ")"
            Next
            Return DBHelper.ExecuteDataTable("SELECT t.ID_lop_tc, mh.Ky_hieu, mh.Ten_mon, mh.So_tin_chi, t.Tong_so_tiet, t.Ten_lop_tc, t.So_sv_min, t.So_sv_max," &
                " (SELECT COUNT(*) FROM svDangKyTinChi d WHERE d.ID_lop_tc=t.ID_lop_tc) AS So_sv_dang_ky, t.Ca_hoc, t.Giao_vien AS Ho_ten, t.Ten_phong, t.Huy_lop, t.Ly_do," &
                " t.Don_gia_tiet, t.So_tien_lop_tin_chi, t.Don_gia_nop_sv" &
                " FROM svLopTinChi t INNER JOIN svMonHoc mh ON mh.ID_mon=t.ID_mon WHERE t.Ky_dang_ky=@Ky_dang_ky" & cond & " ORDER BY mh.Ky_hieu, t.Ten_lop_tc",
                DBHelper.P("@Ky_dang_ky", Ky_dang_ky), DBHelper.P("@ID_he", ID_he), DBHelper.P("@ID_khoa", ID_khoa), DBHelper.P("@Khoa_hoc", Khoa_hoc),
                DBHelper.P("@ID_nganh", ID_nganh), DBHelper.P("@ID_chuyen_nganh", ID_chuyen_nganh))
        End Function

        Public Function Update_SoTienLopTC(ByVal ID_lop_tc As Integer, ByVal Don_gia_tiet As Integer, ByVal So_tien_lop_tin_chi As Integer, ByVal Don_gia_nop_sv As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svLopTinChi SET Don_gia_tiet=@Don_gia_tiet, So_tien_lop_tin_chi=@So_tien_lop_tin_chi, Don_gia_nop_sv=@Don_gia_nop_sv WHERE ID_lop_tc=@ID_lop_tc",
                DBHelper.P("@Don_gia_tiet", Don_gia_tiet), DBHelper.P("@So_tien_lop_tin_chi", So_tien_lop_tin_chi), DBHelper.P("@Don_gia_nop_sv", Don_gia_nop_sv), DBHelper.P("@ID_lop_tc", ID_lop_tc))
        End Function
    End Class
End Namespace
