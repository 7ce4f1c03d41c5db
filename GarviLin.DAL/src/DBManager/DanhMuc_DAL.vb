Namespace DBManager
    Public Class DanhMuc_DAL
        ''' <summary>Runs a catalogue query the caller built (frmMain's help lookup on htQuyen).</summary>
        Public Function LoadDanhMuc(ByVal sql As String) As DataTable
            Return DBHelper.ExecuteDataTable(sql)
        End Function
    End Class
End Namespace
