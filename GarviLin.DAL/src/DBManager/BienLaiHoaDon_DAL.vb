Imports MySqlConnector

Namespace DBManager
    ''' <summary>Receipt/invoice series per year (svBienLaiHoaDon), keyed by Nam and Ky_hieu_bien_lai (= So_phieu_header of the receipts).</summary>
    Public Class BienLaiHoaDon_DAL
        Private Const Cols As String = "Nam, Ky_hieu_bien_lai, Ten_loai_bien_lai, Ky_hieu_mau_bien_lai, So_hoa_don_ton_tu, So_hoa_don_ton_den," &
            " So_hoa_don_phat_hanh_tu, So_hoa_don_phat_hanh_den, So_hoa_don_xoa_bo, Hoa_don_xoa_bo_so, So_hoa_don_mat, Hoa_don_mat"

        Public Function Load_BienLaiHoaDon_List(ByVal Nam As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & Cols & " FROM svBienLaiHoaDon WHERE Nam = @nam ORDER BY Ky_hieu_bien_lai", DBHelper.P("@nam", Nam))
        End Function

        ''' <summary>
        ''' The series of the year with what their receipts of that year used: first and last number
        ''' (So_su_dung_tu/_den), how many (So_da_su_dung, cancelled ones included) and the numbers left
        ''' of the issued range (So_ton_cuoi_tu/_den, So_ton_cuoi).
        ''' </summary>
        Public Function Load_BienLaiHoaDon_BaoCaoSuDung_List(ByVal Nam As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT h.Nam, h.Ky_hieu_bien_lai, h.Ten_loai_bien_lai, h.Ky_hieu_mau_bien_lai, h.So_hoa_don_ton_tu, h.So_hoa_don_ton_den," &
                " h.So_hoa_don_phat_hanh_tu, h.So_hoa_don_phat_hanh_den, h.So_hoa_don_xoa_bo, h.Hoa_don_xoa_bo_so, h.So_hoa_don_mat, h.Hoa_don_mat," &
                " u.Tu AS So_su_dung_tu, u.Den AS So_su_dung_den, IFNULL(u.So,0) AS So_da_su_dung," &
                " IFNULL(u.Den, IFNULL(h.So_hoa_don_phat_hanh_tu,1) - 1) + 1 AS So_ton_cuoi_tu, h.So_hoa_don_phat_hanh_den AS So_ton_cuoi_den," &
                " GREATEST(IFNULL(h.So_hoa_don_phat_hanh_den,0) - IFNULL(u.Den, IFNULL(h.So_hoa_don_phat_hanh_tu,1) - 1), 0) AS So_ton_cuoi" &
                " FROM svBienLaiHoaDon h LEFT JOIN (SELECT So_phieu_header, MIN(So_phieu) AS Tu, MAX(So_phieu) AS Den, COUNT(*) AS So FROM svBienLaiThu" &
                " WHERE YEAR(Ngay_thu) = @nam GROUP BY So_phieu_header) u ON u.So_phieu_header = h.Ky_hieu_bien_lai WHERE h.Nam = @nam ORDER BY h.Ky_hieu_bien_lai",
                DBHelper.P("@nam", Nam))
        End Function

        ''' <summary>Series and number of the receipts of the year that were cancelled, in number order.</summary>
        Public Function Load_BienLaiHoaDon_HuyPhieu_List(ByVal Nam As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT So_phieu_header, So_phieu FROM svBienLaiThu WHERE Huy_phieu = 1 AND YEAR(Ngay_thu) = @nam ORDER BY So_phieu_header, So_phieu",
                DBHelper.P("@nam", Nam))
        End Function

        Private Shared Function Values(ByVal o As Entity.Entity.BienLaiHoaDon) As MySqlParameter()
            Return {DBHelper.P("@nam2", o.Nam), DBHelper.P("@kh2", If(o.Ky_hieu_bien_lai, "")), DBHelper.P("@ten", If(o.Ten_loai_bien_lai, "")),
                DBHelper.P("@mau", If(o.Ky_hieu_mau_bien_lai, "")), DBHelper.P("@tt", o.So_hoa_don_ton_tu), DBHelper.P("@td", o.So_hoa_don_ton_den),
                DBHelper.P("@pt", o.So_hoa_don_phat_hanh_tu), DBHelper.P("@pd", o.So_hoa_don_phat_hanh_den), DBHelper.P("@xb", o.So_hoa_don_xoa_bo),
                DBHelper.P("@xbs", If(o.Hoa_don_xoa_bo_so, "")), DBHelper.P("@m", o.So_hoa_don_mat), DBHelper.P("@ms", If(o.Hoa_don_mat, ""))}
        End Function

        Public Function Insert_BienLaiHoaDon(ByVal o As Entity.Entity.BienLaiHoaDon) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiHoaDon (" & Cols & ") VALUES (@nam2, @kh2, @ten, @mau, @tt, @td, @pt, @pd, @xb, @xbs, @m, @ms)", Values(o))
        End Function

        Public Function Update_BienLaiHoaDon(ByVal o As Entity.Entity.BienLaiHoaDon, ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiHoaDon SET Nam = @nam2, Ky_hieu_bien_lai = @kh2, Ten_loai_bien_lai = @ten, Ky_hieu_mau_bien_lai = @mau," &
                " So_hoa_don_ton_tu = @tt, So_hoa_don_ton_den = @td, So_hoa_don_phat_hanh_tu = @pt, So_hoa_don_phat_hanh_den = @pd, So_hoa_don_xoa_bo = @xb," &
                " Hoa_don_xoa_bo_so = @xbs, So_hoa_don_mat = @m, Hoa_don_mat = @ms WHERE Nam = @nam AND Ky_hieu_bien_lai = @kh",
                Values(o).Concat({DBHelper.P("@nam", Nam), DBHelper.P("@kh", Ky_hieu_bien_lai)}).ToArray())
        End Function

        Public Function Delete_BienLaiHoaDon(ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svBienLaiHoaDon WHERE Nam = @nam AND Ky_hieu_bien_lai = @kh", DBHelper.P("@nam", Nam), DBHelper.P("@kh", Ky_hieu_bien_lai))
        End Function

        Public Function CheckExist_BienLaiHoaDon(ByVal Nam As Integer, ByVal Ky_hieu_bien_lai As String) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svBienLaiHoaDon WHERE Nam = @nam AND Ky_hieu_bien_lai = @kh", DBHelper.P("@nam", Nam), DBHelper.P("@kh", Ky_hieu_bien_lai)) IsNot Nothing
        End Function
    End Class
End Namespace
