Namespace DBManager
    ''' <summary>SQL pieces shared by the amounts-due DAL classes.</summary>
    Friend Module KhoanNopSql
        ''' <summary>
        ''' A comma list of ids (the "-1,12,7" of the class and programme selectors) rebuilt from its integers,
        ''' so that it can stand in an IN (...) list; "-1" when it holds none.
        ''' </summary>
        Public Function Ids(ByVal list As String) As String
            Dim outList As New List(Of String)
            For Each part As String In If(list, "").Split(","c)
                Dim n As Integer
                If Integer.TryParse(part.Trim(), n) Then outList.Add(n.ToString())
            Next
            If outList.Count = 0 Then Return "-1"
            Return String.Join(",", outList)
        End Function

        ''' <summary>Student columns of every list (alias s = svSinhVien, l = svLop); Chon is 0/1 and writable.</summary>
        Public Const SinhVienCols As String = "0 AS Chon, s.ID_sv, s.ID_lop, s.Ma_sv, s.Ho_ten, s.Ngay_sinh, s.Gioi_tinh, l.Ten_lop"
    End Module
End Namespace
