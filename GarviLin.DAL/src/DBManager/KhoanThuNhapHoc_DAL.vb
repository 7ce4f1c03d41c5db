Imports MySqlConnector

Namespace DBManager
    ''' <summary>Admission fees per school year, programme, major and fee item (svKhoanThuNhapHoc).</summary>
    Public Class KhoanThuNhapHoc_DAL
        Public Function Load_DanhMucHeDaoTao_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_he, Ten_he FROM svHe ORDER BY Ten_he")
        End Function

        Public Function Load_DanhMucNganhDaoTao_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_nganh, Ten_nganh FROM svNganh ORDER BY Ten_nganh")
        End Function

        ''' <summary>
        ''' One row per major and collected fee item, with the stored amount of the year and programme
        ''' (So_tien NULL = none stored) and Chon_mac_dinh (ticked by default on an admission receipt).
        ''' </summary>
        Public Function Load_KhoanThu_NhapHoc_List(ByVal Nam_hoc As String, ByVal ID_he As Integer) As DataTable
            Dim dt As DataTable = DBHelper.ExecuteDataTable("SELECT n.ID_nganh, n.Ten_nganh, t.ID_thu_chi, t.Ten_thu_chi, k.So_tien, IFNULL(k.Chon_mac_dinh,0) AS Chon_mac_dinh" &
                " FROM svNganh n CROSS JOIN svLoaiThuChi t LEFT JOIN svKhoanThuNhapHoc k ON k.ID_nganh = n.ID_nganh AND k.ID_thu_chi = t.ID_thu_chi" &
                " AND k.Nam_hoc = @nh AND k.ID_he = @he WHERE t.Thu_chi = 1 ORDER BY n.Ten_nganh, t.Ten_thu_chi",
                DBHelper.P("@nh", Nam_hoc), DBHelper.P("@he", ID_he))
            Return CotLogic.AsBoolean(dt, "Chon_mac_dinh")
        End Function

        Private Shared Function Key(ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As MySqlParameter()
            Return {DBHelper.P("@nh", Nam_hoc), DBHelper.P("@he", ID_he), DBHelper.P("@ng", ID_nganh), DBHelper.P("@tc", ID_thu_chi)}
        End Function

        Private Const WhereKey As String = " WHERE Nam_hoc = @nh AND ID_he = @he AND ID_nganh = @ng AND ID_thu_chi = @tc"

        Public Function CheckExist_KhoanThuNhapHoc(ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svKhoanThuNhapHoc" & WhereKey, Key(Nam_hoc, ID_he, ID_nganh, ID_thu_chi)) IsNot Nothing
        End Function

        Public Function Update_KhoanThuNhapHoc(ByVal o As Entity.Entity.KhoanThuNhapHoc, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svKhoanThuNhapHoc SET So_tien = @st, Chon_mac_dinh = @md" & WhereKey,
                Key(Nam_hoc, ID_he, ID_nganh, ID_thu_chi).Concat({DBHelper.P("@st", o.So_tien), DBHelper.P("@md", o.Chon_mac_dinh)}).ToArray())
        End Function

        Public Function Insert_KhoanThuNhapHoc(ByVal o As Entity.Entity.KhoanThuNhapHoc) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svKhoanThuNhapHoc (Nam_hoc, ID_he, ID_nganh, ID_thu_chi, So_tien, Chon_mac_dinh) VALUES (@nh, @he, @ng, @tc, @st, @md)",
                Key(o.Nam_hoc, o.ID_he, o.ID_nganh, o.ID_thu_chi).Concat({DBHelper.P("@st", o.So_tien), DBHelper.P("@md", o.Chon_mac_dinh)}).ToArray())
        End Function

        Public Function Delete_KhoanThuNhapHoc(ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal ID_nganh As Integer, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svKhoanThuNhapHoc" & WhereKey, Key(Nam_hoc, ID_he, ID_nganh, ID_thu_chi))
        End Function

        ''' <summary>Copies every admission fee of the old year to the new one; fees the new year already has are kept.</summary>
        Public Function Coppy_KhoanThuNhapHoc(ByVal Nam_hoc_cu As String, ByVal Nam_hoc_moi As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svKhoanThuNhapHoc (Nam_hoc, ID_he, ID_nganh, ID_thu_chi, So_tien, Chon_mac_dinh)" &
                " SELECT @moi, ID_he, ID_nganh, ID_thu_chi, So_tien, Chon_mac_dinh FROM svKhoanThuNhapHoc WHERE Nam_hoc = @cu",
                DBHelper.P("@cu", Nam_hoc_cu), DBHelper.P("@moi", Nam_hoc_moi))
        End Function
    End Class
End Namespace
