Namespace DBManager
    Public Class NguoiDung_DAL
        Public Function Load_NguoiDung(ByVal UserName As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT * FROM htNguoiDung WHERE UserName=@UserName", DBHelper.P("@UserName", UserName))
        End Function

        ''' <summary>The functions the user may open, with add/edit/delete rights, in menu order.</summary>
        Public Function Load_Quyen(ByVal UserID As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT q.ID_quyen, q.Ten_quyen, q.ID_nhom_quyen, n.Them, n.Sua, n.Xoa " &
                "FROM htNguoiDungQuyen n INNER JOIN htQuyen q ON q.ID_quyen=n.ID_quyen " &
                "WHERE n.UserID=@UserID ORDER BY q.ID_nhom_quyen, q.STT, q.ID_quyen", DBHelper.P("@UserID", UserID))
        End Function

        ''' <summary>Class access rows: ID_he, ID_khoa, Khoa_hoc (0 = any).</summary>
        Public Function Load_HeAccess(ByVal UserID As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_he, ID_khoa, Khoa_hoc FROM htNguoiDungLop WHERE UserID=@UserID ORDER BY ID", DBHelper.P("@UserID", UserID))
        End Function

        Public Function Update_PassWord(ByVal UserID As Integer, ByVal PassWord_hash As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE htNguoiDung SET PassWord=@PassWord WHERE UserID=@UserID",
                DBHelper.P("@PassWord", PassWord_hash), DBHelper.P("@UserID", UserID))
        End Function
    End Class
End Namespace
