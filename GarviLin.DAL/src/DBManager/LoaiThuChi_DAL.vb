Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Fee and expense items (svLoaiThuChi), and the start number and series of each user's receipts per
    ''' receipt kind and Gian_thu (svBienLaiThuSoPhieu, one row of svLoaiThu per kind).
    ''' </summary>
    Public Class LoaiThuChi_DAL
        Private Const Cols As String = "ID_thu_chi, Ten_thu_chi, So_tien, Thu_chi, Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai, Khoan_thu_ktx"

        Public Function Load_LoaiThuChi() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT " & Cols & " FROM svLoaiThuChi ORDER BY Thu_chi DESC, Ten_thu_chi")
        End Function

        ''' <summary>Every other table that refers to a fee item (has a column ID_thu_chi).</summary>
        Private Shared Function BangDungKhoanThu() As List(Of String)
            Dim dt As DataTable = DBHelper.ExecuteDataTable("SELECT TABLE_NAME FROM information_schema.COLUMNS WHERE TABLE_SCHEMA = DATABASE()" &
                " AND COLUMN_NAME = 'ID_thu_chi' AND TABLE_NAME <> 'svLoaiThuChi'")
            Return dt.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToList()
        End Function

        ''' <summary>True when a receipt line, due, exemption, admission fee ... refers to the item.</summary>
        Public Function CheckUsed_LoaiThuChi(ByVal ID_thu_chi As Integer) As Boolean
            For Each t As String In BangDungKhoanThu()
                If DBHelper.ExecuteScalar("SELECT 1 FROM `" & t & "` WHERE ID_thu_chi = @id LIMIT 1", DBHelper.P("@id", ID_thu_chi)) IsNot Nothing Then Return True
            Next
            Return False
        End Function

        Public Function Delete_LoaiThuChi(ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svLoaiThuChi WHERE ID_thu_chi = @id", DBHelper.P("@id", ID_thu_chi))
        End Function

        Private Shared Function Values(ByVal o As Entity.Entity.LoaiThuChi) As MySqlParameter()
            Return {DBHelper.P("@Ten", o.Ten_thu_chi), DBHelper.P("@St", o.So_tien), DBHelper.P("@Tc", o.Thu_chi), DBHelper.P("@Hp", o.Hoc_phi),
                DBHelper.P("@Kp", o.Kinh_phi_DT), DBHelper.P("@Hl", o.Hoc_lai), DBHelper.P("@Tl", o.Thi_lai)}
        End Function

        Public Function Update_LoaiThuChi(ByVal o As Entity.Entity.LoaiThuChi, ByVal ID_thu_chi As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svLoaiThuChi SET Ten_thu_chi=@Ten, So_tien=@St, Thu_chi=@Tc, Hoc_phi=@Hp, Kinh_phi_DT=@Kp, Hoc_lai=@Hl, Thi_lai=@Tl" &
                " WHERE ID_thu_chi = @id", Values(o).Append(DBHelper.P("@id", ID_thu_chi)).ToArray())
        End Function

        ''' <summary>Returns the new ID_thu_chi.</summary>
        Public Function Insert_LoaiThuChi(ByVal o As Entity.Entity.LoaiThuChi) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, So_tien, Thu_chi, Hoc_phi, Kinh_phi_DT, Hoc_lai, Thi_lai)" &
                " VALUES (@Ten, @St, @Tc, @Hp, @Kp, @Hl, @Tl)", Values(o))
        End Function

        ''' <summary>
        ''' Moves every use of item ID_phu (receipt lines, dues, exemptions, admission fees ...) to item
        ''' ID_chinh, in one transaction. A row that would clash with a row the main item already has (same
        ''' key) is dropped: the main item's row stays. Returns 1 when the merge ran, 0 when the two ids are
        ''' the same or the other item does not exist (the caller then keeps it).
        ''' </summary>
        Public Function Syn_LoaiThuChi(ByVal ID_chinh As Integer, ByVal ID_phu As Integer) As Integer
            If ID_chinh = ID_phu Then Return 0
            If DBHelper.ExecuteScalar("SELECT 1 FROM svLoaiThuChi WHERE ID_thu_chi = @id", DBHelper.P("@id", ID_phu)) Is Nothing Then Return 0
            Dim bang As List(Of String) = BangDungKhoanThu()
            Using cn As MySqlConnection = DBHelper.GetConnection(), tr As MySqlTransaction = cn.BeginTransaction()
                For Each t As String In bang
                    For Each sql As String In {"UPDATE IGNORE `" & t & "` SET ID_thu_chi = @chinh WHERE ID_thu_chi = @phu", "DELETE FROM `" & t & "` WHERE ID_thu_chi = @phu"}
                        Using cmd As New MySqlCommand(sql, cn, tr)
                            cmd.Parameters.Add(DBHelper.P("@chinh", ID_chinh))
                            cmd.Parameters.Add(DBHelper.P("@phu", ID_phu))
                            cmd.ExecuteNonQuery()
                        End Using
                    Next
                Next
                tr.Commit()
            End Using
            Return 1
        End Function

        ''' <summary>One row per receipt kind with the user's series and start number for Gian_thu (blank when none is stored).</summary>
        Public Function Load_SoPhieuPhieuThu_List(ByVal UserName As String, ByVal Gian_thu As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT k.Loai_thu, k.Ten_loai_thu, IFNULL(s.So_phieu_header,'') AS So_phieu_header, s.So_phieu_bat_dau" &
                " FROM svLoaiThu k LEFT JOIN svBienLaiThuSoPhieu s ON s.Loai_thu = k.Loai_thu AND s.UserName = @u AND s.Gian_thu = @g ORDER BY k.Loai_thu",
                DBHelper.P("@u", UserName), DBHelper.P("@g", Gian_thu))
        End Function

        Private Shared Function SoPhieu(ByVal So_phieu_bat_dau As Integer, ByVal UserName As String, ByVal Loai_thu As Integer, ByVal So_phieu_header As String, ByVal Gian_thu As Integer) As MySqlParameter()
            Return {DBHelper.P("@bd", So_phieu_bat_dau), DBHelper.P("@u", UserName), DBHelper.P("@l", Loai_thu), DBHelper.P("@h", If(So_phieu_header, "")), DBHelper.P("@g", Gian_thu)}
        End Function

        Public Function CheckExist_BienLaiThuSoPhieu(ByVal UserName As String, ByVal Loai_thu As Integer, ByVal Gian_thu As Integer) As Boolean
            Return DBHelper.ExecuteScalar("SELECT 1 FROM svBienLaiThuSoPhieu WHERE UserName = @u AND Loai_thu = @l AND Gian_thu = @g",
                DBHelper.P("@u", UserName), DBHelper.P("@l", Loai_thu), DBHelper.P("@g", Gian_thu)) IsNot Nothing
        End Function

        Public Function Update_BienLaiThuSoPhieu(ByVal So_phieu_bat_dau As Integer, ByVal UserName As String, ByVal Loai_thu As Integer, ByVal So_phieu_header As String, ByVal Gian_thu As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThuSoPhieu SET So_phieu_bat_dau = @bd, So_phieu_header = @h WHERE UserName = @u AND Loai_thu = @l AND Gian_thu = @g",
                SoPhieu(So_phieu_bat_dau, UserName, Loai_thu, So_phieu_header, Gian_thu))
        End Function

        Public Function Insert_BienLaiThuSoPhieu(ByVal So_phieu_bat_dau As Integer, ByVal UserName As String, ByVal Loai_thu As Integer, ByVal So_phieu_header As String, ByVal Gian_thu As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuSoPhieu (UserName, Loai_thu, Gian_thu, So_phieu_header, So_phieu_bat_dau) VALUES (@u, @l, @g, @h, @bd)",
                SoPhieu(So_phieu_bat_dau, UserName, Loai_thu, So_phieu_header, Gian_thu))
        End Function
    End Class
End Namespace
