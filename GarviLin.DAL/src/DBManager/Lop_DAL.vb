Imports MySqlConnector

Namespace DBManager
    ''' <summary>Classes (svLop) with their programme, faculty, major and specialisation.</summary>
    Public Class Lop_DAL
        ''' <summary>
        ''' "col IN (...)" for a class list as the screens pass it: a comma list of class ids ("-1,12,7",
        ''' each id a parameter), or a SELECT of class ids that the program builds from the user's class
        ''' access (gobjUser.HeAccess). An empty list matches nothing.
        ''' </summary>
        Public Shared Function DieuKienDanhSachLop(ByVal col As String, ByVal dsID_lop As String, ByVal prms As List(Of MySqlParameter)) As String
            Dim s As String = If(dsID_lop, "").Trim()
            If s.StartsWith("SELECT", StringComparison.OrdinalIgnoreCase) Then Return col & " IN (" & s & ")"
            Dim names As New List(Of String)
            For Each part As String In s.Split(","c)
                If part.Trim() = "" Then Continue For
                Dim name As String = "@lop" & prms.Count
                prms.Add(DBHelper.P(name, CInt(part)))
                names.Add(name)
            Next
            If names.Count = 0 Then Return "1=0"
            Return col & " IN (" & String.Join(",", names) & ")"
        End Function

        ''' <summary>The classes of the list ("0" = every class), graduated ones too, with names and the number of students still studying.</summary>
        Public Function Danh_sach_lop(ByVal dsID_lop As String) As DataTable
            Dim prms As New List(Of MySqlParameter)
            Dim cond As String = If(dsID_lop = "0", "1=1", DieuKienDanhSachLop("l.ID_lop", dsID_lop, prms))
            Return DBHelper.ExecuteDataTable(
                "SELECT l.ID_lop, l.Ten_lop, l.ID_he, h.Ten_he, l.ID_khoa, k.Ten_khoa, l.Khoa_hoc, cn.ID_nganh, n.Ten_nganh," &
                " l.ID_chuyen_nganh, cn.Chuyen_nganh, l.Nien_khoa, l.ID_dt, l.Ra_truong, l.Quyet_dinh," &
                " (SELECT COUNT(*) FROM svSinhVien s WHERE s.ID_lop=l.ID_lop AND s.Thoi_hoc IS NULL) AS So_sv" &
                " FROM svLop l INNER JOIN svHe h ON h.ID_he=l.ID_he INNER JOIN svKhoa k ON k.ID_khoa=l.ID_khoa" &
                " INNER JOIN svChuyenNganh cn ON cn.ID_chuyen_nganh=l.ID_chuyen_nganh INNER JOIN svNganh n ON n.ID_nganh=cn.ID_nganh" &
                " WHERE " & cond & " ORDER BY h.Ten_he, k.Ten_khoa, l.Khoa_hoc, cn.Chuyen_nganh, l.Ten_lop", prms.ToArray())
        End Function

        ''' <summary>A catalogue for the class form: svHe, svKhoa, svNganh or svChuyenNganh (value, text[, ID_nganh]).</summary>
        Public Function Load_DanhMuc(ByVal bang As String) As DataTable
            Select Case bang
                Case "svHe" : Return DBHelper.ExecuteDataTable("SELECT ID_he, Ten_he FROM svHe ORDER BY Ten_he")
                Case "svKhoa" : Return DBHelper.ExecuteDataTable("SELECT ID_khoa, Ten_khoa FROM svKhoa ORDER BY Ten_khoa")
                Case "svNganh" : Return DBHelper.ExecuteDataTable("SELECT ID_nganh, Ten_nganh FROM svNganh ORDER BY Ten_nganh")
                Case "svChuyenNganh" : Return DBHelper.ExecuteDataTable("SELECT ID_chuyen_nganh, Chuyen_nganh, ID_nganh FROM svChuyenNganh ORDER BY Chuyen_nganh")
            End Select
            Throw New ArgumentException("Không có danh mục " & bang)
        End Function

        Private Function Prms(ByVal obj As Entity.Entity.Lop) As MySqlParameter()
            Return {DBHelper.P("@Ten_lop", obj.Ten_lop), DBHelper.P("@ID_he", obj.ID_he), DBHelper.P("@ID_khoa", obj.ID_khoa),
                    DBHelper.P("@Khoa_hoc", obj.Khoa_hoc), DBHelper.P("@ID_chuyen_nganh", obj.ID_chuyen_nganh),
                    DBHelper.P("@Nien_khoa", obj.Nien_khoa), DBHelper.P("@ID_lop", obj.ID_lop)}
        End Function

        Public Function Insert_svLop(ByVal obj As Entity.Entity.Lop) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, Nien_khoa)" &
                " VALUES (@Ten_lop, @ID_he, @ID_khoa, @Khoa_hoc, @ID_chuyen_nganh, @Nien_khoa)", Prms(obj))
        End Function

        Public Function Update_svLop(ByVal obj As Entity.Entity.Lop) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svLop SET Ten_lop=@Ten_lop, ID_he=@ID_he, ID_khoa=@ID_khoa, Khoa_hoc=@Khoa_hoc," &
                " ID_chuyen_nganh=@ID_chuyen_nganh, Nien_khoa=@Nien_khoa WHERE ID_lop=@ID_lop", Prms(obj))
        End Function

        Public Function Delete_svLop(ByVal ID_lop As Integer) As Integer
            Return DBHelper.ExecuteNonQuery("DELETE FROM svLop WHERE ID_lop=@ID_lop", DBHelper.P("@ID_lop", ID_lop))
        End Function

        Public Function Update_Lop_RaTruong(ByVal ID_lop As Integer, ByVal Ra_truong As Boolean) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svLop SET Ra_truong=@Ra_truong WHERE ID_lop=@ID_lop",
                DBHelper.P("@Ra_truong", Ra_truong), DBHelper.P("@ID_lop", ID_lop))
        End Function
    End Class
End Namespace
