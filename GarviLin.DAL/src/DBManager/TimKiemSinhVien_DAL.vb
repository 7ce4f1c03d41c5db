Imports MySqlConnector

Namespace DBManager
    ''' <summary>Student search of frmTimKiemDonGian and frmTimKiemNangCao.</summary>
    Public Class TimKiemSinhVien_DAL
        ''' <summary>
        ''' Students of the classes in dsID_lop (a comma list or a SELECT of class ids) whose code starts with Ma_sv,
        ''' whose name contains Ho_ten, born on Ngay_sinh (Nothing = any), with fee category ID_doi_tuong_hoc_phi
        ''' in some term (0 = any).
        ''' </summary>
        Public Function Tim_kiem_sinh_vien(ByVal dsID_lop As String, ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date,
                                           ByVal ID_doi_tuong_hoc_phi As Integer) As DataTable
            Dim prms As New List(Of MySqlParameter) From {
                DBHelper.P("@Ma_sv", If(Ma_sv, "").Trim()), DBHelper.P("@Ho_ten", If(Ho_ten, "").Trim()),
                DBHelper.P("@Ngay_sinh", If(Ngay_sinh = Nothing, Nothing, CObj(Ngay_sinh.Date))), DBHelper.P("@ID_dthp", ID_doi_tuong_hoc_phi)}
            Dim cond As String = Lop_DAL.DieuKienDanhSachLop("s.ID_lop", dsID_lop, prms)
            Return DBHelper.ExecuteDataTable(
                "SELECT s.ID_sv, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, l.Ten_lop, IFNULL(h.Ten_he,'') AS Ten_he, IFNULL(k.Ten_khoa,'') AS Ten_khoa, l.Khoa_hoc" &
                " FROM svSinhVien s INNER JOIN svLop l ON l.ID_lop = s.ID_lop LEFT JOIN svHe h ON h.ID_he = l.ID_he LEFT JOIN svKhoa k ON k.ID_khoa = l.ID_khoa" &
                " WHERE " & cond & " AND (@Ma_sv = '' OR s.Ma_sv LIKE CONCAT(@Ma_sv, '%')) AND (@Ho_ten = '' OR s.Ho_ten LIKE CONCAT('%', @Ho_ten, '%'))" &
                " AND (@Ngay_sinh IS NULL OR s.Ngay_sinh = @Ngay_sinh)" &
                " AND (@ID_dthp = 0 OR EXISTS (SELECT 1 FROM svDanhSachDoiTuongHocPhi d WHERE d.ID_sv = s.ID_sv AND d.ID_doi_tuong_hoc_phi = @ID_dthp))" &
                " ORDER BY s.Ma_sv", prms.ToArray())
        End Function
    End Class
End Namespace
