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
