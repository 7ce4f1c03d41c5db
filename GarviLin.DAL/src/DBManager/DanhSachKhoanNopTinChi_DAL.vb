Namespace DBManager
    ''' <summary>
    ''' Credit-system amounts due (svDanhSachKhoanNopTinChi, per-course lines svDanhSachKhoanNopTinChiMon) and the
    ''' course registrations (svDangKyTinChi) they are priced from. Only approved registrations that are no re-exam
    ''' are charged; the pricing itself is DanhSachKhoanNopTinChi_BLL's.
    ''' </summary>
    Public Class DanhSachKhoanNopTinChi_DAL
        Private Const KEY As String = "Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc AND Dot=@Dot AND ID_sv=@ID_sv"
        Private Const CHARGED As String = "d.Da_duyet=1 AND d.Thi_lai=0"
        ''' <summary>The student's fee category for the registration: that of the second major for a second-major course.</summary>
        Private Const DOI_TUONG As String = "IFNULL(IF(d.Chuyen_nganh2=1, dt.ID_doi_tuong_hoc_phi_nganh2, dt.ID_doi_tuong_hoc_phi),0)"
        ''' <summary>The programme of the rates: the one chosen, else (0, "Tất cả") that of the student's class.</summary>
        Private Const HE As String = "IF(@ID_he=0, l.ID_he, @ID_he)"

        Private Shared Function KeyParams(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As MySqlConnector.MySqlParameter()
            Return {DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot), DBHelper.P("@ID_sv", ID_sv)}
        End Function

        Public Function Load_DanhMucLoaiThuChi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi FROM svLoaiThuChi WHERE Thu_chi=1 AND Hoc_phi=1 ORDER BY ID_thu_chi")
        End Function

        ''' <summary>Per student of the classes: credits registered for the term and round, and the approved courses as text.</summary>
        Public Function DanhSachKhoanNopTinChiTongHopDangKy_Load_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String) As DataTable
            Dim sql As String = "SELECT " & SinhVienCols & ", dt.ID_doi_tuong_hoc_phi, dm.Ten_doi_tuong_hoc_phi, '' AS Ten_loai_chi_tieu," &
                " SUM(CASE WHEN " & CHARGED & " AND d.Hoc_lai=0 AND d.Chuyen_nganh2=0 THEN mh.So_tin_chi ELSE 0 END) AS So_tin_chi_hoc_di," &
                " SUM(CASE WHEN " & CHARGED & " AND d.Hoc_lai=1 AND d.Chuyen_nganh2=0 THEN mh.So_tin_chi ELSE 0 END) AS So_tin_chi_hoc_lai," &
                " SUM(CASE WHEN " & CHARGED & " THEN mh.So_tin_chi ELSE 0 END) AS So_tin_chi," &
                " SUM(CASE WHEN d.Da_duyet=0 THEN mh.So_tin_chi ELSE 0 END) AS So_tin_chi_chua_duyet," &
                " IFNULL(GROUP_CONCAT(CASE WHEN " & CHARGED & " THEN mh.Ky_hieu END ORDER BY mh.Ky_hieu SEPARATOR ', '),'') AS Mon_dang_ky" &
                " FROM svDangKyTinChi d INNER JOIN svMonHoc mh ON mh.ID_mon=d.ID_mon" &
                " INNER JOIN svSinhVien s ON s.ID_sv=d.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi dt ON dt.ID_sv=s.ID_sv AND dt.Hoc_ky=d.Hoc_ky AND dt.Nam_hoc=d.Nam_hoc" &
                " LEFT JOIN svDoiTuongHocPhi dm ON dm.ID_doi_tuong_hoc_phi=dt.ID_doi_tuong_hoc_phi" &
                " WHERE d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc AND d.Dot=@Dot AND s.ID_lop IN (" & Ids(dsID_lop) & ")" &
                " GROUP BY s.ID_sv, s.ID_lop, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, l.Ten_lop, dt.ID_doi_tuong_hoc_phi, dm.Ten_doi_tuong_hoc_phi ORDER BY s.Ma_sv"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot))
        End Function

        ''' <summary>The saved amounts due of the classes' students; Phan_tram_mien_giam is the student's exemption for the item.</summary>
        Public Function Load_DanhSachKhoanNopTinChi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String) As DataTable
            Dim sql As String = "SELECT " & SinhVienCols & ", k.ID_doi_tuong_hoc_phi, dm.Ten_doi_tuong_hoc_phi, '' AS Ten_loai_chi_tieu, '' AS Ten_loai_chi_tieu1," &
                " k.So_tc_hoc_di AS So_tin_chi_hoc_di, k.So_tc_hoc_lai AS So_tin_chi_hoc_lai, k.So_tc_hoc_di_nganh2 AS So_tin_chi_hoc_di_nganh2, k.So_tc_hoc_lai_nganh2 AS So_tin_chi_hoc_lai_nganh2," &
                " k.So_tien_hoc_di, k.So_tien_hoc_lai, k.So_tien_hoc_di_nganh2, k.So_tien_hoc_lai_nganh2," &
                " k.So_tien_phai_nop, IFNULL(m.Phan_tram_mien_giam,0) AS Phan_tram_mien_giam, k.So_tien_mien_giam, k.So_tien_bu_kinh_phi, k.So_tien_con_nop," &
                " k.ID_thu_chi, k.Mon_dang_ky, k.Ngay_cap_nhat" &
                " FROM svDanhSachKhoanNopTinChi k INNER JOIN svSinhVien s ON s.ID_sv=k.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDoiTuongHocPhi dm ON dm.ID_doi_tuong_hoc_phi=k.ID_doi_tuong_hoc_phi" &
                " LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv=k.ID_sv AND m.Hoc_ky=k.Hoc_ky AND m.Nam_hoc=k.Nam_hoc AND m.ID_thu_chi=k.ID_thu_chi" &
                " WHERE k.Hoc_ky=@Hoc_ky AND k.Nam_hoc=@Nam_hoc AND k.Dot=@Dot AND s.ID_lop IN (" & Ids(dsID_lop) & ") ORDER BY s.Ma_sv"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot))
        End Function

        ''' <summary>
        ''' One row per charged registration of the classes' students, with what pricing needs: the course's own
        ''' rate (MucHocPhiTinChiHocPhan, NULL when none), the rate of the student's fee category for a second major
        ''' / retake (MucHocPhiTinChi; intake year and out-of-hours only when those parameters are on, else the
        ''' rows with 0) and the student's exemption for the item.
        ''' </summary>
        Public Function Load_DangKyTinhHocPhi(ByVal ID_he As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String, ByVal ID_thu_chi As Integer, ByVal Hoc_phi_Khoa_hoc As Boolean, ByVal Hoc_phi_Ngoai_gio As Boolean) As DataTable
            Dim sql As String = "SELECT d.ID_sv, d.ID_mon, d.Hoc_lai, d.Chuyen_nganh2, mh.So_tin_chi, mh.Ky_hieu," &
                " hp.So_tien AS Don_gia_hoc_phan, r.So_tien AS Don_gia_muc, IFNULL(r.Bu_kinh_phi,0) AS Bu_kinh_phi, IFNULL(r.Tinh_chat,'') AS Tinh_chat," &
                " IFNULL(m.Phan_tram_mien_giam,0) AS Phan_tram_mien_giam, IFNULL(m.So_tien_mien_giam,0) AS Tien_mien_giam" &
                " FROM svDangKyTinChi d INNER JOIN svMonHoc mh ON mh.ID_mon=d.ID_mon" &
                " INNER JOIN svSinhVien s ON s.ID_sv=d.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi dt ON dt.ID_sv=s.ID_sv AND dt.Hoc_ky=d.Hoc_ky AND dt.Nam_hoc=d.Nam_hoc" &
                " LEFT JOIN svMucHocPhiTinChiHocPhan hp ON hp.Hoc_ky=d.Hoc_ky AND hp.Nam_hoc=d.Nam_hoc AND hp.Dot=d.Dot AND hp.ID_he=" & HE &
                "   AND hp.ID_doi_tuong_hoc_phi=" & DOI_TUONG & " AND hp.ID_mon=d.ID_mon" &
                " LEFT JOIN svMucHocPhiTinChi r ON r.Hoc_ky=d.Hoc_ky AND r.Nam_hoc=d.Nam_hoc AND r.Dot=d.Dot AND r.ID_he=" & HE &
                "   AND r.ID_doi_tuong_hoc_phi=" & DOI_TUONG & " AND r.Nganh2=d.Chuyen_nganh2 AND r.Hoc_lai=d.Hoc_lai" &
                "   AND r.Ngoai_gio=IF(@NgoaiGio, d.Ngoai_gio, 0) AND r.Khoa_hoc=IF(@KhoaHoc, l.Khoa_hoc, 0)" &
                " LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv=d.ID_sv AND m.Hoc_ky=d.Hoc_ky AND m.Nam_hoc=d.Nam_hoc AND m.ID_thu_chi=@ID_thu_chi" &
                " WHERE " & CHARGED & " AND d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc AND d.Dot=@Dot AND s.ID_lop IN (" & Ids(dsID_lop) & ")" &
                " ORDER BY d.ID_sv, mh.Ky_hieu"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@ID_he", ID_he), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot),
                DBHelper.P("@ID_thu_chi", ID_thu_chi), DBHelper.P("@KhoaHoc", Hoc_phi_Khoa_hoc), DBHelper.P("@NgoaiGio", Hoc_phi_Ngoai_gio))
        End Function

        ''' <summary>A student's registrations of the term and round, as the registration dialog shows them.</summary>
        Public Function Load_DanhSachKhoanNopTinChiMonDangKy(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT mh.Ky_hieu, mh.Ten_mon, mh.So_tin_chi, mh.He_so, d.Hoc_lai, d.Chuyen_nganh2, d.Ngoai_gio, l.Khoa_hoc, l.Khoa_hoc AS Khoa_hoc2," &
                " IFNULL(dm.Ten_doi_tuong_hoc_phi,'') AS Ten_doi_tuong_hoc_phi, IFNULL(dm2.Ten_doi_tuong_hoc_phi,'') AS Ten_doi_tuong_hoc_phi_nganh2" &
                " FROM svDangKyTinChi d INNER JOIN svMonHoc mh ON mh.ID_mon=d.ID_mon INNER JOIN svSinhVien s ON s.ID_sv=d.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi dt ON dt.ID_sv=s.ID_sv AND dt.Hoc_ky=d.Hoc_ky AND dt.Nam_hoc=d.Nam_hoc" &
                " LEFT JOIN svDoiTuongHocPhi dm ON dm.ID_doi_tuong_hoc_phi=dt.ID_doi_tuong_hoc_phi" &
                " LEFT JOIN svDoiTuongHocPhi dm2 ON dm2.ID_doi_tuong_hoc_phi=dt.ID_doi_tuong_hoc_phi_nganh2" &
                " WHERE d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc AND d.Dot=@Dot AND d.ID_sv=@ID_sv ORDER BY mh.Ky_hieu", KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))
        End Function

        ''' <summary>The priced course lines saved for a student.</summary>
        Public Function Load_DanhSachKhoanNopTinChiMonThu(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT mh.Ky_hieu, mh.Ten_mon, c.So_tin_chi, mh.He_so, c.Hoc_lai, c.Chuyen_nganh2, c.Don_gia, c.So_tien_phai_nop, c.So_tien_mien_giam," &
                " c.So_tien_con_nop, c.So_tien_bu_kinh_phi, c.Tinh_chat FROM svDanhSachKhoanNopTinChiMon c INNER JOIN svMonHoc mh ON mh.ID_mon=c.ID_mon" &
                " WHERE c.Hoc_ky=@Hoc_ky AND c.Nam_hoc=@Nam_hoc AND c.Dot=@Dot AND c.ID_sv=@ID_sv ORDER BY mh.Ky_hieu", KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))
        End Function

        Public Function Insert_DanhSachKhoanNopTinChiMon(ByVal o As Entity.Entity.DanhSachKhoanNopTinChiMon) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svDanhSachKhoanNopTinChiMon (ID_sv, Hoc_ky, Nam_hoc, Dot, ID_mon, Hoc_lai, Chuyen_nganh2, So_tin_chi, Don_gia," &
                " So_tien_phai_nop, So_tien_mien_giam, So_tien_con_nop, So_tien_bu_kinh_phi, Tinh_chat) VALUES (@ID_sv, @Hoc_ky, @Nam_hoc, @Dot, @ID_mon, @Hoc_lai," &
                " @Chuyen_nganh2, @So_tin_chi, @Don_gia, @So_tien_phai_nop, @So_tien_mien_giam, @So_tien_con_nop, @So_tien_bu_kinh_phi, @Tinh_chat)",
                DBHelper.P("@ID_sv", o.ID_sv), DBHelper.P("@Hoc_ky", o.Hoc_ky), DBHelper.P("@Nam_hoc", o.Nam_hoc), DBHelper.P("@Dot", o.Dot), DBHelper.P("@ID_mon", o.ID_mon),
                DBHelper.P("@Hoc_lai", o.Hoc_lai), DBHelper.P("@Chuyen_nganh2", o.Chuyen_nganh2), DBHelper.P("@So_tin_chi", o.So_tin_chi), DBHelper.P("@Don_gia", o.Don_gia),
                DBHelper.P("@So_tien_phai_nop", o.So_tien_phai_nop), DBHelper.P("@So_tien_mien_giam", o.So_tien_mien_giam), DBHelper.P("@So_tien_con_nop", o.So_tien_con_nop),
                DBHelper.P("@So_tien_bu_kinh_phi", o.So_tien_bu_kinh_phi), DBHelper.P("@Tinh_chat", If(o.Tinh_chat, "")))
        End Function

        Public Function Delete_DanhSachKhoanNopTinChiMon(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachKhoanNopTinChiMon WHERE " & KEY, KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))
        End Function

        Public Function CheckExist_DanhSachKhoanNopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svDanhSachKhoanNopTinChi WHERE " & KEY, KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))) > 0
        End Function

        Private Shared Function ValueParams(ByVal o As Entity.Entity.DanhSachKhoanNopTinChi) As List(Of MySqlConnector.MySqlParameter)
            Return New List(Of MySqlConnector.MySqlParameter) From {
                DBHelper.P("@ID_lop", o.ID_lop), DBHelper.P("@ID_doi_tuong_hoc_phi", o.ID_doi_tuong_hoc_phi), DBHelper.P("@ID_thu_chi", o.ID_thu_chi),
                DBHelper.P("@So_tc_hoc_di", o.So_tc_hoc_di), DBHelper.P("@So_tc_hoc_lai", o.So_tc_hoc_lai), DBHelper.P("@So_tc_hoc_di_nganh2", o.So_tc_hoc_di_nganh2),
                DBHelper.P("@So_tc_hoc_lai_nganh2", o.So_tc_hoc_lai_nganh2), DBHelper.P("@So_tien_hoc_di", o.So_tien_hoc_di), DBHelper.P("@So_tien_hoc_lai", o.So_tien_hoc_lai),
                DBHelper.P("@So_tien_hoc_di_nganh2", o.So_tien_hoc_di_nganh2), DBHelper.P("@So_tien_hoc_lai_nganh2", o.So_tien_hoc_lai_nganh2),
                DBHelper.P("@So_tien_phai_nop", o.So_tien_phai_nop), DBHelper.P("@So_tien_mien_giam", o.So_tien_mien_giam), DBHelper.P("@So_tien_con_nop", o.So_tien_con_nop),
                DBHelper.P("@So_tien_bu_kinh_phi", o.So_tien_bu_kinh_phi), DBHelper.P("@Mon_dang_ky", If(o.Mon_dang_ky, "")), DBHelper.P("@Ngay_cap_nhat", o.Ngay_cap_nhat)}
        End Function

        Private Const VALUE_COLS As String = "ID_lop=@ID_lop, ID_doi_tuong_hoc_phi=@ID_doi_tuong_hoc_phi, ID_thu_chi=@ID_thu_chi, So_tc_hoc_di=@So_tc_hoc_di," &
            " So_tc_hoc_lai=@So_tc_hoc_lai, So_tc_hoc_di_nganh2=@So_tc_hoc_di_nganh2, So_tc_hoc_lai_nganh2=@So_tc_hoc_lai_nganh2, So_tien_hoc_di=@So_tien_hoc_di," &
            " So_tien_hoc_lai=@So_tien_hoc_lai, So_tien_hoc_di_nganh2=@So_tien_hoc_di_nganh2, So_tien_hoc_lai_nganh2=@So_tien_hoc_lai_nganh2," &
            " So_tien_phai_nop=@So_tien_phai_nop, So_tien_mien_giam=@So_tien_mien_giam, So_tien_con_nop=@So_tien_con_nop, So_tien_bu_kinh_phi=@So_tien_bu_kinh_phi," &
            " Mon_dang_ky=@Mon_dang_ky, Ngay_cap_nhat=@Ngay_cap_nhat"

        Public Function Insert_DanhSachKhoanNopTinChi(ByVal o As Entity.Entity.DanhSachKhoanNopTinChi) As Integer
            Dim prms As List(Of MySqlConnector.MySqlParameter) = ValueParams(o)
            prms.AddRange(KeyParams(o.Hoc_ky, o.Nam_hoc, o.Dot, o.ID_sv))
            Return DBHelper.ExecuteInsert("INSERT INTO svDanhSachKhoanNopTinChi SET Hoc_ky=@Hoc_ky, Nam_hoc=@Nam_hoc, Dot=@Dot, ID_sv=@ID_sv, " & VALUE_COLS, prms.ToArray())
        End Function

        Public Function Update_DanhSachKhoanNopTinChi(ByVal o As Entity.Entity.DanhSachKhoanNopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
            Dim prms As List(Of MySqlConnector.MySqlParameter) = ValueParams(o)
            prms.AddRange(KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))
            Return DBHelper.ExecuteNonQuery("UPDATE svDanhSachKhoanNopTinChi SET " & VALUE_COLS & " WHERE " & KEY, prms.ToArray())
        End Function

        ''' <summary>Deletes the student's amount due and its course lines.</summary>
        Public Function Delete_DanhSachKhoanNopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
            Delete_DanhSachKhoanNopTinChiMon(Hoc_ky, Nam_hoc, Dot, ID_sv)
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachKhoanNopTinChi WHERE " & KEY, KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv))
        End Function
    End Class
End Namespace
