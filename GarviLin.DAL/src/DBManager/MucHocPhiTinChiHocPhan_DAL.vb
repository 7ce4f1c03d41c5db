Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Per-credit rates of single courses (svMucHocPhiTinChiHocPhan) of a term, year, round, programme and fee
    ''' category, keyed by those and ID_mon.
    ''' </summary>
    Public Class MucHocPhiTinChiHocPhan_DAL
        Private Shared Function Key(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As MySqlParameter()
            Return {DBHelper.P("@hk", Hoc_ky), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@he", ID_he), DBHelper.P("@dot", Dot), DBHelper.P("@dt", ID_doi_tuong_hoc_phi), DBHelper.P("@mon", ID_mon)}
        End Function

        Private Const WhereKey As String = " WHERE Hoc_ky = @hk AND Nam_hoc = @nh AND ID_he = @he AND Dot = @dot AND ID_doi_tuong_hoc_phi = @dt AND ID_mon = @mon"

        ''' <summary>One row per course (ID_mon, Ky_hieu, Ten_mon, So_tin_chi) with its stored rate (So_tien NULL = none).</summary>
        Public Function Load_MucHocPhiTinChiHocPhan_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer, ByVal ID_doi_tuong_hoc_phi As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT m.ID_mon, m.Ky_hieu, m.Ten_mon, m.So_tin_chi, p.So_tien, p.So_tien_thuc_hanh FROM svMonHoc m" &
                " LEFT JOIN svMucHocPhiTinChiHocPhan p ON p.ID_mon = m.ID_mon AND p.Hoc_ky = @hk AND p.Nam_hoc = @nh AND p.ID_he = @he AND p.Dot = @dot" &
                " AND p.ID_doi_tuong_hoc_phi = @dt ORDER BY m.Ky_hieu", Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, 0))
        End Function

        Public Function Load_DanhMucHeDaoTao_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_he, Ten_he FROM svHe ORDER BY Ten_he")
        End Function

        ''' <summary>Copies every course rate of the old term to the new one; rates the new term already has are kept.</summary>
        Public Function Coppy_MucHocPhiTinChiHocPhan(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO svMucHocPhiTinChiHocPhan (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon, So_tien, So_tien_thuc_hanh)" &
                " SELECT @hk2, @nh2, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon, So_tien, So_tien_thuc_hanh FROM svMucHocPhiTinChiHocPhan WHERE Hoc_ky = @hk1 AND Nam_hoc = @nh1",
                DBHelper.P("@hk1", Hoc_ky_old), DBHelper.P("@nh1", Nam_hoc_old), DBHelper.P("@hk2", Hoc_ky_new), DBHelper.P("@nh2", Nam_hoc_new))
        End Function

        Public Function Insert_MucHocPhiTinChiHocPhan(ByVal o As Entity.Entity.MucHocPhiTinChiHocPhan) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svMucHocPhiTinChiHocPhan (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon, So_tien, So_tien_thuc_hanh)" &
                " VALUES (@hk, @nh, @he, @dot, @dt, @mon, @st, @th)", Key(o.Hoc_ky, o.Nam_hoc, o.ID_he, o.Dot, o.ID_doi_tuong_hoc_phi, o.ID_mon).Concat(
                {DBHelper.P("@st", o.So_tien), DBHelper.P("@th", o.So_tien_thuc_hanh)}).ToArray())
        End Function

        Public Function Update_MucHocPhiTinChiHocPhan(ByVal o As Entity.Entity.MucHocPhiTinChiHocPhan, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svMucHocPhiTinChiHocPhan SET So_tien = @st, So_tien_thuc_hanh = @th" & WhereKey,
                Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon).Concat({DBHelper.P("@st", o.So_tien), DBHelper.P("@th", o.So_tien_thuc_hanh)}).ToArray())
        End Function

        Public Function Delete_MucHocPhiTinChiHocPhan(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svMucHocPhiTinChiHocPhan" & WhereKey, Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon))
        End Function

        Public Function CheckExist_MucHocPhiTinChiHocPhan(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal ID_he As Integer, ByVal Dot As Integer, ByVal ID_doi_tuong_hoc_phi As Integer, ByVal ID_mon As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svMucHocPhiTinChiHocPhan" & WhereKey, Key(Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon)) IsNot Nothing
        End Function
    End Class
End Namespace
