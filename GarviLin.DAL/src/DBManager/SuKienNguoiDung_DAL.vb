Namespace DBManager
    Public Class SuKienNguoiDung_DAL
        Public Function Insert_SuKienNguoiDung(ByVal UserName As String, ByVal ID_quyen As Integer, ByVal Loai_su_kien As Integer, ByVal Noi_dung As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO htSuKienNguoiDung (UserName, Thoi_gian, ID_quyen, Loai_su_kien, Noi_dung) " &
                "VALUES (@UserName, NOW(), @ID_quyen, @Loai_su_kien, @Noi_dung)",
                DBHelper.P("@UserName", UserName), DBHelper.P("@ID_quyen", ID_quyen),
                DBHelper.P("@Loai_su_kien", Loai_su_kien), DBHelper.P("@Noi_dung", Noi_dung))
        End Function
    End Class
End Namespace
