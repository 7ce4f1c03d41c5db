Imports MySqlConnector
Imports GarviLin.Entity.Entity

Namespace DBManager
    ''' <summary>Connection settings of the Viettel/BKAV e-invoice service (svHoaDonDienTuViettelCauHinh).</summary>
    Public Class HoaDonDienTuViettelCauHinh_DAL
        Private Shared ReadOnly Cot As String() = {"UserName", "PassWord", "templateCode", "invoiceSeries", "LinkAPI", "sellerLegalName", "sellerAddressLine",
            "sellerTaxCode", "sellerPhoneNumber", "sellerEmail", "sellerBankName", "sellerBankAccount", "Supplier"}

        Private Shared Function Params(ByVal obj As HoaDonDienTuViettelCauHinh) As List(Of MySqlParameter)
            Return Cot.Select(Function(c) DBHelper.P("@" & c, If(CStr(GetType(HoaDonDienTuViettelCauHinh).GetProperty(c).GetValue(obj)), ""))).ToList()
        End Function

        Public Function Load_HoaDonDienTuViettelCauHinh_List() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT ID, " & String.Join(", ", Cot) & " FROM svHoaDonDienTuViettelCauHinh ORDER BY ID")
        End Function

        Public Function Insert_HoaDonDienTuViettelCauHinh(ByVal obj As HoaDonDienTuViettelCauHinh) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svHoaDonDienTuViettelCauHinh (" & String.Join(", ", Cot) & ") VALUES (" &
                String.Join(", ", Cot.Select(Function(c) "@" & c)) & ")", Params(obj).ToArray())
        End Function

        Public Function Update_HoaDonDienTuViettelCauHinh(ByVal obj As HoaDonDienTuViettelCauHinh, ByVal ID As Integer) As Integer
            Dim prms = Params(obj)
            prms.Add(DBHelper.P("@ID", ID))
            Return DBHelper.ExecuteNonQuery("UPDATE svHoaDonDienTuViettelCauHinh SET " & String.Join(", ", Cot.Select(Function(c) c & "=@" & c)) & " WHERE ID=@ID", prms.ToArray())
        End Function
    End Class
End Namespace
