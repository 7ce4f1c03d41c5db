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
                "COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, c.Thieu_thua_ky_truoc, c.So_tien_phai_nop, c.So_tien_mien_giam, c.So_tien_nop_ky, " &
                "c.So_tien_da_nop, c.So_tien_thuc_nop, c.Ghi_chu, 0 AS STT, 1 AS Chon " &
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
                DBHelper.P("@Dot", obj.Dot), DBHelper.P("@Thieu_thua_ky_truoc", obj.Thieu_thua_ky_truoc), DBHelper.P("@So_tien_phai_nop", obj.So_tien_phai_nop),
                DBHelper.P("@So_tien_mien_giam", obj.So_tien_mien_giam), DBHelper.P("@So_tien_nop_ky", obj.So_tien_nop_ky),
                DBHelper.P("@So_tien_da_nop", obj.So_tien_da_nop), DBHelper.P("@So_tien_thuc_nop", obj.So_tien_thuc_nop), DBHelper.P("@Ghi_chu", If(obj.Ghi_chu, ""))}
        End Function

        Public Function Insert_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, Dot, Thieu_thua_ky_truoc, So_tien_phai_nop, " &
                "So_tien_mien_giam, So_tien_nop_ky, So_tien_da_nop, So_tien_thuc_nop, Ghi_chu) VALUES (@ID_bien_lai, @ID_thu_chi, @Dot, " &
                "@Thieu_thua_ky_truoc, @So_tien_phai_nop, @So_tien_mien_giam, @So_tien_nop_ky, @So_tien_da_nop, @So_tien_thuc_nop, @Ghi_chu)",
                ChiTietParams(obj).ToArray())
        End Function

        Public Function Update_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet, ByVal ID_bien_lai_sub As Integer) As Integer
            Dim prms As List(Of MySqlParameter) = ChiTietParams(obj)
            prms.Add(DBHelper.P("@id", ID_bien_lai_sub))
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThuChiTiet SET ID_bien_lai=@ID_bien_lai, ID_thu_chi=@ID_thu_chi, Dot=@Dot, " &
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
    End Class
End Namespace
