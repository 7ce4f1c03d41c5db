Namespace DBManager
    Public Class ThamSoHeThong_DAL
        Public Function Load_ThamSoHeThong(ByVal ID_phan_he As Integer) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_tham_so, ID_phan_he, Ten_tham_so, Gia_tri, Mo_ta FROM htThamSoHeThong WHERE ID_phan_he=@ID_phan_he ORDER BY ID_tham_so",
                DBHelper.P("@ID_phan_he", ID_phan_he))
        End Function

        Public Function Doc_tham_so(ByVal ID_phan_he As Integer, ByVal Ten_tham_so As String) As Object
            Return DBHelper.ExecuteScalar("SELECT Gia_tri FROM htThamSoHeThong WHERE ID_phan_he=@ID_phan_he AND Ten_tham_so=@Ten_tham_so",
                DBHelper.P("@ID_phan_he", ID_phan_he), DBHelper.P("@Ten_tham_so", Ten_tham_so))
        End Function

        Public Function Update_ThamSoHeThong(ByVal ID_tham_so As Integer, ByVal Gia_tri As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE htThamSoHeThong SET Gia_tri=@Gia_tri WHERE ID_tham_so=@ID_tham_so",
                DBHelper.P("@Gia_tri", Gia_tri), DBHelper.P("@ID_tham_so", ID_tham_so))
        End Function
    End Class
End Namespace
