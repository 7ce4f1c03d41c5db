Imports MySqlConnector

Namespace DBManager
    ''' <summary>Banks through which students pay online (svNganHangThanhToanOnline).</summary>
    Public Class NganHangThanhToanOnline_DAL
        Public Function Load_NganHangThanhToanOnline_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID_ngan_hang, Ma_ngan_hang, Ten_ngan_hang, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung FROM svNganHangThanhToanOnline ORDER BY Ten_ngan_hang")
        End Function

        Private Shared Function Values(ByVal Ma As String, ByVal Ten As String, ByVal So_tai_khoan As String, ByVal Chu_tai_khoan As String, ByVal Chi_nhanh As String, ByVal Su_dung As Boolean) As MySqlParameter()
            Return {DBHelper.P("@ma", If(Ma, "")), DBHelper.P("@ten", Ten), DBHelper.P("@tk", If(So_tai_khoan, "")), DBHelper.P("@chu", If(Chu_tai_khoan, "")),
                DBHelper.P("@cn", If(Chi_nhanh, "")), DBHelper.P("@sd", Su_dung)}
        End Function

        ''' <summary>Returns the new ID_ngan_hang.</summary>
        Public Function Insert_NganHangThanhToanOnline(ByVal Ma As String, ByVal Ten As String, ByVal So_tai_khoan As String, ByVal Chu_tai_khoan As String, ByVal Chi_nhanh As String, ByVal Su_dung As Boolean) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svNganHangThanhToanOnline (Ma_ngan_hang, Ten_ngan_hang, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung)" &
                " VALUES (@ma, @ten, @tk, @chu, @cn, @sd)", Values(Ma, Ten, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung))
        End Function

        Public Function Update_NganHangThanhToanOnline(ByVal ID_ngan_hang As Integer, ByVal Ma As String, ByVal Ten As String, ByVal So_tai_khoan As String, ByVal Chu_tai_khoan As String, ByVal Chi_nhanh As String, ByVal Su_dung As Boolean) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svNganHangThanhToanOnline SET Ma_ngan_hang = @ma, Ten_ngan_hang = @ten, So_tai_khoan = @tk, Chu_tai_khoan = @chu," &
                " Chi_nhanh = @cn, Su_dung = @sd WHERE ID_ngan_hang = @id", Values(Ma, Ten, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung).Append(DBHelper.P("@id", ID_ngan_hang)).ToArray())
        End Function

        Public Function Delete_NganHangThanhToanOnline(ByVal ID_ngan_hang As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svNganHangThanhToanOnline WHERE ID_ngan_hang = @id", DBHelper.P("@id", ID_ngan_hang))
        End Function
    End Class
End Namespace
