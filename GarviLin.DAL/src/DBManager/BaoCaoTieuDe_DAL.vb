Imports GarviLin.Entity.Entity

Namespace DBManager
    Public Class BaoCaoTieuDe_DAL
        Private Const Cols As String = "Tieu_de_ten_bo, Tieu_de_Ten_truong, Tieu_de_chuc_danh1, Tieu_de_chuc_danh2, Tieu_de_chuc_danh3, Tieu_de_chuc_danh4, " &
            "Tieu_de_nguoi_ky1, Tieu_de_nguoi_ky2, Tieu_de_nguoi_ky3, Tieu_de_nguoi_ky4, Tieu_de_noi_ky"

        ''' <summary>The user's own title row first, then the unit's common row (UserID 0).</summary>
        Public Function Load_BaoCaoTieuDe(ByVal ID_dv As String, ByVal UserID As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_dv, UserID, " & Cols & " FROM htBaoCaoTieuDe WHERE ID_dv=@ID_dv AND UserID IN (@UserID, 0) ORDER BY UserID DESC",
                DBHelper.P("@ID_dv", ID_dv), DBHelper.P("@UserID", UserID))
        End Function

        ''' <summary>Writes the row of (ID_dv, UserID), creating it when missing.</summary>
        Public Function Save_BaoCaoTieuDe(ByVal obj As BaoCaoTieuDe) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO htBaoCaoTieuDe (ID_dv, UserID, " & Cols & ") VALUES (@ID_dv, @UserID, @bo, @truong, @cd1, @cd2, @cd3, @cd4, @nk1, @nk2, @nk3, @nk4, @noi) " &
                "ON DUPLICATE KEY UPDATE Tieu_de_ten_bo=@bo, Tieu_de_Ten_truong=@truong, Tieu_de_chuc_danh1=@cd1, Tieu_de_chuc_danh2=@cd2, Tieu_de_chuc_danh3=@cd3, Tieu_de_chuc_danh4=@cd4, " &
                "Tieu_de_nguoi_ky1=@nk1, Tieu_de_nguoi_ky2=@nk2, Tieu_de_nguoi_ky3=@nk3, Tieu_de_nguoi_ky4=@nk4, Tieu_de_noi_ky=@noi",
                DBHelper.P("@ID_dv", obj.ID_dv), DBHelper.P("@UserID", obj.UserID), DBHelper.P("@bo", obj.Tieu_de_ten_bo), DBHelper.P("@truong", obj.Tieu_de_Ten_truong),
                DBHelper.P("@cd1", obj.Tieu_de_chuc_danh1), DBHelper.P("@cd2", obj.Tieu_de_chuc_danh2), DBHelper.P("@cd3", obj.Tieu_de_chuc_danh3), DBHelper.P("@cd4", obj.Tieu_de_chuc_danh4),
                DBHelper.P("@nk1", obj.Tieu_de_nguoi_ky1), DBHelper.P("@nk2", obj.Tieu_de_nguoi_ky2), DBHelper.P("@nk3", obj.Tieu_de_nguoi_ky3), DBHelper.P("@nk4", obj.Tieu_de_nguoi_ky4),
                DBHelper.P("@noi", obj.Tieu_de_noi_ky))
        End Function
    End Class
End Namespace
