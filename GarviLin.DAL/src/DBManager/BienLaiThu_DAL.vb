Imports MySqlConnector
Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>Receipts and payment vouchers (svBienLaiThu, svBienLaiThuChiTiet).</summary>
    Partial Public Class BienLaiThu_DAL
        ' Header columns with the student and class names, as the lists and the receipt form read them.
        Private Const SelectBienLai As String =
            "SELECT b.ID_bien_lai, b.ID_sv, b.ID_lop, b.Hoc_ky, b.Nam_hoc, b.Lan_thu, b.Dot_thu, b.Ngay_thu, " &
            "b.So_phieu_header, b.So_phieu, b.Noi_dung, b.So_tien, b.So_tien_chu, b.Ngoai_te, b.Nguoi_thu, b.Ghi_chu, " &
            "b.Thu_chi, b.Gian_thu, b.Loai_thu, b.Nhap_hoc, b.Printed, b.Ma_don_hang, b.Huy_phieu, b.Nguoi_huy, b.Ngay_huy, " &
            "b.Ly_do_huy, b.Duyet_phieu, b.CreateUserName, " &
            "COALESCE(s.Ma_sv,'') AS Ma_sv, COALESCE(s.Ho_ten,'') AS Ho_ten, s.Ngay_sinh, " &
            "COALESCE(s.Gioi_tinh,'') AS Gioi_tinh, COALESCE(l.Ten_lop,'') AS Ten_lop, s.ID_dt " &
            "FROM svBienLaiThu b LEFT JOIN svSinhVien s ON s.ID_sv = b.ID_sv LEFT JOIN svLop l ON l.ID_lop = b.ID_lop "

        Private Const WhereLopNgay As String =
            " WHERE (@lops = '' OR FIND_IN_SET(b.ID_lop, @lops) > 0) AND b.Ngay_thu >= @tu AND b.Ngay_thu < @den "

        Private Shared Function LopNgay(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As MySqlParameter()
            Return {DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", "")), DBHelper.P("@tu", Tu_ngay.Date), DBHelper.P("@den", Den_ngay.Date.AddDays(1))}
        End Function

        Public Function Load_BienLaiThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return DBHelper.ExecuteDataTable(SelectBienLai & WhereLopNgay & " ORDER BY b.Ngay_thu, b.So_phieu_header, b.So_phieu", LopNgay(ID_lop_list, Tu_ngay, Den_ngay))
        End Function

        ''' <summary>Paid amount per receipt and fee item of the receipts in the range (for the KT columns).</summary>
        Public Function Load_BienLaiThuChiTietCacKhoanThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT c.ID_bien_lai, c.ID_thu_chi, SUM(c.So_tien_thuc_nop) AS So_tien " &
                "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai " & WhereLopNgay &
                " GROUP BY c.ID_bien_lai, c.ID_thu_chi", LopNgay(ID_lop_list, Tu_ngay, Den_ngay))
        End Function

        ''' <summary>Totals per programme, fee item and collector.</summary>
        Public Function Load_BienLaiThu_HeKhoanThuNguoiThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT COALESCE(h.Ten_he,'') AS Ten_he, c.ID_thu_chi, COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, b.Nguoi_thu, " &
                "b.Huy_phieu, b.Thu_chi, b.Gian_thu, b.Nhap_hoc, COUNT(DISTINCT b.ID_bien_lai) AS So_phieu, SUM(c.So_tien_thuc_nop) AS So_tien1 " &
                "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai " &
                "LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = c.ID_thu_chi LEFT JOIN svLop l ON l.ID_lop = b.ID_lop LEFT JOIN svHe h ON h.ID_he = l.ID_he " &
                WhereLopNgay & " GROUP BY h.Ten_he, c.ID_thu_chi, t.Ten_thu_chi, b.Nguoi_thu, b.Huy_phieu, b.Thu_chi, b.Gian_thu, b.Nhap_hoc " &
                "ORDER BY h.Ten_he, t.Ten_thu_chi", LopNgay(ID_lop_list, Tu_ngay, Den_ngay))
        End Function

        Public Function Load_BienLaiThu(ByVal ID_bien_lai As Integer) As DataTable
            Return DBHelper.ExecuteDataTable(SelectBienLai & " WHERE b.ID_bien_lai = @id", DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function Load_BienLaiThuChiChiTiet(ByVal ID_bien_lai As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT c.ID_bien_lai_sub, c.ID_bien_lai, c.ID_thu_chi, c.Dot, c.ID_mon, c.Ten_mon, " &
                "CONCAT(COALESCE(t.Ten_thu_chi,''), IF(c.Loai_khoan_nop = 1, N' ngành 2', '')) AS Ten_thu_chi, c.Thieu_thua_ky_truoc, c.So_tien_phai_nop, c.So_tien_mien_giam, c.So_tien_nop_ky, " &
                "c.So_tien_da_nop, c.So_tien_thuc_nop, c.Ghi_chu " &
                "FROM svBienLaiThuChiTiet c LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = c.ID_thu_chi " &
                "WHERE c.ID_bien_lai = @id ORDER BY c.ID_bien_lai_sub", DBHelper.P("@id", ID_bien_lai))
        End Function

        Private Shared Function BienLaiParams(ByVal obj As BienLaiThu) As MySqlParameter()
            Return {DBHelper.P("@ID_sv", obj.ID_sv), DBHelper.P("@ID_lop", obj.ID_lop), DBHelper.P("@Hoc_ky", obj.Hoc_ky),
                DBHelper.P("@Nam_hoc", obj.Nam_hoc), DBHelper.P("@Lan_thu", obj.Lan_thu), DBHelper.P("@Dot_thu", obj.Dot_thu),
                DBHelper.P("@Ngay_thu", obj.Ngay_thu), DBHelper.P("@So_phieu_header", If(obj.So_phieu_header, "")),
                DBHelper.P("@So_phieu", obj.So_phieu), DBHelper.P("@Noi_dung", If(obj.Noi_dung, "")), DBHelper.P("@So_tien", obj.So_tien),
                DBHelper.P("@So_tien_chu", If(obj.So_tien_chu, "")), DBHelper.P("@Ngoai_te", If(obj.Ngoai_te, "VND")),
                DBHelper.P("@Nguoi_thu", If(obj.Nguoi_thu, "")), DBHelper.P("@Ghi_chu", If(obj.Ghi_chu, "")), DBHelper.P("@Thu_chi", obj.Thu_chi),
                DBHelper.P("@Gian_thu", obj.Gian_thu), DBHelper.P("@Loai_thu", obj.Loai_thu), DBHelper.P("@Nhap_hoc", obj.Nhap_hoc),
                DBHelper.P("@Printed", obj.Printed), DBHelper.P("@User", If(obj.Username, ""))}
        End Function

        Public Function Insert_BienLaiThu(ByVal obj As BienLaiThu) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svBienLaiThu (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Lan_thu, Dot_thu, Ngay_thu, So_phieu_header, " &
                "So_phieu, Noi_dung, So_tien, So_tien_chu, Ngoai_te, Nguoi_thu, Ghi_chu, Thu_chi, Gian_thu, Loai_thu, Nhap_hoc, Printed, CreateUserName) " &
                "VALUES (@ID_sv, @ID_lop, @Hoc_ky, @Nam_hoc, @Lan_thu, @Dot_thu, @Ngay_thu, @So_phieu_header, @So_phieu, @Noi_dung, @So_tien, " &
                "@So_tien_chu, @Ngoai_te, @Nguoi_thu, @Ghi_chu, @Thu_chi, @Gian_thu, @Loai_thu, @Nhap_hoc, @Printed, @User)", BienLaiParams(obj))
        End Function

        Public Function Update_BienLaiThu(ByVal obj As BienLaiThu, ByVal ID_bien_lai As Integer) As Integer
            Dim prms As New List(Of MySqlParameter)(BienLaiParams(obj))
            prms.Add(DBHelper.P("@id", ID_bien_lai))
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET ID_sv=@ID_sv, ID_lop=@ID_lop, Hoc_ky=@Hoc_ky, Nam_hoc=@Nam_hoc, Lan_thu=@Lan_thu, " &
                "Dot_thu=@Dot_thu, Ngay_thu=@Ngay_thu, So_phieu_header=@So_phieu_header, So_phieu=@So_phieu, Noi_dung=@Noi_dung, So_tien=@So_tien, " &
                "So_tien_chu=@So_tien_chu, Ngoai_te=@Ngoai_te, Nguoi_thu=@Nguoi_thu, Ghi_chu=@Ghi_chu, Thu_chi=@Thu_chi, Gian_thu=@Gian_thu, " &
                "Loai_thu=@Loai_thu, Nhap_hoc=@Nhap_hoc, Printed=@Printed WHERE ID_bien_lai=@id", prms.ToArray())
        End Function

        Private Shared Function ChiTietParams(ByVal obj As BienLaiThuChiTiet) As List(Of MySqlParameter)
            Return New List(Of MySqlParameter) From {DBHelper.P("@ID_bien_lai", obj.ID_bien_lai), DBHelper.P("@ID_thu_chi", obj.ID_thu_chi),
                DBHelper.P("@Dot", obj.Dot), DBHelper.P("@ID_mon", obj.ID_mon), DBHelper.P("@Ten_mon", If(obj.Ten_mon, "")), DBHelper.P("@Loai_khoan_nop", obj.Loai_khoan_nop), DBHelper.P("@Thieu_thua_ky_truoc", obj.Thieu_thua_ky_truoc), DBHelper.P("@So_tien_phai_nop", obj.So_tien_phai_nop),
                DBHelper.P("@So_tien_mien_giam", obj.So_tien_mien_giam), DBHelper.P("@So_tien_nop_ky", obj.So_tien_nop_ky),
                DBHelper.P("@So_tien_da_nop", obj.So_tien_da_nop), DBHelper.P("@So_tien_thuc_nop", obj.So_tien_thuc_nop), DBHelper.P("@Ghi_chu", If(obj.Ghi_chu, ""))}
        End Function

        Public Function Insert_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, Dot, ID_mon, Ten_mon, Loai_khoan_nop, Thieu_thua_ky_truoc, So_tien_phai_nop, " &
                "So_tien_mien_giam, So_tien_nop_ky, So_tien_da_nop, So_tien_thuc_nop, Ghi_chu) VALUES (@ID_bien_lai, @ID_thu_chi, @Dot, @ID_mon, @Ten_mon, @Loai_khoan_nop, " &
                "@Thieu_thua_ky_truoc, @So_tien_phai_nop, @So_tien_mien_giam, @So_tien_nop_ky, @So_tien_da_nop, @So_tien_thuc_nop, @Ghi_chu)",
                ChiTietParams(obj).ToArray())
        End Function

        Public Function Update_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet, ByVal ID_bien_lai_sub As Integer) As Integer
            Dim prms As List(Of MySqlParameter) = ChiTietParams(obj)
            prms.Add(DBHelper.P("@id", ID_bien_lai_sub))
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThuChiTiet SET ID_bien_lai=@ID_bien_lai, ID_thu_chi=@ID_thu_chi, Dot=@Dot, ID_mon=@ID_mon, Ten_mon=@Ten_mon, " &
                "Thieu_thua_ky_truoc=@Thieu_thua_ky_truoc, So_tien_phai_nop=@So_tien_phai_nop, So_tien_mien_giam=@So_tien_mien_giam, " &
                "So_tien_nop_ky=@So_tien_nop_ky, So_tien_da_nop=@So_tien_da_nop, So_tien_thuc_nop=@So_tien_thuc_nop, Ghi_chu=@Ghi_chu " &
                "WHERE ID_bien_lai_sub=@id", prms.ToArray())
        End Function

        ''' <summary>Marks a receipt cancelled; receipts are never deleted.</summary>
        Public Function Update_BienLaiThu_HuyPhieu(ByVal ID_bien_lai As Integer, ByVal UserName As String, ByVal Ly_do As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET Huy_phieu=1, Nguoi_huy=@u, Ngay_huy=NOW(), Ly_do_huy=@l WHERE ID_bien_lai=@id",
                DBHelper.P("@u", UserName), DBHelper.P("@l", Ly_do), DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function Update_BienLaiThu_DuyetPhieu(ByVal ID_bien_lai As Integer, ByVal Duyet_phieu As Boolean, ByVal UserName As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET Duyet_phieu=@d, Nguoi_duyet=@u, Ngay_duyet=NOW() WHERE ID_bien_lai=@id",
                DBHelper.P("@d", Duyet_phieu), DBHelper.P("@u", UserName), DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function getID_sv(ByVal Ma_sv As String) As Integer
            Dim o As Object = DBHelper.ExecuteScalar("SELECT ID_sv FROM svSinhVien WHERE Ma_sv = @m LIMIT 1", DBHelper.P("@m", If(Ma_sv, "").Trim()))
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Return CInt(o)
        End Function

        Public Function getID_lop(ByVal ID_sv As Integer) As Integer
            Dim o As Object = DBHelper.ExecuteScalar("SELECT ID_lop FROM svSinhVien WHERE ID_sv = @id", DBHelper.P("@id", ID_sv))
            If o Is Nothing OrElse IsDBNull(o) Then Return 0
            Return CInt(o)
        End Function

        Public Function Load_ThongTin_SinhVien(ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT s.ID_sv, s.Ma_sv, COALESCE(s.Ho_ten,'') AS Ho_ten, s.Ngay_sinh, s.ID_lop, COALESCE(l.Ten_lop,'') AS Ten_lop " &
                "FROM svSinhVien s LEFT JOIN svLop l ON l.ID_lop = s.ID_lop WHERE s.ID_sv = @id", DBHelper.P("@id", ID_sv))
        End Function

        Public Function Load_DanhMucLoaiThuChi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi, Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai, Khoan_thu_ktx " &
                "FROM svLoaiThuChi WHERE Thu_chi = 1 ORDER BY Ten_thu_chi")
        End Function

        ''' <summary>True when a live receipt of the student already has a line for this fee item, term, year and instalment.</summary>
        Public Function Check_khoan_thu(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer) As Boolean
            Dim o As Object = DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai " &
                "WHERE b.ID_sv=@sv AND c.ID_thu_chi=@tc AND b.Hoc_ky=@hk AND b.Nam_hoc=@nh AND c.Dot=@dot AND b.Huy_phieu=0 AND b.Thu_chi=1",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot))
            Return CInt(o) > 0
        End Function

        ' What the student has paid (receipts) and been refunded (vouchers) per fee item, term, year,
        ' instalment, course and major (Nganh2 1: lines paying a second-major due), on receipts that are not cancelled.
        Private Const DaNop As String =
            "SELECT b.ID_sv, b.Hoc_ky, b.Nam_hoc, c.Dot, c.ID_thu_chi, c.ID_mon, c.Loai_khoan_nop AS Nganh2, " &
            "SUM(CASE WHEN b.Thu_chi = 1 THEN c.So_tien_thuc_nop ELSE 0 END) AS Da_nop, " &
            "SUM(CASE WHEN b.Thu_chi = 0 THEN c.So_tien_thuc_nop ELSE 0 END) AS Hoan_tra " &
            "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai " &
            "WHERE b.Huy_phieu = 0 AND b.ID_sv = @sv GROUP BY b.ID_sv, b.Hoc_ky, b.Nam_hoc, c.Dot, c.ID_thu_chi, c.ID_mon, c.Loai_khoan_nop"

        ' Amounts due of one student: annual items (less their exemptions), credit tuition, and per-course lines (ID_mon > 0).
        ' Column Nguon: 1 annual (Loai_khoan_nop 1 = second major), 2 credit total, 3 course line.
        Private Const KhoanNop As String =
            "SELECT 1 AS Nguon, k.Loai_khoan_nop AS Nganh2, k.ID_thu_chi, k.Hoc_ky, k.Nam_hoc, k.Dot, 0 AS ID_mon, '' AS Ten_mon, " &
            "k.So_tien AS Phai_nop, LEAST(k.So_tien, ROUND(k.So_tien * IFNULL(m.Phan_tram_mien_giam,0) / 100) + IFNULL(m.So_tien_mien_giam,0)) AS Mien_giam, " &
            "0 AS Bu_kinh_phi FROM svDanhSachKhoanNopNienChe k LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv = k.ID_sv AND m.Hoc_ky = k.Hoc_ky " &
            "AND m.Nam_hoc = k.Nam_hoc AND m.ID_thu_chi = k.ID_thu_chi WHERE k.ID_sv = @sv " &
            "UNION ALL SELECT 2, 0, k.ID_thu_chi, k.Hoc_ky, k.Nam_hoc, k.Dot, 0, '', k.So_tien_phai_nop, k.So_tien_mien_giam, k.So_tien_bu_kinh_phi " &
            "FROM svDanhSachKhoanNopTinChi k WHERE k.ID_sv = @sv " &
            "UNION ALL SELECT 3, m.Chuyen_nganh2, k.ID_thu_chi, m.Hoc_ky, m.Nam_hoc, m.Dot, m.ID_mon, COALESCE(mh.Ten_mon,''), m.So_tien_phai_nop, " &
            "m.So_tien_mien_giam, m.So_tien_bu_kinh_phi FROM svDanhSachKhoanNopTinChiMon m INNER JOIN svDanhSachKhoanNopTinChi k " &
            "ON k.ID_sv = m.ID_sv AND k.Hoc_ky = m.Hoc_ky AND k.Nam_hoc = m.Nam_hoc AND k.Dot = m.Dot " &
            "LEFT JOIN svMonHoc mh ON mh.ID_mon = m.ID_mon WHERE m.ID_sv = @sv"

        ''' <summary>
        ''' Amounts still due of a student for a term, year and instalment, limited to one receipt
        ''' kind (Loai_thu: 0 all, 1 tuition, 2 fees, 3 training fund, 4 courses, 5 first major,
        ''' 6 second major, 7 re-exams, 8 retakes). Kinds 0-3 and 7 take annual items and credit
        ''' totals, 4-6 the per-course lines, 8 annual retake items and retaken courses.
        ''' </summary>
        Public Function Load_KhoanNop_SinhVien(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Loai_thu As Integer) As DataTable
            Dim kind As String
            Select Case Loai_thu
                Case 1 : kind = "k.Nguon IN (1,2) AND t.Hoc_phi = 1"
                Case 2 : kind = "k.Nguon IN (1,2) AND t.Hoc_phi = 0 AND t.Kinh_phi_DT = 0 AND t.Hoc_lai = 0 AND t.Thi_lai = 0"
                Case 3 : kind = "k.Nguon IN (1,2) AND t.Kinh_phi_DT = 1"
                Case 4 : kind = "k.Nguon = 3"
                Case 5 : kind = "k.Nguon = 3 AND k.Nganh2 = 0"
                Case 6 : kind = "k.Nguon IN (1,3) AND k.Nganh2 = 1"
                Case 7 : kind = "k.Nguon IN (1,2) AND t.Thi_lai = 1"
                Case 8 : kind = "(k.Nguon = 1 AND t.Hoc_lai = 1) OR (k.Nguon = 3 AND EXISTS (SELECT 1 FROM svDanhSachKhoanNopTinChiMon x " &
                    "WHERE x.ID_sv = @sv AND x.Hoc_ky = k.Hoc_ky AND x.Nam_hoc = k.Nam_hoc AND x.Dot = k.Dot AND x.ID_mon = k.ID_mon AND x.Hoc_lai = 1))"
                Case Else : kind = "k.Nguon IN (1,2)"
            End Select
            Return DBHelper.ExecuteDataTable("SELECT k.ID_thu_chi, CONCAT(COALESCE(t.Ten_thu_chi,''), IF(k.Nganh2 = 1, N' ngành 2', ''), IF(k.ID_mon > 0, CONCAT(' - ', k.Ten_mon), '')) " &
                "AS Ten_thu_chi, k.Dot, k.ID_mon, k.Ten_mon, k.Nganh2 AS Loai_khoan_nop, 0 AS Thieu_thua_ky_truoc, " &
                "k.Phai_nop AS So_tien_phai_nop, k.Mien_giam AS So_tien_mien_giam, k.Phai_nop - k.Mien_giam AS So_tien_nop_ky, " &
                "COALESCE(d.Da_nop,0) - COALESCE(d.Hoan_tra,0) AS So_tien_da_nop, " &
                "k.Phai_nop - k.Mien_giam - COALESCE(d.Da_nop,0) + COALESCE(d.Hoan_tra,0) AS So_tien_thuc_nop, '' AS Ghi_chu " &
                "FROM (" & KhoanNop & ") k LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = k.ID_thu_chi " &
                "LEFT JOIN (" & DaNop & ") d ON d.Hoc_ky = k.Hoc_ky AND d.Nam_hoc = k.Nam_hoc AND d.Dot = k.Dot AND d.ID_thu_chi = k.ID_thu_chi AND d.ID_mon = k.ID_mon AND d.Nganh2 = k.Nganh2 " &
                "WHERE k.Hoc_ky = @hk AND k.Nam_hoc = @nh AND k.Dot = @dot AND (" & kind & ") " &
                "AND k.Phai_nop - k.Mien_giam - COALESCE(d.Da_nop,0) + COALESCE(d.Hoan_tra,0) > 0 ORDER BY k.Nguon, t.Ten_thu_chi, k.Ten_mon",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot))
        End Function

        ''' <summary>
        ''' A student's dues against payments per fee item (theoKy: also per term and year). Course
        ''' lines are left out: their credit total already counts them.
        ''' </summary>
        Public Function Load_TongHopKhoanThuNop(ByVal ID_sv As Integer, ByVal theoKy As Boolean) As DataTable
            Dim ky As String = If(theoKy, ", u.Hoc_ky, u.Nam_hoc", "")
            Return DBHelper.ExecuteDataTable("SELECT u.ID_thu_chi" & ky & ", COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, COALESCE(t.Khoan_thu_ktx,0) AS Khoan_thu_ktx, " &
                "SUM(u.Phai_nop) AS So_tien_phai_nop, SUM(u.Mien_giam) AS So_tien_mien_giam, SUM(u.Bu_kinh_phi) AS So_tien_bu_kinh_phi, " &
                "SUM(u.Phai_nop - u.Mien_giam) AS So_tien_con_nop, SUM(u.Da_nop) AS So_tien_da_nop, SUM(u.Hoan_tra) AS So_tien_hoan_tra, " &
                "SUM(u.Da_nop - u.Hoan_tra - u.Phai_nop + u.Mien_giam) AS So_tien_thieu_thua FROM (" &
                "SELECT k.ID_thu_chi, k.Hoc_ky, k.Nam_hoc, k.Phai_nop, k.Mien_giam, k.Bu_kinh_phi, 0 AS Da_nop, 0 AS Hoan_tra FROM (" & KhoanNop & ") k WHERE k.Nguon < 3 " &
                "UNION ALL SELECT d.ID_thu_chi, d.Hoc_ky, d.Nam_hoc, 0, 0, 0, d.Da_nop, d.Hoan_tra FROM (" & DaNop & ") d) u " &
                "LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = u.ID_thu_chi GROUP BY u.ID_thu_chi" & ky & ", t.Ten_thu_chi, t.Khoan_thu_ktx " &
                "ORDER BY " & If(theoKy, "u.Nam_hoc, u.Hoc_ky, ", "") & "t.Ten_thu_chi", DBHelper.P("@sv", ID_sv))
        End Function

        ''' <summary>
        ''' Next receipt number of a series: one past the highest number used in it (by this user
        ''' when theoUser), and never below the start number stored for the user, kind and Gian_thu.
        ''' </summary>
        Public Function getSo_phieu_thu(ByVal So_phieu_header As String, ByVal Gian_thu As Integer, ByVal Loai_thu As Integer, ByVal theoUser As Boolean, ByVal UserName As String) As Integer
            Dim maxSo As Object = DBHelper.ExecuteScalar("SELECT MAX(So_phieu) FROM svBienLaiThu WHERE So_phieu_header = @h AND Thu_chi = 1 " &
                "AND (@theo = 0 OR CreateUserName = @u)", DBHelper.P("@h", If(So_phieu_header, "")), DBHelper.P("@theo", If(theoUser, 1, 0)), DBHelper.P("@u", UserName))
            Dim batDau As Object = DBHelper.ExecuteScalar("SELECT MAX(So_phieu_bat_dau) FROM svBienLaiThuSoPhieu WHERE UserName = @u AND Loai_thu = @l AND Gian_thu = @g",
                DBHelper.P("@u", UserName), DBHelper.P("@l", Loai_thu), DBHelper.P("@g", Gian_thu))
            Dim nextSo As Integer = If(maxSo Is Nothing OrElse IsDBNull(maxSo), 0, CInt(maxSo)) + 1
            If Not (batDau Is Nothing OrElse IsDBNull(batDau)) AndAlso CInt(batDau) > nextSo Then nextSo = CInt(batDau)
            Return nextSo
        End Function

        ''' <summary>Series header stored for the user, kind and Gian_thu ("" when none).</summary>
        Public Function getSo_phieu_header(ByVal UserName As String, ByVal Loai_thu As Integer, ByVal Gian_thu As Integer) As String
            Dim o As Object = DBHelper.ExecuteScalar("SELECT So_phieu_header FROM svBienLaiThuSoPhieu WHERE UserName = @u AND Loai_thu = @l AND Gian_thu = @g LIMIT 1",
                DBHelper.P("@u", UserName), DBHelper.P("@l", Loai_thu), DBHelper.P("@g", Gian_thu))
            Return If(o Is Nothing OrElse IsDBNull(o), "", o.ToString())
        End Function

        ''' <summary>Next payment voucher number (vouchers have one series).</summary>
        Public Function getSo_phieu_chi() As Integer
            Return CInt(DBHelper.ExecuteScalar("SELECT COALESCE(MAX(So_phieu), 0) + 1 FROM svBienLaiThu WHERE Thu_chi = 0"))
        End Function

        ''' <summary>A receipt for printing: one row per line, with the header, the student and the fee item's Hoc_phi flag.</summary>
        Public Function Load_BienLaiThu_In(ByVal ID_bien_lai As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT b.ID_bien_lai, b.So_phieu_header, b.So_phieu, CONCAT(b.So_phieu_header, b.So_phieu) AS Ky_hieu_so_phieu, " &
                "DATE_FORMAT(b.Ngay_thu, '%d/%m/%Y') AS Ngay_thu, b.Noi_dung, b.Nguoi_thu, b.Hoc_ky, b.Nam_hoc, b.Ngoai_te, b.Thu_chi, " &
                "COALESCE(s.Ma_sv,'') AS Ma_sv, COALESCE(s.Ho_ten,'') AS Ho_ten, COALESCE(l.Ten_lop,'') AS Ten_lop, " &
                "CONCAT(COALESCE(t.Ten_thu_chi,''), IF(c.Loai_khoan_nop = 1, N' ngành 2', ''), IF(c.Ten_mon <> '', CONCAT(' - ', c.Ten_mon), '')) AS Ten_thu_chi, " &
                "c.So_tien_thuc_nop, COALESCE(t.Hoc_phi,0) AS Hoc_phi " &
                "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai LEFT JOIN svSinhVien s ON s.ID_sv = b.ID_sv " &
                "LEFT JOIN svLop l ON l.ID_lop = b.ID_lop LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = c.ID_thu_chi " &
                "WHERE b.ID_bien_lai = @id ORDER BY c.ID_bien_lai_sub", DBHelper.P("@id", ID_bien_lai))
        End Function
    End Class
End Namespace
