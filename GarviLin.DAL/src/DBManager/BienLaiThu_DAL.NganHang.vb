Imports MySqlConnector
Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>Bank receipts, the Excel receipt import and the income/expense summary.</summary>
    Partial Public Class BienLaiThu_DAL
        ''' <summary>Stores the printed series and number of a bank receipt and its Printed mark.</summary>
        Public Function Update_BienLaiThu_NganHang(ByVal obj As BienLaiThu, ByVal ID_bien_lai As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET So_phieu_header=@h, So_phieu=@s, Printed=@p WHERE ID_bien_lai=@id",
                DBHelper.P("@h", If(obj.So_phieu_header, "")), DBHelper.P("@s", obj.So_phieu), DBHelper.P("@p", obj.Printed), DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function Update_BienLaiThu_NganHang_HocKy(ByVal ID_bien_lai As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET Hoc_ky=@hk, Nam_hoc=@nh WHERE ID_bien_lai=@id",
                DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function Update_BienLaiThu_MaDonHang(ByVal ID_bien_lai As Integer, ByVal Ma_don_hang As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET Ma_don_hang=@m WHERE ID_bien_lai=@id", DBHelper.P("@m", Ma_don_hang), DBHelper.P("@id", ID_bien_lai))
        End Function

        ''' <summary>True when a live bank receipt already carries this order code.</summary>
        Public Function CheckMa_don_hang(ByVal Ma_don_hang As String) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svBienLaiThu WHERE Ma_don_hang=@m AND Gian_thu=1 AND Huy_phieu=0",
                DBHelper.P("@m", Ma_don_hang))) > 0
        End Function

        ''' <summary>Latest live receipt of the student with this key; 0 when there is none.</summary>
        Public Function getID_bien_lai(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot_thu As Integer, ByVal Lan_thu As Integer, ByVal Thu_chi As Integer, ByVal Loai_thu As Integer) As Integer
            Dim o As Object = DBHelper.ExecuteScalar("SELECT MAX(ID_bien_lai) FROM svBienLaiThu WHERE ID_sv=@sv AND Hoc_ky=@hk AND Nam_hoc=@nh AND Dot_thu=@dot " &
                "AND Lan_thu=@lan AND Thu_chi=@tc AND Loai_thu=@lt AND Huy_phieu=0", DBHelper.P("@sv", ID_sv), DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc),
                DBHelper.P("@dot", Dot_thu), DBHelper.P("@lan", Lan_thu), DBHelper.P("@tc", Thu_chi), DBHelper.P("@lt", Loai_thu))
            Return If(o Is Nothing OrElse IsDBNull(o), 0, CInt(o))
        End Function

        Public Function getID_bien_lai_sub(ByVal ID_bien_lai As Integer, ByVal ID_thu_chi As Integer, ByVal Dot As Integer) As Integer
            Dim o As Object = DBHelper.ExecuteScalar("SELECT MAX(ID_bien_lai_sub) FROM svBienLaiThuChiTiet WHERE ID_bien_lai=@id AND ID_thu_chi=@tc AND Dot=@dot",
                DBHelper.P("@id", ID_bien_lai), DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@dot", Dot))
            Return If(o Is Nothing OrElse IsDBNull(o), 0, CInt(o))
        End Function

        ''' <summary>True when the receipt may not be cancelled: already cancelled, or an e-invoice was issued for it.</summary>
        Public Function CheckID_bien_lai_sub(ByVal ID_bien_lai As Integer) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svBienLaiThu WHERE ID_bien_lai=@id AND (Huy_phieu=1 OR ID_hoa_don_dien_tu<>'')",
                DBHelper.P("@id", ID_bien_lai))) > 0
        End Function

        ''' <summary>
        ''' Per fee item of the classes (comma list, "" = all), terms (comma list) and year ("" = all):
        ''' due less exemptions (annual items and credit totals), paid on receipts, refunded on vouchers
        ''' (live ones, dated in the range when Tu_ngay is given) and what is still owed.
        ''' </summary>
        Public Function Load_BaoCaoTongHopThuChi(ByVal ID_lop_list As String, ByVal Hoc_ky As String, ByVal Nam_hoc As String, ByVal Tu_ngay As Date?, ByVal Den_ngay As Date?) As DataTable
            Dim lop As String = "(@lops = '' OR FIND_IN_SET({0}.ID_lop, @lops) > 0) AND FIND_IN_SET({0}.Hoc_ky, @hk) > 0 AND (@nh = '' OR {0}.Nam_hoc = @nh)"
            Dim sql As String = "SELECT u.ID_thu_chi, COALESCE(t.Ten_thu_chi,'') AS Ten_thu_chi, SUM(u.Phai_nop) AS So_tien_phai_nop, SUM(u.Da_nop) AS So_tien_da_nop, " &
                "SUM(u.Hoan_tra) AS So_tien_hoan_tra, SUM(u.Phai_nop - u.Da_nop + u.Hoan_tra) AS So_tien_thieu FROM (" &
                "SELECT k.ID_thu_chi, k.So_tien - LEAST(k.So_tien, ROUND(k.So_tien * IFNULL(m.Phan_tram_mien_giam,0) / 100) + IFNULL(m.So_tien_mien_giam,0)) AS Phai_nop, " &
                "0 AS Da_nop, 0 AS Hoan_tra FROM svDanhSachKhoanNopNienChe k LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv = k.ID_sv AND m.Hoc_ky = k.Hoc_ky " &
                "AND m.Nam_hoc = k.Nam_hoc AND m.ID_thu_chi = k.ID_thu_chi WHERE " & String.Format(lop, "k") &
                " UNION ALL SELECT k.ID_thu_chi, k.So_tien_phai_nop - k.So_tien_mien_giam, 0, 0 FROM svDanhSachKhoanNopTinChi k WHERE " & String.Format(lop, "k") &
                " UNION ALL SELECT c.ID_thu_chi, 0, CASE WHEN b.Thu_chi = 1 THEN c.So_tien_thuc_nop ELSE 0 END, CASE WHEN b.Thu_chi = 0 THEN c.So_tien_thuc_nop ELSE 0 END " &
                "FROM svBienLaiThuChiTiet c INNER JOIN svBienLaiThu b ON b.ID_bien_lai = c.ID_bien_lai WHERE b.Huy_phieu = 0 AND " & String.Format(lop, "b") &
                If(Tu_ngay.HasValue, " AND b.Ngay_thu >= @tu AND b.Ngay_thu < @den", "") &
                ") u LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = u.ID_thu_chi GROUP BY u.ID_thu_chi, t.Ten_thu_chi ORDER BY t.Ten_thu_chi"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", "")), DBHelper.P("@hk", Hoc_ky.Replace(" ", "")),
                DBHelper.P("@nh", If(Nam_hoc, "")), DBHelper.P("@tu", If(Tu_ngay.HasValue, CObj(Tu_ngay.Value.Date), Nothing)),
                DBHelper.P("@den", If(Den_ngay.HasValue, CObj(Den_ngay.Value.Date.AddDays(1)), Nothing)))
        End Function
    End Class
End Namespace
