Namespace DBManager
    ''' <summary>Annual-system tuition debts (svDanhSachNoHocPhiNienChe), one per student and term.</summary>
    Public Class DanhSachNoHocPhiNienChe_DAL
        Private Const KEY As String = "ID_sv=@ID_sv AND Hoc_ky=@Hoc_ky AND Nam_hoc=@Nam_hoc"

        Private Shared Function KeyParams(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As MySqlConnector.MySqlParameter()
            Return {DBHelper.P("@ID_sv", ID_sv), DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc)}
        End Function

        Public Function Load_DanhSachNoHocPhiNienChe(ByVal dsID_lop As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & SinhVienCols & ", n.So_tien_no, n.Ngay_cap_nhat, n.UserName" &
                " FROM svDanhSachNoHocPhiNienChe n INNER JOIN svSinhVien s ON s.ID_sv=n.ID_sv INNER JOIN svLop l ON l.ID_lop=s.ID_lop" &
                " WHERE n.Hoc_ky=@Hoc_ky AND n.Nam_hoc=@Nam_hoc AND s.ID_lop IN (" & Ids(dsID_lop) & ") ORDER BY s.Ma_sv",
                DBHelper.P("@Hoc_ky", Hoc_ky), DBHelper.P("@Nam_hoc", Nam_hoc))
        End Function

        Public Function Insert_DanhSachNoHocPhiNienChe(ByVal o As Entity.Entity.DanhSachNoHocPhiNienChe) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachNoHocPhiNienChe (ID_sv, Hoc_ky, Nam_hoc, So_tien_no, Ngay_cap_nhat) VALUES (@ID_sv, @Hoc_ky, @Nam_hoc, @So_tien_no, NOW())",
                DBHelper.P("@ID_sv", o.ID_sv), DBHelper.P("@Hoc_ky", o.Hoc_ky), DBHelper.P("@Nam_hoc", o.Nam_hoc), DBHelper.P("@So_tien_no", o.So_tien_no))
        End Function

        Public Function Update_DanhSachNoHocPhiNienChe(ByVal o As Entity.Entity.DanhSachNoHocPhiNienChe, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Dim prms As New List(Of MySqlConnector.MySqlParameter)(KeyParams(ID_sv, Hoc_ky, Nam_hoc))
            prms.Add(DBHelper.P("@So_tien_no", o.So_tien_no))
            Return DBHelper.ExecuteNonQuery("UPDATE svDanhSachNoHocPhiNienChe SET So_tien_no=@So_tien_no, Ngay_cap_nhat=NOW() WHERE " & KEY, prms.ToArray())
        End Function

        Public Function Delete_DanhSachNoHocPhiNienChe(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svDanhSachNoHocPhiNienChe WHERE " & KEY, KeyParams(ID_sv, Hoc_ky, Nam_hoc))
        End Function

        Public Function CheckExist_DanhSachNoHocPhiNienChe(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svDanhSachNoHocPhiNienChe WHERE " & KEY, KeyParams(ID_sv, Hoc_ky, Nam_hoc))) > 0
        End Function
    End Class
End Namespace
