Imports MySqlConnector

Namespace DBManager
    ''' <summary>Students (svSinhVien) of classes: lists, placing in a class, contact details.</summary>
    Public Class DanhSachSinhVien_DAL
        ''' <summary>Every column a student list shows or prints; Hoten_order sorts by given name (last word), then full name.</summary>
        Public Const Cot_sinh_vien As String =
            "s.ID_sv, s.Ma_sv, s.Ho_ten, CONCAT(SUBSTRING_INDEX(TRIM(s.Ho_ten),' ',-1),' ',s.Ho_ten) AS Hoten_order," &
            " s.Ngay_sinh, s.Gioi_tinh, s.ID_lop, IFNULL(l.Ten_lop,'') AS Ten_lop, s.SBD, s.Noi_sinh, s.Que_quan, s.So_TK_ATM," &
            " s.Ma_so_thue, s.Ten_co_quan, s.Dia_chi_co_quan, s.Dienthoai_canhan, s.Email, s.Chuc_vu_don_vi_cong_tac," &
            " s.Nganh_tuyen_sinh, s.Ten_tinh, s.Ten_huyen, s.ID_dt, s.Ten_kv, s.Diem1, s.Diem2, s.Diem3, s.Diem_thuong, s.Tong_diem"

        ''' <summary>Students of the classes in dsID_lop ("3,7"; 0 = not yet in a class) still studying, or (Thoi_hoc) those who stopped.</summary>
        Public Function Load_DanhSachSinhVien_List(ByVal dsID_lop As String, ByVal Thoi_hoc As Boolean) As DataTable
            Dim prms As New List(Of MySqlParameter)
            Dim cond As String = Lop_DAL.DieuKienDanhSachLop("IFNULL(s.ID_lop,0)", dsID_lop, prms)
            Return DBHelper.ExecuteDataTable("SELECT " & Cot_sinh_vien & " FROM svSinhVien s LEFT JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " WHERE " & cond & If(Thoi_hoc, " AND s.Thoi_hoc=1", " AND s.Thoi_hoc IS NULL") & " ORDER BY s.Ma_sv", prms.ToArray())
        End Function

        Public Function Update_ThongTinSinhVien(ByVal ID_sv As Integer, ByVal Ma_so_thue As String, ByVal Dia_chi_co_quan As String, ByVal Ten_co_quan As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svSinhVien SET Ma_so_thue=@Ma_so_thue, Dia_chi_co_quan=@Dia_chi_co_quan, Ten_co_quan=@Ten_co_quan WHERE ID_sv=@ID_sv",
                DBHelper.P("@Ma_so_thue", Ma_so_thue), DBHelper.P("@Dia_chi_co_quan", Dia_chi_co_quan), DBHelper.P("@Ten_co_quan", Ten_co_quan), DBHelper.P("@ID_sv", ID_sv))
        End Function

        ''' <summary>Puts the students of the list ("12,15") into class ID_lop.</summary>
        Public Function Update_Lop_SinhVien(ByVal dsID_sv As String, ByVal ID_lop As Integer) As Integer
            Dim prms As New List(Of MySqlParameter) From {DBHelper.P("@ID_lop", ID_lop)}
            Dim cond As String = Lop_DAL.DieuKienDanhSachLop("ID_sv", dsID_sv, prms)
            Return DBHelper.ExecuteNonQuery("UPDATE svSinhVien SET ID_lop=@ID_lop WHERE " & cond, prms.ToArray())
        End Function

        ''' <summary>A new student in class ID_lop; returns ID_sv.</summary>
        Public Function Insert_SinhVien(ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date, ByVal Gioi_tinh As String, ByVal ID_lop As Integer) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, Gioi_tinh, ID_lop) VALUES (@Ma_sv, @Ho_ten, @Ngay_sinh, @Gioi_tinh, @ID_lop)",
                DBHelper.P("@Ma_sv", Ma_sv), DBHelper.P("@Ho_ten", Ho_ten), DBHelper.P("@Ngay_sinh", Ngay_sinh), DBHelper.P("@Gioi_tinh", Gioi_tinh), DBHelper.P("@ID_lop", ID_lop))
        End Function

        Public Function CheckExist_Ma_sv(ByVal Ma_sv As String) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svSinhVien WHERE Ma_sv=@Ma_sv", DBHelper.P("@Ma_sv", Ma_sv))) > 0
        End Function
        ''' <summary>Students of the classes in dsID_lop ("0,12"; 0 = not yet in a class) whose name contains Ho_ten, code is Ma_sv, exam number is SBD (empty = any).</summary>
        Public Function Search_ThongTin_SinhVien(ByVal dsID_lop As String, ByVal Ho_ten As String, ByVal Ma_sv As String, ByVal SBD As String) As DataTable
            Dim prms As New List(Of MySqlParameter) From {DBHelper.P("@Ho_ten", If(Ho_ten, "")), DBHelper.P("@Ma_sv", If(Ma_sv, "")), DBHelper.P("@SBD", If(SBD, ""))}
            Dim cond As String = Lop_DAL.DieuKienDanhSachLop("IFNULL(s.ID_lop,0)", dsID_lop, prms)
            Return DBHelper.ExecuteDataTable("SELECT s.ID_sv, s.SBD, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, IFNULL(l.Ten_lop,'') AS Ten_lop, s.Dang_ky_hoc," &
                " s.ID_he_nhap_hoc, s.ID_nganh_nhap_hoc FROM svSinhVien s LEFT JOIN svLop l ON l.ID_lop=s.ID_lop WHERE " & cond &
                " AND (@Ho_ten='' OR s.Ho_ten LIKE CONCAT('%',@Ho_ten,'%')) AND (@Ma_sv='' OR s.Ma_sv=@Ma_sv) AND (@SBD='' OR s.SBD=@SBD)" &
                " ORDER BY s.Ma_sv", prms.ToArray())
        End Function

        Public Function Update_NganhNhapHoc(ByVal ID_sv As Integer, ByVal ID_he As Integer, ByVal ID_nganh As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svSinhVien SET ID_he_nhap_hoc=@ID_he, ID_nganh_nhap_hoc=@ID_nganh WHERE ID_sv=@ID_sv",
                DBHelper.P("@ID_he", ID_he), DBHelper.P("@ID_nganh", ID_nganh), DBHelper.P("@ID_sv", ID_sv))
        End Function
    End Class
End Namespace
