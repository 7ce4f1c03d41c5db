Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Fee summaries: per student, what is due, exempted, paid and refunded, and the balance
    ''' (Thieu_thua &gt; 0 = still owed, &lt; 0 = paid too much). Payments are receipt lines (Thu_chi = 1),
    ''' refunds voucher lines (Thu_chi = 0), both of receipts not cancelled and dated in the range.
    ''' </summary>
    Partial Public Class BienLaiThu_DAL
        ' Payments and refunds per student, term, year and instalment; @items limits the fee items.
        Private Const TH_DaNop As String =
            "SELECT b.ID_sv, b.Hoc_ky, b.Nam_hoc, c.Dot, 0 AS Phai, 0 AS Mien, 0 AS Bu, " &
            "CASE WHEN b.Thu_chi = 1 THEN c.So_tien_thuc_nop ELSE 0 END AS Da, CASE WHEN b.Thu_chi = 0 THEN c.So_tien_thuc_nop ELSE 0 END AS Tra " &
            "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai " &
            "WHERE b.Huy_phieu = 0 AND b.Ngay_thu >= @tu AND b.Ngay_thu < @den AND {0}"

        ' Annual amounts due (less exemptions) and credit totals of the fee items in @ids.
        Private Const TH_KhoanNop As String =
            "SELECT k.ID_sv, k.Hoc_ky, k.Nam_hoc, k.Dot, k.So_tien AS Phai, " &
            "LEAST(k.So_tien, ROUND(k.So_tien * IFNULL(m.Phan_tram_mien_giam,0) / 100) + IFNULL(m.So_tien_mien_giam,0)) AS Mien, 0 AS Bu, 0 AS Da, 0 AS Tra " &
            "FROM svDanhSachKhoanNopNienChe k LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv = k.ID_sv AND m.Hoc_ky = k.Hoc_ky " &
            "AND m.Nam_hoc = k.Nam_hoc AND m.ID_thu_chi = k.ID_thu_chi WHERE FIND_IN_SET(k.ID_thu_chi, @ids) > 0 " &
            "UNION ALL SELECT k.ID_sv, k.Hoc_ky, k.Nam_hoc, k.Dot, k.So_tien_phai_nop, k.So_tien_mien_giam, k.So_tien_bu_kinh_phi, 0, 0 " &
            "FROM svDanhSachKhoanNopTinChi k WHERE FIND_IN_SET(k.ID_thu_chi, @ids) > 0"

        ' 1 = the chosen term (and instalment, @dot 0 = all), 0 = an earlier term, NULL = later.
        Private Const TH_Ky As String =
            "CASE WHEN u.Nam_hoc = @nh AND u.Hoc_ky = @hk AND (@dot = 0 OR u.Dot = @dot) THEN 1 " &
            "WHEN u.Nam_hoc < @nh OR (u.Nam_hoc = @nh AND u.Hoc_ky < @hk) THEN 0 END"

        ''' <summary>
        ''' One row per student of the classes in @lops (and programme @he, 0 = any) from the rows of
        ''' source (ID_sv, Hoc_ky, Nam_hoc, Dot, Phai, Mien, Bu, Da, Tra); ky = the term expression
        ''' (rows where it is NULL are left out); theoKy adds the balance brought forward and the final one.
        ''' </summary>
        Private Shared Function TongHop(ByVal source As String, ByVal ky As String, ByVal theoKy As Boolean, ByVal where As String, ByVal ParamArray ps() As MySqlParameter) As DataTable
            Dim truoc As String = If(theoKy, "SUM(CASE WHEN v.Ky = 0 THEN v.Phai - v.Mien - v.Da + v.Tra ELSE 0 END) AS Thieu_thua_ky_truoc, ", "")
            Dim cuoi As String = If(theoKy, ", SUM(v.Phai - v.Mien - v.Da + v.Tra) AS Thieu_thua_cuoi_cung", "")
            Return DBHelper.ExecuteDataTable("SELECT s.ID_sv, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, l.Ten_lop, s.Thoi_hoc, s.Dienthoai_canhan, " & truoc &
                "SUM(CASE WHEN v.Ky = 1 THEN v.Phai ELSE 0 END) AS So_tien_phai_nop, SUM(CASE WHEN v.Ky = 1 THEN v.Mien ELSE 0 END) AS So_tien_mien_giam, " &
                "SUM(CASE WHEN v.Ky = 1 THEN v.Bu ELSE 0 END) AS So_tien_bu_kinh_phi, SUM(CASE WHEN v.Ky = 1 THEN v.Phai - v.Mien ELSE 0 END) AS so_tien_nop, " &
                "SUM(CASE WHEN v.Ky = 1 THEN v.Da ELSE 0 END) AS So_tien_da_nop, SUM(CASE WHEN v.Ky = 1 THEN v.Tra ELSE 0 END) AS So_tien_tra_lai, " &
                "SUM(CASE WHEN v.Ky = 1 THEN v.Phai - v.Mien - v.Da + v.Tra ELSE 0 END) AS Thieu_thua" & cuoi &
                " FROM (SELECT u.*, " & ky & " AS Ky FROM (" & source & ") u) v INNER JOIN svSinhVien s ON s.ID_sv = v.ID_sv " &
                "LEFT JOIN svLop l ON l.ID_lop = s.ID_lop WHERE v.Ky IS NOT NULL AND FIND_IN_SET(s.ID_lop, @lops) > 0 " & where &
                " GROUP BY s.ID_sv, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, l.Ten_lop, s.Thoi_hoc, s.Dienthoai_canhan ORDER BY l.Ten_lop, s.Ma_sv", ps)
        End Function

        Private Shared Function Ngay(ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As MySqlParameter()
            Return {DBHelper.P("@tu", Tu_ngay.Date), DBHelper.P("@den", If(Den_ngay.Date >= Date.MaxValue.Date, Den_ngay.Date, Den_ngay.Date.AddDays(1)))}
        End Function

        Private Shared Function Lops(ByVal ID_lop_list As String) As MySqlParameter
            Return DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", ""))
        End Function

        Public Function TongHop_No_LePhi_TrongKy(ByVal ID_he As Integer, ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Dim d() As MySqlParameter = Ngay(Tu_ngay, Den_ngay)
            Return TongHop(TH_KhoanNop & " UNION ALL " & String.Format(TH_DaNop, "FIND_IN_SET(c.ID_thu_chi, @ids) > 0"), TH_Ky, True,
                "AND (@he = 0 OR l.ID_he = @he)", Lops(ID_lop_list), DBHelper.P("@he", ID_he), DBHelper.P("@ids", ID_thu_chi_list.Replace(" ", "")),
                DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot), d(0), d(1))
        End Function

        Public Function TongHop_No_LePhi_ToanKhoa(ByVal ID_lop_list As String, ByVal ID_thu_chi_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Dim d() As MySqlParameter = Ngay(Tu_ngay, Den_ngay)
            Return TongHop(TH_KhoanNop & " UNION ALL " & String.Format(TH_DaNop, "FIND_IN_SET(c.ID_thu_chi, @ids) > 0"), "1", False, "",
                Lops(ID_lop_list), DBHelper.P("@ids", ID_thu_chi_list.Replace(" ", "")), d(0), d(1))
        End Function

        ''' <summary>
        ''' Credit tuition of a term: the credit totals, paid by lines of tuition items (Hoc_phi).
        ''' Hoc_lai 1: only students with a retaken course in the term; Loai_sv 0: only those with first-major
        ''' credits, 1: only those with second-major credits, -1: all.
        ''' </summary>
        Public Function TongHop_No_HocPhi_TinChi_TrongKy(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal Hoc_lai As Integer, ByVal Loai_sv As Integer) As DataTable
            Dim d() As MySqlParameter = Ngay(Tu_ngay, Den_ngay)
            Dim source As String = "SELECT k.ID_sv, k.Hoc_ky, k.Nam_hoc, k.Dot, k.So_tien_phai_nop AS Phai, k.So_tien_mien_giam AS Mien, k.So_tien_bu_kinh_phi AS Bu, 0 AS Da, 0 AS Tra " &
                "FROM svDanhSachKhoanNopTinChi k UNION ALL " &
                String.Format(TH_DaNop, "EXISTS (SELECT 1 FROM svLoaiThuChi t WHERE t.ID_thu_chi = c.ID_thu_chi AND t.Hoc_phi = 1)")
            Dim where As String = "AND (@hl <> 1 OR EXISTS (SELECT 1 FROM svDanhSachKhoanNopTinChiMon x WHERE x.ID_sv = s.ID_sv AND x.Hoc_ky = @hk AND x.Nam_hoc = @nh AND x.Dot = @dot AND x.Hoc_lai = 1)) " &
                "AND (@lsv = -1 OR EXISTS (SELECT 1 FROM svDanhSachKhoanNopTinChi x WHERE x.ID_sv = s.ID_sv AND x.Hoc_ky = @hk AND x.Nam_hoc = @nh AND x.Dot = @dot " &
                "AND CASE WHEN @lsv = 1 THEN x.So_tc_hoc_di_nganh2 + x.So_tc_hoc_lai_nganh2 ELSE x.So_tc_hoc_di + x.So_tc_hoc_lai END > 0))"
            Return TongHop(source, TH_Ky, True, where, Lops(ID_lop_list), DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot),
                DBHelper.P("@hl", Hoc_lai), DBHelper.P("@lsv", Loai_sv), d(0), d(1))
        End Function

        ''' <summary>
        ''' One row per course line of a term and instalment (retakes, improvement, make-up and regular
        ''' courses alike), with what was paid for that course (net of refunds) and the flags (0/1) Hoc_lai,
        ''' Nganh2 (= Chuyen_nganh2, second major) and Ngoai_gio (out of hours, from the registration).
        ''' </summary>
        Public Function TongHop_No_HocPhi_MonTinChi_TrongKy(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Dim d() As MySqlParameter = Ngay(Tu_ngay, Den_ngay)
            Return DBHelper.ExecuteDataTable("SELECT s.ID_sv, s.Ma_sv, s.Ho_ten, l.Ten_lop, s.Thoi_hoc, s.Dienthoai_canhan, mh.Ky_hieu, mh.Ten_mon, " &
                "m.So_tien_phai_nop, m.So_tien_mien_giam, m.So_tien_con_nop, m.So_tien_bu_kinh_phi, COALESCE(p.Da_nop, 0) AS So_tien_da_nop, " &
                "m.So_tien_con_nop - COALESCE(p.Da_nop, 0) AS Thieu_thua, m.Hoc_lai + 0 AS Hoc_lai, m.Chuyen_nganh2 + 0 AS Nganh2, m.Chuyen_nganh2 + 0 AS Chuyen_nganh2, " &
                "COALESCE((SELECT MAX(g.Ngoai_gio + 0) FROM svDangKyTinChi g WHERE g.ID_sv = m.ID_sv AND g.Hoc_ky = m.Hoc_ky AND g.Nam_hoc = m.Nam_hoc " &
                "AND g.Dot = m.Dot AND g.ID_mon = m.ID_mon), 0) AS Ngoai_gio " &
                "FROM svDanhSachKhoanNopTinChiMon m INNER JOIN svSinhVien s ON s.ID_sv = m.ID_sv LEFT JOIN svLop l ON l.ID_lop = s.ID_lop " &
                "LEFT JOIN svMonHoc mh ON mh.ID_mon = m.ID_mon LEFT JOIN (SELECT b.ID_sv, c.ID_mon, c.Loai_khoan_nop, " &
                "SUM(CASE WHEN b.Thu_chi = 1 THEN c.So_tien_thuc_nop ELSE -c.So_tien_thuc_nop END) AS Da_nop FROM svBienLaiThuChiTiet c " &
                "INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai WHERE b.Huy_phieu = 0 AND c.ID_mon > 0 AND b.Hoc_ky = @hk AND b.Nam_hoc = @nh " &
                "AND c.Dot = @dot AND b.Ngay_thu >= @tu AND b.Ngay_thu < @den GROUP BY b.ID_sv, c.ID_mon, c.Loai_khoan_nop) p ON p.ID_sv = m.ID_sv AND p.ID_mon = m.ID_mon AND p.Loai_khoan_nop = m.Chuyen_nganh2 " &
                "WHERE m.Hoc_ky = @hk AND m.Nam_hoc = @nh AND m.Dot = @dot AND FIND_IN_SET(s.ID_lop, @lops) > 0 ORDER BY l.Ten_lop, s.Ma_sv, mh.Ky_hieu",
                Lops(ID_lop_list), DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot), d(0), d(1))
        End Function

        ''' <summary>Fee items that are neither tuition, training fund, retake nor re-exam (the "lệ phí").</summary>
        Public Function Load_DanhMucLoaiThuChiLePhi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi, Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai, Khoan_thu_ktx " &
                "FROM svLoaiThuChi WHERE Thu_chi = 1 AND Hoc_phi = 0 AND Kinh_phi_DT = 0 AND Hoc_lai = 0 AND Thi_lai = 0 ORDER BY Ten_thu_chi")
        End Function
    End Class
End Namespace
