Namespace DBManager
    ''' <summary>
    ''' Annual-system amounts due (svDanhSachKhoanNopNienChe). The row holds the gross amount; the lists apply the
    ''' student's exemption for the term and fee item when read: first the percentage, then the fixed amount,
    ''' together never more than the amount due.
    ''' </summary>
    Public Class DanhSachKhoanNopNienChe_DAL
        Private Const KEY As String = "Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc AND Dot=@Dot AND ID_sv=@ID_sv AND ID_thu_chi=@ID_thu_chi AND Loai_khoan_nop=@Loai"

        Private Shared Function KeyParams(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As MySqlConnector.MySqlParameter()
            Return {DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot), DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@ID_thu_chi", ID_thu_chi), DBHelper.P("@Loai", Loai)}
        End Function

        Public Function Load_DanhMucLoaiThuChi_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi, Hoc_phi, Kinh_phi_DT AS Kinh_phi_dt, So_tien FROM svLoaiThuChi WHERE Thu_chi=1 ORDER BY ID_thu_chi")
        End Function

        Public Function Load_so_tien_khoan_nop(ByVal ID_thu_chi As Integer) As Long
            Dim v As Object = DBHelper.ExecuteScalar("SELECT So_tien FROM svLoaiThuChi WHERE ID_thu_chi=@ID_thu_chi", DBHelper.P("@ID_thu_chi", ID_thu_chi))
            If v Is Nothing OrElse IsDBNull(v) Then Return 0
            Return CLng(v)
        End Function

        ''' <summary>The amounts due of one fee item (0 = every item) for the students that studentCond picks (a condition on s).</summary>
        Private Shared Function DoiTuong(ByVal Loai As Integer) As String
            Return If(Loai = 1, "dt.ID_doi_tuong_hoc_phi_nganh2", "dt.ID_doi_tuong_hoc_phi")
        End Function

        Private Function Load_List(ByVal studentCond As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As DataTable
            Dim sql As String = "SELECT " & SinhVienCols & ", " & DoiTuong(Loai) & " AS ID_doi_tuong_hoc_phi, dm.Ten_doi_tuong_hoc_phi," &
                " k.So_tien AS So_tien_phai_nop, IFNULL(m.Phan_tram_mien_giam,0) AS Phan_tram_mien_giam," &
                " LEAST(k.So_tien, ROUND(k.So_tien*IFNULL(m.Phan_tram_mien_giam,0)/100)+IFNULL(m.So_tien_mien_giam,0)) AS So_tien_mien_giam," &
                " k.So_tien-LEAST(k.So_tien, ROUND(k.So_tien*IFNULL(m.Phan_tram_mien_giam,0)/100)+IFNULL(m.So_tien_mien_giam,0)) AS So_tien_con_nop," &
                " k.Ghi_chu, k.Ngay_cap_nhat, k.ID_thu_chi" &
                " FROM svDanhSachKhoanNopNienChe k INNER JOIN svSinhVien s ON s.ID_sv=k.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi dt ON dt.ID_sv=k.ID_sv AND dt.Hoc_ky=k.Hoc_ky AND dt.Nam_hoc=k.Nam_hoc" &
                " LEFT JOIN svDoiTuongHocPhi dm ON dm.ID_doi_tuong_hoc_phi=" & DoiTuong(Loai) &
                " LEFT JOIN svDanhSachMienGiamHocPhi m ON m.ID_sv=k.ID_sv AND m.Hoc_ky=k.Hoc_ky AND m.Nam_hoc=k.Nam_hoc AND m.ID_thu_chi=k.ID_thu_chi" &
                " WHERE k.Hoc_ky=@Hoc_ky AND k.Nam_hoc=@Nam_hoc AND k.Dot=@Dot AND (@ID_thu_chi=0 OR k.ID_thu_chi=@ID_thu_chi) AND k.Loai_khoan_nop=@Loai AND " & studentCond &
                " ORDER BY s.Ma_sv"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot), DBHelper.P("@ID_thu_chi", ID_thu_chi), DBHelper.P("@Loai", Loai))
        End Function

        ''' <summary>Students that studentCond picks and that have no amount due of the item for the term and instalment.</summary>
        Private Function Load_ChuaXacDinh(ByVal studentCond As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As DataTable
            Dim sql As String = "SELECT " & SinhVienCols & ", IF(IFNULL(s.Thoi_hoc,0)=0,1,0) AS Dang_hoc, " & DoiTuong(Loai) & " AS ID_doi_tuong_hoc_phi, dm.Ten_doi_tuong_hoc_phi" &
                " FROM svSinhVien s INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi dt ON dt.ID_sv=s.ID_sv AND dt.Hoc_ky=@Hoc_ky AND dt.Nam_hoc=@Nam_hoc" &
                " LEFT JOIN svDoiTuongHocPhi dm ON dm.ID_doi_tuong_hoc_phi=" & DoiTuong(Loai) &
                " WHERE " & studentCond & " AND NOT EXISTS (SELECT 1 FROM svDanhSachKhoanNopNienChe k WHERE k.ID_sv=s.ID_sv AND k.Hoc_ky=@Hoc_ky" &
                " AND k.Nam_hoc=@Nam_hoc AND k.Dot=@Dot AND k.ID_thu_chi=@ID_thu_chi AND k.Loai_khoan_nop=@Loai) ORDER BY s.Ma_sv"
            Return DBHelper.ExecuteDataTable(sql, DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot), DBHelper.P("@ID_thu_chi", ID_thu_chi), DBHelper.P("@Loai", Loai))
        End Function

        Private Shared Function CondLop(ByVal dsID_lop As String) As String
            Return "s.ID_lop IN (" & Ids(dsID_lop) & ")"
        End Function

        ''' <summary>Second-major students: those of the classes of the given training programmes (svLop.ID_dt, HeKhoaKhoaNganh2.ID_dt_list).</summary>
        Private Shared Function CondNganh2(ByVal dsID_dt As String) As String
            Return "l.ID_dt IN (" & Ids(dsID_dt) & ")"
        End Function

        Public Function Load_DanhSachKhoanNopNienChe_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String, ByVal Loai As Integer) As DataTable
            Return Load_List(CondLop(dsID_lop), Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai)
        End Function

        Public Function Load_DanhSachKhoanNopNienChe_List_Nganh2(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_dt As String, ByVal Loai As Integer) As DataTable
            Return Load_List(CondNganh2(dsID_dt), Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai)
        End Function

        Public Function Load_DanhSachKhoanNopNienCheChuaXacDinh_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String) As DataTable
            Return Load_ChuaXacDinh(CondLop(dsID_lop), Hoc_ky, Nam_hoc, Dot, ID_thu_chi, 0)
        End Function

        Public Function Load_DanhSachKhoanNopNienCheChuaXacDinh_List_Nganh2(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_dt As String) As DataTable
            Return Load_ChuaXacDinh(CondNganh2(dsID_dt), Hoc_ky, Nam_hoc, Dot, ID_thu_chi, 1)
        End Function

        Public Function CheckExist_DanhSachKhoanNopNienChe(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svDanhSachKhoanNopNienChe WHERE " & KEY, KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai))) > 0
        End Function

        Public Function Insert_DanhSachKhoanNopNienChe(ByVal obj As Entity.Entity.DanhSachKhoanNopNienChe) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai_khoan_nop, So_tien, Ghi_chu, Ngay_cap_nhat)" &
                " VALUES (@ID_sv, @ID_lop, @Hoc_ky, @Nam_hoc, @Dot, @ID_thu_chi, @Loai, @So_tien, @Ghi_chu, NOW())",
                DBHelper.P("@ID_sv", obj.ID_sv), DBHelper.P("@ID_lop", obj.ID_lop), DBHelper.P("@Hoc_ky", obj.Hoc_ky), DBHelper.P("@Nam_hoc", obj.Nam_hoc),
                DBHelper.P("@Dot", obj.Dot), DBHelper.P("@ID_thu_chi", obj.ID_thu_chi), DBHelper.P("@Loai", obj.Loai_khoan_nop), DBHelper.P("@So_tien", obj.So_tien), DBHelper.P("@Ghi_chu", If(obj.Ghi_chu, "")))
        End Function

        Public Function Update_DanhSachKhoanNopNienChe(ByVal obj As Entity.Entity.DanhSachKhoanNopNienChe, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Integer
            Dim prms As New List(Of MySqlConnector.MySqlParameter)(KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai))
            prms.Add(DBHelper.P("@ID_lop", obj.ID_lop))
            prms.Add(DBHelper.P("@So_tien", obj.So_tien))
            prms.Add(DBHelper.P("@Ghi_chu", If(obj.Ghi_chu, "")))
            Return DBHelper.ExecuteNonQuery("UPDATE svDanhSachKhoanNopNienChe SET ID_lop=@ID_lop, So_tien=@So_tien, Ghi_chu=@Ghi_chu, Ngay_cap_nhat=NOW() WHERE " & KEY, prms.ToArray())
        End Function

        Public Function Delete_DanhSachKhoanNopNienChe(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Loai As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachKhoanNopNienChe WHERE " & KEY, KeyParams(Hoc_ky, Nam_hoc, Dot, ID_sv, ID_thu_chi, Loai))
        End Function

        ''' <summary>Copies the item's amounts due of a term to another term, leaving rows already there.</summary>
        Public Function Coppy_DanhSachKhoanNopNienChe(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai_khoan_nop, So_tien, Ghi_chu, Ngay_cap_nhat)" &
                " SELECT ID_sv, ID_lop, @Hoc_ky_new, @Nam_hoc_new, Dot, ID_thu_chi, Loai_khoan_nop, So_tien, Ghi_chu, NOW() FROM svDanhSachKhoanNopNienChe" &
                " WHERE Hoc_ky=@Hoc_ky_old AND Nam_hoc=@Nam_hoc_old AND ID_thu_chi=@ID_thu_chi",
                DBHelper.P("@Hoc_ky_new", Hoc_ky_new), DBHelper.P("@Nam_hoc_new", Nam_hoc_new), DBHelper.P("@Hoc_ky_old", Hoc_ky_old), DBHelper.P("@Nam_hoc_old", Nam_hoc_old), DBHelper.P("@ID_thu_chi", ID_thu_chi))
        End Function

        Public Function Load_DanhMucLoaiThuChiHocLaiThiLai_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thu_chi, Ten_thu_chi, So_tien, Hoc_lai, Thi_lai FROM svLoaiThuChi WHERE Thu_chi=1 AND (Hoc_lai=1 OR Thi_lai=1) ORDER BY Ten_thu_chi")
        End Function

        ''' <summary>
        ''' The approved retake registrations (item flagged Hoc_lai) or re-exam registrations (item flagged Thi_lai) of the
        ''' classes' students for the term and round, priced: a retake at the item's amount per credit, a re-exam at the
        ''' item's amount per course.
        ''' </summary>
        Public Function Load_DangKyHocLaiThiLai_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi As Integer, ByVal dsID_lop As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & ", d.ID_mon, mh.Ky_hieu, mh.Ten_mon, mh.So_tin_chi," &
                " CAST(IF(t.Thi_lai=1, t.So_tien, ROUND(t.So_tien*mh.So_tin_chi)) AS SIGNED) AS So_tien" &
                " FROM svDangKyTinChi d INNER JOIN svMonHoc mh ON mh.ID_mon=d.ID_mon INNER JOIN svSinhVien s ON s.ID_sv=d.ID_sv" &
                " INNER JOIN svLop l ON l.ID_lop=s.ID_lop INNER JOIN svLoaiThuChi t ON t.ID_thu_chi=@ID_thu_chi" &
                " WHERE d.Da_duyet=1 AND d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc AND d.Dot=@Dot AND s.ID_lop IN (" & Ids(dsID_lop) & ")" &
                " AND ((t.Hoc_lai=1 AND d.Hoc_lai=1) OR (t.Thi_lai=1 AND d.Thi_lai=1)) ORDER BY s.Ma_sv, mh.Ky_hieu",
                DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc), DBHelper.P("@Dot", Dot), DBHelper.P("@ID_thu_chi", ID_thu_chi))
        End Function
    End Class
End Namespace
