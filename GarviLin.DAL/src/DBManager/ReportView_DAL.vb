Namespace DBManager
    Public Class ReportView_DAL
        Public Function LoadReportNote(ByVal ReportName As String) As String
            Dim o As Object = DBHelper.ExecuteScalar("SELECT ReportNote FROM htBaoCao WHERE ReportName=@ReportName", DBHelper.P("@ReportName", ReportName))
            Return If(o Is Nothing OrElse IsDBNull(o), "", CStr(o))
        End Function

        ''' <summary>Print-menu reports of every screen (or of one screen when Form_name is given), as the screens registered them.</summary>
        Public Function Load_ThietLapHienThiBaoCao_List(ByVal Form_name As String) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_thiet_lap, Form_name, Item_name, Item_text, Hien_thi FROM htThietLapHienThiBaoCao " &
                "WHERE @Form_name='' OR Form_name=@Form_name ORDER BY Form_name, ID_thiet_lap", DBHelper.P("@Form_name", Form_name))
        End Function

        Public Function Insert_ThietLapHienThiBaoCao(ByVal Form_name As String, ByVal Item_name As String, ByVal Item_text As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT IGNORE INTO htThietLapHienThiBaoCao (Form_name, Item_name, Item_text, Hien_thi) VALUES (@Form_name, @Item_name, @Item_text, 1)",
                DBHelper.P("@Form_name", Form_name), DBHelper.P("@Item_name", Item_name), DBHelper.P("@Item_text", Item_text))
        End Function

        Public Function Update_ThietLapHienThiBaoCao(ByVal ID_thiet_lap As Integer, ByVal Hien_thi As Boolean) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE htThietLapHienThiBaoCao SET Hien_thi=@Hien_thi WHERE ID_thiet_lap=@ID_thiet_lap",
                DBHelper.P("@Hien_thi", Hien_thi), DBHelper.P("@ID_thiet_lap", ID_thiet_lap))
        End Function
    End Class
End Namespace
