Namespace DBManager
    Partial Public Class DanhMuc_DAL
        ''' <summary>Runs a statement the caller built (the given UPDATE of frmLopList).</summary>
        Public Function Execute(ByVal sql As String) As Integer
            Return DBHelper.ExecuteNonQuery(sql)
        End Function
    End Class
End Namespace
