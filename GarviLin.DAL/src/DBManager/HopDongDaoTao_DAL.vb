Imports MySqlConnector
Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>Training contracts (table HopDongDaoTao) with what their vouchers have paid in (Thu) and out (Chi).</summary>
    Public Class HopDongDaoTao_DAL
        Private Const SelectList As String =
            "SELECT h.ID_hd, h.So_HD, h.Ngay_ky_hd, h.Ma_lop, h.Ten_lop, h.Khoa, h.Ngay_khai_giang, h.Dia_chi, h.Dien_thoai_lien_lac," &
            " h.So_hoc_vien, h.Muc_hoc_phi, h.So_tien_bo_sung1, h.Dien_giai_bo_sung1, h.So_tien_bo_sung2, h.Dien_giai_bo_sung2," &
            " h.Thanh_toan_dot1, h.Thanh_toan_dot2, h.Thanh_toan_dot3, h.Thanh_toan_dot4," &
            " h.Han_thanh_toan_dot1, h.Han_thanh_toan_dot2, h.Han_thanh_toan_dot3, h.Han_thanh_toan_dot4," &
            " h.So_tien_tra_benA, h.Dien_giai_tra_benA, h.Ghi_chu, h.Noi_dung_hop_dong, h.Ngay_ket_thuc_hop_dong, h.Thanh_ly_hop_dong," &
            " h.So_tin_chi, h.Chi_phi_tin_chi, h.CreateUserName, h.ModifyUserName, h.CreateDate, h.ModifyDate," &
            " h.So_hoc_vien * h.Muc_hoc_phi AS Thanh_tien," &
            " h.So_hoc_vien * h.Muc_hoc_phi + h.So_tien_bo_sung1 + h.So_tien_bo_sung2 AS Tong_thu," &
            " IFNULL(t.Da_thu, 0) AS Da_thanh_toan," &
            " h.So_hoc_vien * h.Muc_hoc_phi + h.So_tien_bo_sung1 + h.So_tien_bo_sung2 - IFNULL(t.Da_thu, 0) AS So_tien_con_lai," &
            " IFNULL(t.Da_chi, 0) AS So_tien_da_tra_benA," &
            " h.So_tien_tra_benA - IFNULL(t.Da_chi, 0) AS So_tien_con_lai_benA" &
            " FROM HopDongDaoTao h LEFT JOIN (SELECT ID_hd, SUM(CASE WHEN Thu = 1 THEN So_tien ELSE 0 END) AS Da_thu," &
            " SUM(CASE WHEN Chi = 1 THEN So_tien ELSE 0 END) AS Da_chi FROM HopDongDaoTaoThanhToan GROUP BY ID_hd) t ON t.ID_hd = h.ID_hd"

        Public Function Load_HopDongDaoTao_List() As DataTable
            Return DBHelper.ExecuteDataTable(SelectList & " ORDER BY h.Ngay_ky_hd, h.ID_hd")
        End Function

        ''' <summary>Contracts already liquidated (True) or still open (False).</summary>
        Public Function Load_HopDongDaoTao_List(ByVal Thanh_ly_hop_dong As Boolean) As DataTable
            Return DBHelper.ExecuteDataTable(SelectList & " WHERE h.Thanh_ly_hop_dong = @Thanh_ly_hop_dong ORDER BY h.Ngay_ky_hd, h.ID_hd",
                                             DBHelper.P("@Thanh_ly_hop_dong", Thanh_ly_hop_dong))
        End Function

        Private Const Fields As String =
            "So_HD = @So_HD, Ngay_ky_hd = @Ngay_ky_hd, Ma_lop = @Ma_lop, Ten_lop = @Ten_lop, Khoa = @Khoa, Ngay_khai_giang = @Ngay_khai_giang," &
            " Dia_chi = @Dia_chi, Dien_thoai_lien_lac = @Dien_thoai_lien_lac, So_hoc_vien = @So_hoc_vien, Muc_hoc_phi = @Muc_hoc_phi," &
            " So_tien_bo_sung1 = @So_tien_bo_sung1, Dien_giai_bo_sung1 = @Dien_giai_bo_sung1, So_tien_bo_sung2 = @So_tien_bo_sung2," &
            " Dien_giai_bo_sung2 = @Dien_giai_bo_sung2, Thanh_toan_dot1 = @Thanh_toan_dot1, Thanh_toan_dot2 = @Thanh_toan_dot2," &
            " Thanh_toan_dot3 = @Thanh_toan_dot3, Thanh_toan_dot4 = @Thanh_toan_dot4, Han_thanh_toan_dot1 = @Han_thanh_toan_dot1," &
            " Han_thanh_toan_dot2 = @Han_thanh_toan_dot2, Han_thanh_toan_dot3 = @Han_thanh_toan_dot3, Han_thanh_toan_dot4 = @Han_thanh_toan_dot4," &
            " So_tien_tra_benA = @So_tien_tra_benA, Dien_giai_tra_benA = @Dien_giai_tra_benA, Ghi_chu = @Ghi_chu," &
            " Noi_dung_hop_dong = @Noi_dung_hop_dong, Ngay_ket_thuc_hop_dong = @Ngay_ket_thuc_hop_dong, Thanh_ly_hop_dong = @Thanh_ly_hop_dong"

        Private Shared Function Params(ByVal o As HopDongDaoTao) As List(Of MySqlParameter)
            Return New List(Of MySqlParameter) From {
                DBHelper.P("@So_HD", Text(o.So_HD)), DBHelper.P("@Ngay_ky_hd", Day(o.Ngay_ky_hd)),
                DBHelper.P("@Ma_lop", Text(o.Ma_lop)), DBHelper.P("@Ten_lop", Text(o.Ten_lop)), DBHelper.P("@Khoa", Text(o.Khoa)),
                DBHelper.P("@Ngay_khai_giang", Day(o.Ngay_khai_giang)), DBHelper.P("@Dia_chi", Text(o.Dia_chi)),
                DBHelper.P("@Dien_thoai_lien_lac", Text(o.Dien_thoai_lien_lac)), DBHelper.P("@So_hoc_vien", o.So_hoc_vien),
                DBHelper.P("@Muc_hoc_phi", o.Muc_hoc_phi), DBHelper.P("@So_tien_bo_sung1", o.So_tien_bo_sung1),
                DBHelper.P("@Dien_giai_bo_sung1", Text(o.Dien_giai_bo_sung1)), DBHelper.P("@So_tien_bo_sung2", o.So_tien_bo_sung2),
                DBHelper.P("@Dien_giai_bo_sung2", Text(o.Dien_giai_bo_sung2)),
                DBHelper.P("@Thanh_toan_dot1", Text(o.Thanh_toan_dot1)), DBHelper.P("@Thanh_toan_dot2", Text(o.Thanh_toan_dot2)),
                DBHelper.P("@Thanh_toan_dot3", Text(o.Thanh_toan_dot3)), DBHelper.P("@Thanh_toan_dot4", Text(o.Thanh_toan_dot4)),
                DBHelper.P("@Han_thanh_toan_dot1", Day(o.Han_thanh_toan_dot1)), DBHelper.P("@Han_thanh_toan_dot2", Day(o.Han_thanh_toan_dot2)),
                DBHelper.P("@Han_thanh_toan_dot3", Day(o.Han_thanh_toan_dot3)), DBHelper.P("@Han_thanh_toan_dot4", Day(o.Han_thanh_toan_dot4)),
                DBHelper.P("@So_tien_tra_benA", o.So_tien_tra_benA), DBHelper.P("@Dien_giai_tra_benA", Text(o.Dien_giai_tra_benA)),
                DBHelper.P("@Ghi_chu", Text(o.Ghi_chu)), DBHelper.P("@Noi_dung_hop_dong", o.Noi_dung_hop_dong),
                DBHelper.P("@Ngay_ket_thuc_hop_dong", Day(o.Ngay_ket_thuc_hop_dong)), DBHelper.P("@Thanh_ly_hop_dong", o.Thanh_ly_hop_dong)}
        End Function

        Private Shared Function Text(ByVal s As String) As String
            Return If(s, "")
        End Function

        ''' <summary>An unset Date (Nothing = 01/01/0001) is stored as NULL.</summary>
        Private Shared Function Day(ByVal d As Date) As Object
            If d = Nothing Then Return Nothing
            Return d
        End Function

        ''' <summary>Returns the new ID_hd.</summary>
        Public Function Insert_HopDongDaoTao(ByVal obj As HopDongDaoTao) As Integer
            Dim prms As List(Of MySqlParameter) = Params(obj)
            prms.Add(DBHelper.P("@CreateUserName", Text(obj.CreateUserName)))
            Return DBHelper.ExecuteInsert("INSERT INTO HopDongDaoTao SET " & Fields & ", CreateUserName = @CreateUserName, CreateDate = NOW()", prms.ToArray())
        End Function

        ''' <summary>Keeps who created the contract and when.</summary>
        Public Function Update_HopDongDaoTao(ByVal obj As HopDongDaoTao, ByVal ID_hd As Integer) As Integer
            Dim prms As List(Of MySqlParameter) = Params(obj)
            prms.Add(DBHelper.P("@ModifyUserName", Text(obj.ModifyUserName)))
            prms.Add(DBHelper.P("@ID_hd", ID_hd))
            Return DBHelper.ExecuteNonQuery("UPDATE HopDongDaoTao SET " & Fields & ", ModifyUserName = @ModifyUserName, ModifyDate = NOW() WHERE ID_hd = @ID_hd", prms.ToArray())
        End Function

        Public Function Update_HopDongDaoTao_DHCNDA(ByVal ID_hd As Integer, ByVal So_tin_chi As Integer, ByVal Chi_phi_tin_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE HopDongDaoTao SET So_tin_chi = @So_tin_chi, Chi_phi_tin_chi = @Chi_phi_tin_chi WHERE ID_hd = @ID_hd",
                                            DBHelper.P("@So_tin_chi", So_tin_chi), DBHelper.P("@Chi_phi_tin_chi", Chi_phi_tin_chi), DBHelper.P("@ID_hd", ID_hd))
        End Function

        ''' <summary>A contract that still has vouchers is refused by the database (foreign key).</summary>
        Public Function Delete_HopDongDaoTao(ByVal ID_hd As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM HopDongDaoTao WHERE ID_hd = @ID_hd", DBHelper.P("@ID_hd", ID_hd))
        End Function
    End Class
End Namespace
