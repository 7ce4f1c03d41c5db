Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>Receipt (Thu) and payment (Chi) vouchers of training contracts (table HopDongDaoTaoThanhToan).</summary>
    Public Class HopDongDaoTaoThanhToan_DAL
        Public Function Load_HopDongDaoTaoThanhToan_List(ByVal ID_hd As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT 0 AS Chon, ID_tt, ID_hd, So_chung_tu, Ngay_chung_tu, Nguoi_nop, Dia_chi, Noi_dung, So_tien, Thu, Chi, Ghi_chu," &
                                             " CreateUserName, ModifyUserName, CreateDate, ModifyDate FROM HopDongDaoTaoThanhToan" &
                                             " WHERE ID_hd = @ID_hd ORDER BY Ngay_chung_tu, ID_tt", DBHelper.P("@ID_hd", ID_hd))
        End Function

        ''' <summary>One voucher with its contract, for printing.</summary>
        Public Function Load_HopDongDaoTaoThanhToanChungTu_List(ByVal ID_tt As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT t.ID_tt, t.ID_hd, t.So_chung_tu, t.Ngay_chung_tu, t.Nguoi_nop, t.Dia_chi, t.Noi_dung, t.So_tien, t.Thu, t.Chi, t.Ghi_chu," &
                                             " h.So_HD, h.Ngay_ky_hd, h.Ma_lop, h.Ten_lop, h.Khoa FROM HopDongDaoTaoThanhToan t" &
                                             " INNER JOIN HopDongDaoTao h ON h.ID_hd = t.ID_hd WHERE t.ID_tt = @ID_tt", DBHelper.P("@ID_tt", ID_tt))
        End Function

        Private Const Fields As String = "ID_hd = @ID_hd, So_chung_tu = @So_chung_tu, Ngay_chung_tu = @Ngay_chung_tu, Nguoi_nop = @Nguoi_nop," &
            " Dia_chi = @Dia_chi, Noi_dung = @Noi_dung, So_tien = @So_tien, Thu = @Thu, Chi = @Chi, Ghi_chu = @Ghi_chu"

        Private Shared Function Params(ByVal o As HopDongDaoTaoThanhToan, ByVal userParam As String, ByVal user As String) As MySqlConnector.MySqlParameter()
            Return {DBHelper.P("@ID_hd", o.ID_hd), DBHelper.P("@So_chung_tu", If(o.So_chung_tu, "")),
                    DBHelper.P("@Ngay_chung_tu", If(o.Ngay_chung_tu = Nothing, Now, o.Ngay_chung_tu)),
                    DBHelper.P("@Nguoi_nop", If(o.Nguoi_nop, "")), DBHelper.P("@Dia_chi", If(o.Dia_chi, "")), DBHelper.P("@Noi_dung", If(o.Noi_dung, "")),
                    DBHelper.P("@So_tien", o.So_tien), DBHelper.P("@Thu", o.Thu), DBHelper.P("@Chi", o.Chi), DBHelper.P("@Ghi_chu", If(o.Ghi_chu, "")),
                    DBHelper.P(userParam, If(user, ""))}
        End Function

        ''' <summary>Returns the new ID_tt.</summary>
        Public Function Insert_HopDongDaoTaoThanhToan(ByVal obj As HopDongDaoTaoThanhToan) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO HopDongDaoTaoThanhToan SET " & Fields & ", CreateUserName = @CreateUserName, CreateDate = NOW()",
                                          Params(obj, "@CreateUserName", obj.CreateUserName))
        End Function

        ''' <summary>Keeps the contract the voucher belongs to, and who created it.</summary>
        Public Function Update_HopDongDaoTaoThanhToan(ByVal obj As HopDongDaoTaoThanhToan, ByVal ID_tt As Integer) As Integer
            Dim prms As New List(Of MySqlConnector.MySqlParameter)(Params(obj, "@ModifyUserName", obj.ModifyUserName))
            prms.Add(DBHelper.P("@ID_tt", ID_tt))
            Return DBHelper.ExecuteNonQuery("UPDATE HopDongDaoTaoThanhToan SET " & Fields.Replace("ID_hd = @ID_hd, ", "") &
                                            ", ModifyUserName = @ModifyUserName, ModifyDate = NOW() WHERE ID_tt = @ID_tt", prms.ToArray())
        End Function

        Public Function Delete_HopDongDaoTaoThanhToan(ByVal ID_tt As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM HopDongDaoTaoThanhToan WHERE ID_tt = @ID_tt", DBHelper.P("@ID_tt", ID_tt))
        End Function
    End Class
End Namespace
