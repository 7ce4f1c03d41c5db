Namespace DBManager
    ''' <summary>
    ''' Flags computed in SQL (IFNULL over a LEFT JOIN, constant rows) come back as numbers; the check-box
    ''' columns and the entities want Boolean, so these columns are turned into Boolean ones (NULL = False).
    ''' </summary>
    Friend Module CotLogic
        Public Function AsBoolean(ByVal dt As DataTable, ByVal ParamArray cols() As String) As DataTable
            For Each c As String In cols
                Dim old As DataColumn = dt.Columns(c)
                If old Is Nothing OrElse old.DataType Is GetType(Boolean) Then Continue For
                Dim bc As New DataColumn(c & "_b", GetType(Boolean))
                dt.Columns.Add(bc)
                For Each r As DataRow In dt.Rows
                    r(bc) = Not IsDBNull(r(old)) AndAlso Convert.ToInt64(r(old)) <> 0
                Next
                Dim pos As Integer = old.Ordinal
                dt.Columns.Remove(old)
                bc.ColumnName = c
                bc.SetOrdinal(pos)
            Next
            dt.AcceptChanges()
            Return dt
        End Function
    End Module
End Namespace
