Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Per-credit rates (svMucHocPhiTinChi) of a term, year, round and programme for each fee category,
    ''' first or second major (Nganh2), first study or retake (Hoc_lai), out of hours (Ngoai_gio) and intake
    ''' (Khoa_hoc, 0 = every intake).
    ''' </summary>
    Public Class MucHocPhiTinChi_DAL
        Private Const Flags As String = "(SELECT 0 AS Nganh2, 0 AS Hoc_lai UNION ALL SELECT 0, 1 UNION ALL SELECT 1, 0 UNION ALL SELECT 1, 1)"
        Private Const Values As String = "IFNULL(m.Mien_giam,0) AS Mien_giam, IFNULL(m.Tinh_chat,'') AS Tinh_chat, m.So_tien, m.So_tien_thuc_hanh, m.Bu_kinh_phi"
        Private Const WhereTerm As String = " m.Hoc_ky = @hk AND m.Nam_hoc = @nh AND m.Dot = @dot AND m.ID_he = @he"

        Private Shared Function Term(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer) As MySqlParameter()
            Return {DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@dot", Dot), DBHelper.P("@he", ID_he)}
        End Function

        Public Function Load_DanhMucHeDaoTao_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_he, Ten_he FROM svHe ORDER BY Ten_he")
        End Function

        ''' <summary>One row per fee category, Nganh2 and Hoc_lai, with the rate stored for every intake in hours (So_tien NULL = none).</summary>
        Public Function Load_MucHocPhiTinChi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer) As DataTable
            Dim dt As DataTable = DBHelper.ExecuteDataTable("SELECT c.ID_doi_tuong_hoc_phi, c.Ten_doi_tuong_hoc_phi, f.Nganh2, f.Hoc_lai, 0 AS Ngoai_gio, " & Values &
                " FROM svDoiTuongHocPhi c CROSS JOIN " & Flags & " f LEFT JOIN svMucHocPhiTinChi m ON m.ID_doi_tuong_hoc_phi = c.ID_doi_tuong_hoc_phi" &
                " AND m.Nganh2 = f.Nganh2 AND m.Hoc_lai = f.Hoc_lai AND m.Ngoai_gio = 0 AND m.Khoa_hoc = 0 AND" & WhereTerm, Term(Hoc_ky, Nam_hoc, Dot, ID_he))
            Return CotLogic.AsBoolean(dt, "Nganh2", "Hoc_lai", "Ngoai_gio", "Mien_giam")
        End Function

        ''' <summary>
        ''' As Load_MucHocPhiTinChi_List, also by intake and (when Ngoai_gio) out of hours: the rows for every
        ''' intake (Khoa_hoc blank) and one row per rate stored for a given intake.
        ''' </summary>
        Public Function Load_MucHocPhiTinChi_KhoaHoc_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer, ByVal Ngoai_gio As Boolean) As DataTable
            Dim gio As String = If(Ngoai_gio, "(SELECT 0 AS Ngoai_gio UNION ALL SELECT 1)", "(SELECT 0 AS Ngoai_gio)")
            Dim dt As DataTable = DBHelper.ExecuteDataTable("SELECT c.ID_doi_tuong_hoc_phi, c.Ten_doi_tuong_hoc_phi, f.Nganh2, f.Hoc_lai, g.Ngoai_gio, CAST(NULL AS SIGNED) AS Khoa_hoc, " & Values &
                " FROM svDoiTuongHocPhi c CROSS JOIN " & Flags & " f CROSS JOIN " & gio & " g LEFT JOIN svMucHocPhiTinChi m ON m.ID_doi_tuong_hoc_phi = c.ID_doi_tuong_hoc_phi" &
                " AND m.Nganh2 = f.Nganh2 AND m.Hoc_lai = f.Hoc_lai AND m.Ngoai_gio = g.Ngoai_gio AND m.Khoa_hoc = 0 AND" & WhereTerm &
                " UNION ALL SELECT m.ID_doi_tuong_hoc_phi, c.Ten_doi_tuong_hoc_phi, m.Nganh2, m.Hoc_lai, m.Ngoai_gio, m.Khoa_hoc, " & Values &
                " FROM svMucHocPhiTinChi m INNER JOIN svDoiTuongHocPhi c ON c.ID_doi_tuong_hoc_phi = m.ID_doi_tuong_hoc_phi WHERE m.Khoa_hoc <> 0 AND" & WhereTerm,
                Term(Hoc_ky, Nam_hoc, Dot, ID_he))
            Return CotLogic.AsBoolean(dt, "Nganh2", "Hoc_lai", "Ngoai_gio", "Mien_giam")
        End Function

        Private Shared Function Key(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer,
                                    ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal Ngoai_gio As Boolean, ByVal Khoa_hoc As Integer) As MySqlParameter()
            Return {DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@he", ID_he), DBHelper.P("@dot", Dot), DBHelper.P("@dt", ID_doi_tuong_hoc_phi),
                DBHelper.P("@n2", Nganh2), DBHelper.P("@hl", Hoc_lai), DBHelper.P("@ng", Ngoai_gio), DBHelper.P("@kh", Khoa_hoc)}
        End Function

        Private Const WhereKey As String = " WHERE Hoc_ky = @hk AND Nam_hoc = @nh AND ID_he = @he AND Dot = @dot AND ID_doi_tuong_hoc_phi = @dt" &
            " AND Nganh2 = @n2 AND Hoc_lai = @hl AND Ngoai_gio = @ng AND Khoa_hoc = @kh"

        Private Shared Function Gia(ByVal o As Entity.Entity.MucHocPhiTinChi) As MySqlParameter()
            Return {DBHelper.P("@mg", o.Mien_giam), DBHelper.P("@tc", If(o.Tinh_chat, "")), DBHelper.P("@st", o.So_tien), DBHelper.P("@th", o.So_tien_thuc_hanh), DBHelper.P("@bu", o.Bu_kinh_phi)}
        End Function

        Public Function CheckExist_MucHocPhiTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer,
                                                   ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal Ngoai_gio As Boolean, ByVal Khoa_hoc As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svMucHocPhiTinChi" & WhereKey, Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc)) IsNot Nothing
        End Function

        Public Function Update_MucHocPhiTinChi(ByVal o As Entity.Entity.MucHocPhiTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer,
                                               ByVal ID_doi_tuong_hoc_phi As Integer, ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal Ngoai_gio As Boolean, ByVal Khoa_hoc As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svMucHocPhiTinChi SET Mien_giam = @mg, Tinh_chat = @tc, So_tien = @st, So_tien_thuc_hanh = @th, Bu_kinh_phi = @bu" & WhereKey,
                Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc).Concat(Gia(o)).ToArray())
        End Function

        Public Function Insert_MucHocPhiTinChi(ByVal o As Entity.Entity.MucHocPhiTinChi) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svMucHocPhiTinChi (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc," &
                " Mien_giam, Tinh_chat, So_tien, So_tien_thuc_hanh, Bu_kinh_phi) VALUES (@hk, @nh, @he, @dot, @dt, @n2, @hl, @ng, @kh, @mg, @tc, @st, @th, @bu)",
                Key(o.Hoc_ky, o.Nam_hoc, o.ID_he, o.Dot, o.ID_doi_tuong_hoc_phi, o.Nganh2, o.Hoc_lai, o.Ngoai_gio, o.Khoa_hoc).Concat(Gia(o)).ToArray())
        End Function

        ''' <summary>Copies every rate of the old term to the new one (all rounds and programmes); rates the new term already has are kept.</summary>
        Public Function Coppy_MucHocPhiTinChi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svMucHocPhiTinChi (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc," &
                " Mien_giam, Tinh_chat, So_tien, So_tien_thuc_hanh, Bu_kinh_phi) SELECT @hk2, @nh2, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc," &
                " Mien_giam, Tinh_chat, So_tien, So_tien_thuc_hanh, Bu_kinh_phi FROM svMucHocPhiTinChi WHERE Hoc_ky = @hk1 AND Nam_hoc = @nh1",
                DBHelper.P("@hk1", Hoc_ky_old), DBHelper.P("@nh1", Nam_hoc_old), DBHelper.P("@hk2", Hoc_ky_new), DBHelper.P("@nh2", Nam_hoc_new))
        End Function
    End Class
End Namespace
