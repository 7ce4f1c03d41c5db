Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>
    ''' Living-cost support: the students approved per term (svDanhSachDuyetHoTroSinhHoatPhi), the amounts
    ''' given per month (svDanhSachHoTroSinhHoatPhi), the support categories (svLoaiChiTieu) and provinces (svTinh).
    ''' Class lists are comma lists ("12,15"; "-1" or "" = none) matched with FIND_IN_SET.
    ''' </summary>
    Public Class DanhSachHoTroSinhHoatPhi_DAL
        ''' <summary>
        ''' Approved students of the classes; Dang_hoc 1 = studying, Da_tot_nghiep 1 = the class has graduated
        ''' (neither = deferred or stopped). Chon is added by the BLL.
        ''' </summary>
        Public Function Load_DanhSachHoTroSinhHoatPhi_DaDuyet_List(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT d.ID_sv, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, s.Que_quan, COALESCE(l.Ten_lop,'') AS Ten_lop, " &
                "d.ID_loai_chi_tieu, COALESCE(c.Ten_loai_chi_tieu,'') AS Ten_loai_chi_tieu, d.ID_tinh_dau_thau, COALESCE(t.Ten_tinh,'') AS Ten_tinh_dau_thau, " &
                "d.So_tin_chi_dk, d.Trang_thai, d.Nguoi_duyet, d.Ngay_duyet, " &
                "CASE WHEN s.Thoi_hoc IS NULL AND COALESCE(l.Ra_truong,0) = 0 THEN 1 ELSE 0 END AS Dang_hoc, " &
                "CASE WHEN COALESCE(l.Ra_truong,0) = 1 THEN 1 ELSE 0 END AS Da_tot_nghiep " &
                "FROM svDanhSachDuyetHoTroSinhHoatPhi d INNER JOIN svSinhVien s ON s.ID_sv = d.ID_sv LEFT JOIN svLop l ON l.ID_lop = s.ID_lop " &
                "LEFT JOIN svLoaiChiTieu c ON c.ID_loai_chi_tieu = d.ID_loai_chi_tieu LEFT JOIN svTinh t ON t.ID_tinh = d.ID_tinh_dau_thau " &
                "WHERE d.Hoc_ky = @hk AND d.Nam_hoc = @nh AND FIND_IN_SET(COALESCE(s.ID_lop,0), @lops) > 0 ORDER BY l.Ten_lop, s.Ma_sv",
                DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", "")))
        End Function

        ''' <summary>Amounts given per student and month to the students of the classes (0 in the list = no class).</summary>
        Public Function Load_DanhSachHoTroSinhHoatPhi_List(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT h.ID_sv, h.Thang, h.So_tien_sinh_hoat_phi FROM svDanhSachHoTroSinhHoatPhi h " &
                "INNER JOIN svSinhVien s ON s.ID_sv = h.ID_sv WHERE h.Hoc_ky = @hk AND h.Nam_hoc = @nh AND FIND_IN_SET(COALESCE(s.ID_lop,0), @lops) > 0",
                DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@lops", If(ID_lop_list, "").Replace(" ", "")))
        End Function

        Public Function Load_DanhMucLoaiChiTieu_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_loai_chi_tieu, Ten_loai_chi_tieu FROM svLoaiChiTieu ORDER BY Ten_loai_chi_tieu")
        End Function

        Public Function Load_danh_muc_tinh() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_tinh, Ten_tinh FROM svTinh ORDER BY Ten_tinh")
        End Function

        ''' <summary>Sets the amount of a student's month; an amount of 0 removes the month.</summary>
        Public Function Update_DanhSachHoTroSinhHoatPhi(ByVal obj As DanhSachHoTroSinhHoatPhi) As Integer
            If obj.So_tien_sinh_hoat_phi = 0 Then
                Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachHoTroSinhHoatPhi WHERE ID_sv=@sv AND Hoc_ky=@hk AND Nam_hoc=@nh AND Thang=@th",
                    DBHelper.P("@sv", obj.ID_sv), DBHelper.P("@hk", obj.Hoc_ky), DBHelper.P("@nh", obj.Nam_hoc), DBHelper.P("@th", obj.Thang))
            End If
            Return DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachHoTroSinhHoatPhi (ID_sv, Hoc_ky, Nam_hoc, Thang, So_tien_sinh_hoat_phi) " &
                "VALUES (@sv, @hk, @nh, @th, @st) ON DUPLICATE KEY UPDATE So_tien_sinh_hoat_phi = @st",
                DBHelper.P("@sv", obj.ID_sv), DBHelper.P("@hk", obj.Hoc_ky), DBHelper.P("@nh", obj.Nam_hoc), DBHelper.P("@th", obj.Thang),
                DBHelper.P("@st", obj.So_tien_sinh_hoat_phi))
        End Function
    End Class
End Namespace
