Imports GarviLin.BLL
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>Sign-in, rights and password of the program's users (tables htNguoiDung, htNguoiDungQuyen, htNguoiDungLop).</summary>
Public Class NguoiDung_BLL
    ''' <summary>
    ''' The stored form of a password: XCrypto.SHA256, salted with the user name, of the Base64 of
    ''' the text's UTF-8 bytes.
    ''' </summary>
    Public Shared Function MaHoaMatKhau(ByVal UserName As String, ByVal PassWord As String) As String
        Dim s As String = UserName.Trim().ToLowerInvariant() & ":" & PassWord
        Return XCrypto.SHA256(Convert.ToBase64String(System.Text.Encoding.UTF8.GetBytes(s)))
    End Function

    ''' <summary>The user with this name and password, with rights and class access; Nothing when they do not match or the user is locked.</summary>
    Public Function DangNhap(ByVal UserName As String, ByVal PassWord As String) As NguoiDung
        If String.IsNullOrEmpty(UserName) OrElse PassWord Is Nothing Then Return Nothing
        Dim objDAL As New NguoiDung_DAL
        Dim dt As DataTable = objDAL.Load_NguoiDung(UserName.Trim())
        If dt.Rows.Count = 0 Then Return Nothing
        Dim r As DataRow = dt.Rows(0)
        If Not CBool(r("Active")) Then Return Nothing
        If r("PassWord").ToString() <> MaHoaMatKhau(r("UserName").ToString(), PassWord) Then Return Nothing
        Dim obj As New NguoiDung With {
            .UserID = CInt(r("UserID")), .UserName = r("UserName").ToString(), .PassWord = PassWord,
            .FullName = r("FullName").ToString(), .UserGroup = CInt(r("UserGroup")),
            .ID_phong = CInt(r("ID_phong")), .Phong_ban = r("Phong_ban").ToString(), .ID_dv = r("ID_dv").ToString(),
            .ID_khoa = CInt(r("ID_khoa")), .ID_Bomon = CInt(r("ID_Bomon"))}
        For Each q As DataRow In objDAL.Load_Quyen(obj.UserID).Rows
            obj.Quyen.Add(New QuyenNguoiDung With {.ID_quyen = CInt(q("ID_quyen")), .Ten_quyen = q("Ten_quyen").ToString(),
                .ID_nhom_quyen = CInt(q("ID_nhom_quyen")), .Them = CBool(q("Them")), .Sua = CBool(q("Sua")), .Xoa = CBool(q("Xoa"))})
        Next
        For Each a As DataRow In objDAL.Load_HeAccess(obj.UserID).Rows
            obj.HeAccess.Add(DieuKienLop(CInt(a("ID_he")), CInt(a("ID_khoa")), CInt(a("Khoa_hoc"))))
        Next
        Return obj
    End Function

    ''' <summary>
    ''' The svLop condition of one class-access row (0 = any). It names only ID_lop outside its own
    ''' subquery, so it fits both "FROM svLop WHERE" and "FROM svLop a INNER JOIN svChuyenNganh b ... WHERE".
    ''' </summary>
    Private Function DieuKienLop(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer) As String
        Dim parts As New List(Of String)
        If ID_he > 0 Then parts.Add("l.ID_he=" & ID_he)
        If ID_khoa > 0 Then parts.Add("l.ID_khoa=" & ID_khoa)
        If Khoa_hoc > 0 Then parts.Add("l.Khoa_hoc=" & Khoa_hoc)
        If parts.Count = 0 Then Return "1=1"
        Return "ID_lop IN (SELECT l.ID_lop FROM svLop l WHERE " & String.Join(" AND ", parts) & ")"
    End Function

    ''' <summary>Changes the password when the old one is right; False otherwise.</summary>
    Public Function DoiMatKhau(ByVal UserName As String, ByVal PassWord_cu As String, ByVal PassWord_moi As String) As Boolean
        Dim obj As NguoiDung = DangNhap(UserName, PassWord_cu)
        If obj Is Nothing Then Return False
        Return New NguoiDung_DAL().Update_PassWord(obj.UserID, MaHoaMatKhau(obj.UserName, PassWord_moi)) = 1
    End Function
End Class
