Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Fee category of each student per term (svDanhSachDoiTuongHocPhi), keyed by ID_sv, Hoc_ky and Nam_hoc:
    ''' the lists of frmDanhSachDoiTuongNopHocPhi and its import. The catalogue members are in DanhSachDoiTuongHocPhi_DAL.vb.
    ''' </summary>
    Partial Public Class DanhSachDoiTuongHocPhi_DAL
        ' Student columns of both lists; Chon is a writable 0/1. Class lists are comma lists of ids ("-1,12,7").
        Private Const SinhVienCols As String = "0 AS Chon, s.ID_sv, s.ID_lop, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, s.Que_quan, s.Ho_khau_tt," &
            " s.Xep_loai_tot_nghiep, IFNULL(l.Ten_lop,'') AS Ten_lop, '' AS Ten_loai_chi_tieu, '' AS Ten_loai_chi_tieu1"
        Private Const CondLop As String = " FIND_IN_SET(s.ID_lop, @ds) > 0"
        ' Second-major students: those of the classes of the training programmes (svLop.ID_dt, as the amounts-due lists read them).
        Private Const CondNganh2 As String = " FIND_IN_SET(l.ID_dt, @ds) > 0"

        Private Shared Function Params(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ds As String) As MySqlParameter()
            Return {DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", If(Nam_hoc, "")), DBHelper.P("@ds", If(ds, "").Replace(" ", ""))}
        End Function

        ''' <summary>Students that cond picks with no category (column col = 0 or no row) for the term.</summary>
        Private Shared Function ChuaXacDinh(ByVal cond As String, ByVal col As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ds As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & " FROM svSinhVien s LEFT JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDanhSachDoiTuongHocPhi d ON d.ID_sv=s.ID_sv AND d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc" &
                " WHERE" & cond & " AND IFNULL(d." & col & ",0)=0 ORDER BY l.Ten_lop, s.Ma_sv", Params(Hoc_ky, Nam_hoc, ds))
        End Function

        ''' <summary>Students that cond picks with their category (column col) for the term.</summary>
        Private Shared Function DaXacDinh(ByVal cond As String, ByVal col As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ds As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & ", d." & col & " AS ID_doi_tuong_hoc_phi, IFNULL(c.Ten_doi_tuong_hoc_phi,'') AS Ten_doi_tuong_hoc_phi" &
                " FROM svDanhSachDoiTuongHocPhi d INNER JOIN svSinhVien s ON s.ID_sv=d.ID_sv LEFT JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " LEFT JOIN svDoiTuongHocPhi c ON c.ID_doi_tuong_hoc_phi=d." & col &
                " WHERE d.Hoc_ky=@Hoc_ky AND d.Nam_hoc=@Nam_hoc AND d." & col & "<>0 AND" & cond & " ORDER BY l.Ten_lop, s.Ma_sv", Params(Hoc_ky, Nam_hoc, ds))
        End Function

        Public Function Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            Return ChuaXacDinh(CondLop, "ID_doi_tuong_hoc_phi", Hoc_ky, Nam_hoc, dsID_lop)
        End Function

        Public Function Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_Nganh2_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_dt As String) As DataTable
            Return ChuaXacDinh(CondNganh2, "ID_doi_tuong_hoc_phi_nganh2", Hoc_ky, Nam_hoc, dsID_dt)
        End Function

        Public Function Load_DanhSachDoiTuongHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
            Return DaXacDinh(CondLop, "ID_doi_tuong_hoc_phi", Hoc_ky, Nam_hoc, dsID_lop)
        End Function

        Public Function Load_DanhSachDoiTuongHocPhi_Nganh2_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_dt As String) As DataTable
            Return DaXacDinh(CondNganh2, "ID_doi_tuong_hoc_phi_nganh2", Hoc_ky, Nam_hoc, dsID_dt)
        End Function

        ''' <summary>Copies the term's categories to another term for the students that have none there yet.</summary>
        Public Function Coppy_DanhSachDoiTuongHocPhi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svDanhSachDoiTuongHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_lop, ID_doi_tuong_hoc_phi, ID_doi_tuong_hoc_phi_nganh2)" &
                " SELECT ID_sv, @Hk2, @Nh2, ID_lop, ID_doi_tuong_hoc_phi, ID_doi_tuong_hoc_phi_nganh2 FROM svDanhSachDoiTuongHocPhi WHERE Hoc_ky=@Hk1 AND Nam_hoc=@Nh1",
                DBHelper.P("@Hk1", Hoc_ky_old), DBHelper.P("@Nh1", Nam_hoc_old), DBHelper.P("@Hk2", Hoc_ky_new), DBHelper.P("@Nh2", Nam_hoc_new))
        End Function

        Public Function Insert_DanhSachDoiTuongHocPhi(ByVal o As Entity.Entity.DanhSachDoiTuongHocPhi) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachDoiTuongHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_lop, ID_doi_tuong_hoc_phi) VALUES (@ID_sv, @Hoc_ky, @Nam_hoc, @ID_lop, @ID_dt)",
                DBHelper.P("@ID_sv", o.ID_sv), DBHelper.P("@Hoc_ky", o.Hoc_ky), DBHelper.P("@Nam_hoc", o.Nam_hoc), DBHelper.P("@ID_lop", o.ID_lop), DBHelper.P("@ID_dt", o.ID_doi_tuong_hoc_phi))
        End Function

        Private Shared Function UpdateCol(ByVal col As String, ByVal o As Entity.Entity.DanhSachDoiTuongHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svDanhSachDoiTuongHocPhi SET ID_lop=@ID_lop, " & col & "=@ID_dt WHERE ID_sv=@ID_sv AND Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc",
                DBHelper.P("@ID_lop", o.ID_lop), DBHelper.P("@ID_dt", o.ID_doi_tuong_hoc_phi), DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc))
        End Function

        Public Function Update_DanhSachDoiTuongHocPhi(ByVal o As Entity.Entity.DanhSachDoiTuongHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return UpdateCol("ID_doi_tuong_hoc_phi", o, ID_sv, Hoc_ky, Nam_hoc)
        End Function

        ''' <summary>Sets the category of the second major (the entity's ID_doi_tuong_hoc_phi) of an existing record.</summary>
        Public Function Update_DanhSachDoiTuongHocPhi_Nganh2(ByVal o As Entity.Entity.DanhSachDoiTuongHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return UpdateCol("ID_doi_tuong_hoc_phi_nganh2", o, ID_sv, Hoc_ky, Nam_hoc)
        End Function

        Public Function Delete_DanhSachDoiTuongHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachDoiTuongHocPhi WHERE ID_sv=@ID_sv AND Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc",
                DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc))
        End Function

        Public Function CheckExist_DanhSachDoiTuongHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svDanhSachDoiTuongHocPhi WHERE ID_sv=@ID_sv AND Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc",
                DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc)) IsNot Nothing
        End Function
    End Class
End Namespace
