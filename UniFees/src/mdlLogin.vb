Imports GarviLin.BLL.Business

''' <summary>Start pieces that frmMain_Load calls: version check and sign-in without the dialog.</summary>
Public Module mdlLogin
    ''' <summary>
    ''' The running version, which frmMain shows in its status bar. frmMain ends the program when this
    ''' returns "1"; nothing says when that would be, so it never does.
    ''' </summary>
    Public Function UCheckVersion() As String
        Dim v As Version = GetType(mdlLogin).Assembly.GetName().Version
        Return v.ToString(3)
    End Function

    ''' <summary>
    ''' Signs in from the command-line argument "UserName:PassWord" (frmMain passes its first argument).
    ''' Fills gobjUser and returns True on success; a wrong or malformed argument leaves gobjUser as it was.
    ''' </summary>
    Public Function AutoLogin(ByVal arg As String) As Boolean
        If String.IsNullOrEmpty(arg) Then Return False
        Dim k As Integer = arg.IndexOf(":"c)
        If k <= 0 Then Return False
        Return DangNhap(arg.Substring(0, k), arg.Substring(k + 1))
    End Function

    ''' <summary>Checks name and password; on success fills gobjUser and returns True.</summary>
    Public Function DangNhap(ByVal UserName As String, ByVal PassWord As String) As Boolean
        Dim obj As GarviLin.Entity.Entity.NguoiDung = New NguoiDung_BLL().DangNhap(UserName, PassWord)
        If obj Is Nothing Then Return False
        gobjUser = obj
        Return True
    End Function
End Module

''' <summary>Password rules of the program.</summary>
Public Class UniSoftSecurity
    ''' <summary>A safe password has at least 8 characters with a capital letter, a small letter, a digit and a sign.</summary>
    Public Shared Function ValidatePasswordSafe(ByVal PassWord As String) As Boolean
        If PassWord Is Nothing OrElse PassWord.Length < 8 Then Return False
        Return PassWord.Any(AddressOf Char.IsUpper) AndAlso PassWord.Any(AddressOf Char.IsLower) AndAlso
            PassWord.Any(AddressOf Char.IsDigit) AndAlso PassWord.Any(Function(c) Not Char.IsLetterOrDigit(c) AndAlso Not Char.IsWhiteSpace(c))
    End Function
End Class
