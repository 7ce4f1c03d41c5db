Imports UniFees

''' <summary>Signs in users for tests, so that gobjUser and the rights are filled.</summary>
Public Module TestLogin
    ''' <summary>The administrator of seed.sql (all rights, all classes); also in README.</summary>
    Public Const AdminUser As String = "admin"
    Public Const AdminPassword As String = "UniFees@2026"

    ''' <summary>Signs in the seeded administrator and sets the current function (gFunctionID).</summary>
    Public Sub SignInAdmin(Optional ByVal FunctionID As Integer = 0)
        If Not mdlLogin.DangNhap(AdminUser, AdminPassword) Then Throw New InvalidOperationException("The seeded administrator cannot sign in.")
        mdlCommon.gFunctionID = FunctionID
    End Sub
End Module

Public Module TestUsers
    ''' <summary>
    ''' Adds a user (group 0) with a unique name and the given password; rights are "ID_quyen:TSX" items
    ''' (T = add, S = edit, X = delete; e.g. "541:T"). Returns the user name.
    ''' </summary>
    Public Function CreateUser(ByVal PassWord As String, ByVal ParamArray rights() As String) As String
        Dim name As String = "u" & Guid.NewGuid().ToString("N").Substring(0, 12)
        Dim id As Integer = GarviLin.DAL.DBManager.DBHelper.ExecuteInsert(
            "INSERT INTO htNguoiDung (UserName, PassWord, FullName, UserGroup) VALUES (@n, @p, @f, 0)",
            GarviLin.DAL.DBManager.DBHelper.P("@n", name),
            GarviLin.DAL.DBManager.DBHelper.P("@p", GarviLin.BLL.Business.NguoiDung_BLL.MaHoaMatKhau(name, PassWord)),
            GarviLin.DAL.DBManager.DBHelper.P("@f", "Người dùng thử " & name))
        For Each r As String In rights
            Dim parts() As String = r.Split(":"c)
            Dim f As String = If(parts.Length > 1, parts(1), "")
            GarviLin.DAL.DBManager.DBHelper.ExecuteNonQuery(
                "INSERT INTO htNguoiDungQuyen (UserID, ID_quyen, Them, Sua, Xoa) VALUES (@u, @q, @t, @s, @x)",
                GarviLin.DAL.DBManager.DBHelper.P("@u", id), GarviLin.DAL.DBManager.DBHelper.P("@q", CInt(parts(0))),
                GarviLin.DAL.DBManager.DBHelper.P("@t", f.Contains("T")), GarviLin.DAL.DBManager.DBHelper.P("@s", f.Contains("S")),
                GarviLin.DAL.DBManager.DBHelper.P("@x", f.Contains("X")))
        Next
        Return name
    End Function
End Module
