Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Exemptions per student, term and fee item (svDanhSachMienGiamHocPhi): a percentage and/or a fixed amount,
    ''' keyed by ID_sv, Hoc_ky, Nam_hoc and ID_thu_chi.
    ''' </summary>
    Public Class DanhSachMienGiamHocPhi_DAL
        ' Student columns of both lists (Chon a writable 0/1), with the policy group and the term's fee category
        ' that the shared filter reads (ID_doi_tuong_TS, ID_doi_tuong_hoc_phi).
        Private Const SinhVienCols As String = "0 AS Chon, s.ID_sv, s.ID_lop, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, IFNULL(l.Ten_lop,'') AS Ten_lop," &
            " IFNULL(s.ID_dt,0) AS ID_doi_tuong_TS, IFNULL(p.Ten_dt,'') AS Ten_dt, IFNULL(d.ID_doi_tuong_hoc_phi,0) AS ID_doi_tuong_hoc_phi," &
            " IFNULL(c.Ten_doi_tuong_hoc_phi,'') AS Ten_doi_tuong_hoc_phi"
        Private Const SinhVienJoins As String = " LEFT JOIN svLop l ON l.ID_lop=s.ID_lop LEFT JOIN svDoiTuong p ON p.ID_dt=s.ID_dt" &
            " LEFT JOIN svDanhSachDoiTuongHocPhi d ON d.ID_sv=s.ID_sv AND d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc" &
            " LEFT JOIN svDoiTuongHocPhi c ON c.ID_doi_tuong_hoc_phi=d.ID_doi_tuong_hoc_phi"

        Private Shared Function Params(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer, ByVal ID_lop_list As String) As MySqlParameter()
            Return {DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", If(Nam_hoc, "")), DBHelper.P("@ID_thu_chi", ID_thu_chi),
                DBHelper.P("@ds", If(ID_lop_list, "").Replace(" ", ""))}
        End Function

        Private Shared Function Key(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As MySqlParameter()
            Return {DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@ID_thu_chi", ID_thu_chi)}
        End Function

        Private Const WhereKey As String = " WHERE ID_sv=@ID_sv AND Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc AND ID_thu_chi=@ID_thu_chi"

        ''' <summary>Policy groups (ID_dt, Ten_dt).</summary>
        Public Function Load_DanhMucDoiTuongChinhSach_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_dt, Ten_dt FROM svDoiTuong ORDER BY Ten_dt")
        End Function

        ''' <summary>Fee items that are collected (ID_thu_chi, Ten_thu_chi).</summary>
        Public Function Load_DanhMucLoaiThuChi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi FROM svLoaiThuChi WHERE Thu_chi = 1 ORDER BY Ten_thu_chi")
        End Function

        ''' <summary>Students of the classes with no exemption of the fee item for the term.</summary>
        Public Function Load_DanhSachMienGiamHocPhiChuaXacDinh_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer, ByVal ID_lop_list As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & ", 0e0 AS Phan_tram_mien_giam FROM svSinhVien s" & SinhVienJoins &
                " WHERE FIND_IN_SET(s.ID_lop, @ds) > 0 AND NOT EXISTS (SELECT 1 FROM svDanhSachMienGiamHocPhi m WHERE m.ID_sv=s.ID_sv" &
                " AND m.Hoc_ky=@Hoc_ky AND m.Nam_hoc=@Nam_hoc AND m.ID_thu_chi=@ID_thu_chi) ORDER BY l.Ten_lop, s.Ma_sv", Params(Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop_list))
        End Function

        ''' <summary>The exemptions of the fee item for the term of the classes' students.</summary>
        Public Function Load_DanhSachMienGiamHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer, ByVal ID_lop_list As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & ", m.Phan_tram_mien_giam, m.So_tien_mien_giam, m.Ghi_chu_mien_giam, m.ID_thu_chi" &
                " FROM svDanhSachMienGiamHocPhi m INNER JOIN svSinhVien s ON s.ID_sv=m.ID_sv" & SinhVienJoins &
                " WHERE m.Hoc_ky=@Hoc_ky AND m.Nam_hoc=@Nam_hoc AND m.ID_thu_chi=@ID_thu_chi AND FIND_IN_SET(s.ID_lop, @ds) > 0 ORDER BY l.Ten_lop, s.Ma_sv",
                Params(Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop_list))
        End Function

        Public Function CheckExist_svDanhSachMienGiamHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svDanhSachMienGiamHocPhi" & WhereKey, Key(ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi)) IsNot Nothing
        End Function

        Private Shared Function Values(ByVal o As Entity.Entity.DanhSachMienGiamHocPhi) As MySqlParameter()
            Return {DBHelper.P("@ID_lop", o.ID_lop), DBHelper.P("@Pt", o.Phan_tram_mien_giam), DBHelper.P("@St", o.So_tien_mien_giam), DBHelper.P("@Gc", If(o.Ghi_chu_mien_giam, ""))}
        End Function

        Public Function Insert_DanhSachMienGiamHocPhi(ByVal o As Entity.Entity.DanhSachMienGiamHocPhi) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop, Phan_tram_mien_giam, So_tien_mien_giam, Ghi_chu_mien_giam)" &
                " VALUES (@ID_sv, @Hoc_ky, @Nam_hoc, @ID_thu_chi, @ID_lop, @Pt, @St, @Gc)", Key(o.ID_sv, o.Hoc_ky, o.Nam_hoc, o.ID_thu_chi).Concat(Values(o)).ToArray())
        End Function

        Public Function Update_DanhSachMienGiamHocPhi(ByVal o As Entity.Entity.DanhSachMienGiamHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svDanhSachMienGiamHocPhi SET ID_lop=@ID_lop, Phan_tram_mien_giam=@Pt, So_tien_mien_giam=@St, Ghi_chu_mien_giam=@Gc" & WhereKey,
                Key(ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi).Concat(Values(o)).ToArray())
        End Function

        Public Function Delete_DanhSachMienGiamHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachMienGiamHocPhi" & WhereKey, Key(ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi))
        End Function

        ''' <summary>Copies the fee item's exemptions of a term to another term, for students that have none there yet.</summary>
        Public Function Coppy_DanhSachMienGiamHocPhi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop, Phan_tram_mien_giam, So_tien_mien_giam, Ghi_chu_mien_giam)" &
                " SELECT ID_sv, @Hk2, @Nh2, ID_thu_chi, ID_lop, Phan_tram_mien_giam, So_tien_mien_giam, Ghi_chu_mien_giam FROM svDanhSachMienGiamHocPhi" &
                " WHERE Hoc_ky=@Hk1 AND Nam_hoc=@Nh1 AND ID_thu_chi=@ID_thu_chi",
                DBHelper.P("@Hk1", Hoc_ky_old), DBHelper.P("@Nh1", Nam_hoc_old), DBHelper.P("@Hk2", Hoc_ky_new), DBHelper.P("@Nh2", Nam_hoc_new), DBHelper.P("@ID_thu_chi", ID_thu_chi))
        End Function
    End Class
End Namespace
