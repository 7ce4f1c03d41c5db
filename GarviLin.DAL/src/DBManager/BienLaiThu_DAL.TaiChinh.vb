Namespace DBManager
    ''' <summary>A student's financial record and the support given (frmThongTinTaiChinhSinhVien and its support dialog).</summary>
    Partial Public Class BienLaiThu_DAL
        ''' <summary>Amounts due of the student per fee item and term (annual items and credit totals), with exemptions and tuition support.</summary>
        Public Function Load_DanhsachKhoanThu_All(ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT k.ID_thu_chi, k.Hoc_ky, k.Nam_hoc, COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, COALESCE(t.Khoan_thu_ktx,0) AS Khoan_thu_ktx, " &
                "SUM(k.Phai_nop) AS So_tien_phai_nop, SUM(k.Mien_giam) AS So_tien_mien_giam, SUM(k.Bu_kinh_phi) AS So_tien_bu_kinh_phi, " &
                "SUM(k.Phai_nop - k.Mien_giam) AS So_tien_con_nop FROM (" & KhoanNop & ") k LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = k.ID_thu_chi " &
                "WHERE k.Nguon < 3 GROUP BY k.ID_thu_chi, k.Hoc_ky, k.Nam_hoc, t.Ten_thu_chi, t.Khoan_thu_ktx ORDER BY k.Nam_hoc, k.Hoc_ky, t.Ten_thu_chi",
                DBHelper.P("@sv", ID_sv))
        End Function

        ''' <summary>Lines of the student's receipts and payment vouchers that are not cancelled; Thu = receipt (Thu_chi).</summary>
        Public Function Load_BienLaiThu_SinhVien_List(ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT b.ID_bien_lai, b.Hoc_ky, b.Nam_hoc, b.So_phieu_header, b.So_phieu, b.Ngay_thu, b.Nguoi_thu, " &
                "CASE WHEN c.Ten_mon <> '' THEN CONCAT(COALESCE(t.Ten_thu_chi,''), ' - ', c.Ten_mon) ELSE COALESCE(t.Ten_thu_chi,'') END AS Ten_thu_chi, " &
                "c.So_tien_thuc_nop, b.Thu_chi AS Thu, COALESCE(t.Khoan_thu_ktx,0) AS Khoan_thu_ktx " &
                "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = c.ID_thu_chi " &
                "WHERE b.ID_sv = @sv AND b.Huy_phieu = 0 ORDER BY b.Ngay_thu, b.So_phieu_header, b.So_phieu, c.ID_bien_lai_sub", DBHelper.P("@sv", ID_sv))
        End Function

        ' Tuition support: the top-up (So_tien_bu_kinh_phi) of the credit amounts due, with the credits of the
        ' supported courses (all credits studied when the course lines are not kept).
        Private Const HoTroHP As String =
            "SELECT k.ID_sv, k.Hoc_ky, k.Nam_hoc, k.ID_thu_chi, k.So_tien_bu_kinh_phi AS So_tien, " &
            "COALESCE((SELECT SUM(m.So_tin_chi) FROM svDanhSachKhoanNopTinChiMon m WHERE m.ID_sv = k.ID_sv AND m.Hoc_ky = k.Hoc_ky " &
            "AND m.Nam_hoc = k.Nam_hoc AND m.Dot = k.Dot AND m.So_tien_bu_kinh_phi > 0), k.So_tc_hoc_di) AS So_tin_chi_ho_tro " &
            "FROM svDanhSachKhoanNopTinChi k WHERE k.So_tien_bu_kinh_phi > 0"

        Public Function Load_HoTroHP_SinhVien(ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT h.Hoc_ky, h.Nam_hoc, h.So_tin_chi_ho_tro, COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, h.So_tien " &
                "FROM (" & HoTroHP & " AND k.ID_sv = @sv) h LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = h.ID_thu_chi ORDER BY h.Nam_hoc, h.Hoc_ky",
                DBHelper.P("@sv", ID_sv))
        End Function

        ''' <summary>Living-cost support given to the student, one row per month.</summary>
        Public Function Load_HoTroSHP_SinhVien(ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT h.Thang, h.Hoc_ky, h.Nam_hoc, N'Hỗ trợ sinh hoạt phí' AS Ten_thu_chi, h.So_tien_sinh_hoat_phi AS So_tien " &
                "FROM svDanhSachHoTroSinhHoatPhi h WHERE h.ID_sv = @sv ORDER BY h.Nam_hoc, h.Hoc_ky, h.Thang", DBHelper.P("@sv", ID_sv))
        End Function

        ''' <summary>Tuition and living-cost support per student of the classes for the term; only students given some.</summary>
        Public Function Load_TongHopThongTinHoTro(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT s.ID_sv, s.Ma_sv, s.Ho_ten, COALESCE(l.Ten_lop,'') AS Ten_lop, " &
                "COALESCE(hp.So_tin_chi,0) AS So_tin_chi_ho_tro, COALESCE(hp.So_tien,0) AS So_tien_ho_tro_hoc_phi, " &
                "COALESCE(shp.So_thang,0) AS So_thang_ho_tro, COALESCE(shp.So_tien,0) AS So_tien_ho_tro_sinh_hoat_phi, " &
                "COALESCE(hp.So_tien,0) + COALESCE(shp.So_tien,0) AS So_tien_ho_tro " &
                "FROM svSinhVien s LEFT JOIN svLop l ON l.ID_lop = s.ID_lop " &
                "LEFT JOIN (SELECT h.ID_sv, SUM(h.So_tin_chi_ho_tro) AS So_tin_chi, SUM(h.So_tien) AS So_tien FROM (" & HoTroHP & ") h " &
                "WHERE h.Hoc_ky = @hk AND h.Nam_hoc = @nh GROUP BY h.ID_sv) hp ON hp.ID_sv = s.ID_sv " &
                "LEFT JOIN (SELECT ID_sv, COUNT(*) AS So_thang, SUM(So_tien_sinh_hoat_phi) AS So_tien FROM svDanhSachHoTroSinhHoatPhi " &
                "WHERE Hoc_ky = @hk AND Nam_hoc = @nh GROUP BY ID_sv) shp ON shp.ID_sv = s.ID_sv " &
                "WHERE FIND_IN_SET(COALESCE(s.ID_lop,0), @lops) > 0 AND (hp.ID_sv IS NOT NULL OR shp.ID_sv IS NOT NULL) ORDER BY l.Ten_lop, s.Ma_sv",
                DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", "")))
        End Function
    End Class
End Namespace
