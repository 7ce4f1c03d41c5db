Imports System.IO
Imports System.Reflection
Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>The program's start, frmMain's menus and screens, and the usage log.</summary>
Public Class StartTests
    ' Every Case id of frmMain.Show_form with the screen it opens (5214 twice in the code: the first wins).
    Private Shared ReadOnly Screens As New Dictionary(Of Integer, String) From {
        {511, "frmLopList"}, {512, "frmDanhSachLop"}, {521, "frmDanhSachDoiTuongNopHocPhi"}, {522, "frmDanhSachMienGiamHocPhi"},
        {523, "frmLapDanhSachKhoanNopNienChe"}, {524, "frmLapDanhSachKhoanThuTinChi"}, {525, "frmBienLaiThuChiList"},
        {526, "frmTongHopThuHocPhi"}, {527, "frmTongHopThuLePhi"}, {528, "frmThongTinTaiChinhSinhVien"}, {529, "frmTongHopBaoCaoThuChi"},
        {5210, "frmBienLaiThuNganHangList"}, {5211, "frmLapDanhSachKhoanThuHocLaiThiLai"}, {5212, "frmHopDongDaoTaoList"},
        {5213, "frmTongHopThuHocPhiMonTinChi"}, {5214, "frmDanhSachDoiTuongNopHocPhiNganh2"}, {5215, "frmTongHopThuHocPhiTinChi"},
        {5216, "frmBienLaiThuHoaDonDienTuList"}, {5217, "frmLapDanhSachKhoanThuNienCheNganh2"}, {5218, "frmLapChiPhiThanhToanTheoLopTinChi"},
        {5219, "frmDanhSachDuyetHoTroSinhHoatPhi"}, {5220, "frmTongHopDoiTruHocPhi"}, {5221, "frmTongHopThongTinHoTro"},
        {531, "frmChangePassword"}, {532, "frmThamSoHeThong"}, {533, "frmTieuDeBaoCao"}, {534, "frmThietLapHienThiBaoCao"},
        {541, "frmDMLoaiThuChi"}, {542, "frmDMMucHocPhiTinChi"}, {543, "frmDMDoiTuongHocPhi"}, {544, "frmBienLaiHoaDon"},
        {545, "frmDMKhoanThuNhapHoc"}, {546, "frmDMMucBienLaiThuSoPhieu"}, {547, "frmDMMucHocPhiTinChiHocPhan"},
        {548, "frmDMNganHangThanhToanOnline"}, {551, "frmTimKiemDonGian"}, {552, "frmTimKiemNangCao"}}

    ''' <summary>Shows frmMain; its Load finds no auto-login in the test host's arguments, so frmLogin comes, signed in here.</summary>
    Private Shared LoginShown As Boolean


    Private Shared Function OpenMain(ByVal box As MsgBoxCloser, ByVal user As String, ByVal pass As String) As frmMain
        LoginShown = False
        box.OnDialog = Sub(dlg)
                           If TypeOf dlg Is frmLogin Then
                               LoginShown = True
                               Dim login As frmLogin = CType(dlg, frmLogin)
                               login.txtUserName.Text = user
                               login.txtPassWord.Text = pass
                               login.cmdOK.PerformClick()
                           End If
                       End Sub
        Dim f As New frmMain
        f.Show()
        Application.DoEvents()
        box.OnDialog = Nothing
        Return f
    End Function

    Private Shared Sub ShowForm(ByVal f As frmMain, ByVal id As Integer)
        GetType(frmMain).GetMethod("Show_form", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, New Object() {CStr(id)})
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub Program_StartsWithAutoLogin_AndShowsTheMainWindow()
        Dim exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UniFees.exe")
        ' The program runs against the tests' database.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UniFees.Tests.dll.config"), exe & ".config", True)
        Dim psi As New ProcessStartInfo("mono", """" & exe & """ " & TestLogin.AdminUser & ":" & TestLogin.AdminPassword) With {.UseShellExecute = False}
        Using p As Process = Process.Start(psi)
            Try
                Dim names As String = ""
                For i As Integer = 1 To 60
                    Threading.Thread.Sleep(500)
                    names = WindowNames()
                    If names.Contains("UniFees - ") Then Exit For
                Next
                ' A failed sign-in would bring frmLogin after the main window is made.
                Threading.Thread.Sleep(3000)
                names = WindowNames()
                Assert.False(p.HasExited)
                Assert.Contains("UniFees - ", names)
                Assert.DoesNotContain("Đăng nhập", names)
            Finally
                If Not p.HasExited Then p.Kill()
            End Try
        End Using
    End Sub

    Private Shared Function WindowNames() As String
        ' The tree walk fails when a window goes away meanwhile: try again.
        For i As Integer = 1 To 10
            Dim psi As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            psi.EnvironmentVariables("LANG") = "C.UTF-8"
            Using p As Process = Process.Start(psi)
                Dim s As String = p.StandardOutput.ReadToEnd()
                p.WaitForExit()
                If p.ExitCode = 0 Then Return s
            End Using
            Threading.Thread.Sleep(200)
        Next
        Return ""
    End Function

    <Fact>
    Public Sub WrongAutoLogin_FallsBackToLogin_AndEachCaseOpensItsScreenOnce_WithOneUsageLog()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "unifees-log-" & Guid.NewGuid().ToString("N"))
        Using server As New LocalServer.Recorder(8767, folder), box As New MsgBoxCloser()
            server.Start()
            Dim f As frmMain = OpenMain(box, TestLogin.AdminUser, TestLogin.AdminPassword)
            Try
                Assert.True(LoginShown)
                Assert.True(f.Visible)
                For Each id As Integer In Screens.Keys
                    ShowForm(f, id)
                    Assert.True(f.MdiChildren.Any(Function(c) c.GetType().Name = Screens(id)), "Case " & id & ": " & box.AllText)
                Next
                ' A screen already open is only focused: no second form, no second log.
                ShowForm(f, 511)
                Assert.Equal(1, f.MdiChildren.Count(Function(c) c.GetType().Name = "frmLopList"))
                Threading.Thread.Sleep(500)
                Dim logs As String() = Directory.GetFiles(folder)
                Assert.Equal(Screens.Count, logs.Length)
                Assert.Contains("Ma_chuc_nang=511", String.Join(vbLf, logs.Select(Function(x) File.ReadAllText(x))))
            Finally
                For Each c As Form In f.MdiChildren
                    c.Close()
                Next
                f.Close()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Menus_HoldExactlyTheUsersFunctions_Grouped()
        Dim pass As String = "Kt@12345x"
        Dim user As String = TestUsers.CreateUser(pass, "511:", "525:TS", "541:TSX", "551:")
        Using box As New MsgBoxCloser()
            Dim f As frmMain = OpenMain(box, user, pass)
            Try
                Assert.Equal(New Object() {511}, f.mnuSinhVien.DropDownItems.Cast(Of ToolStripItem)().Select(Function(m) CObj(CInt(m.Tag))).ToArray())
                Assert.Equal(New Object() {525}, f.mnuHocPhi.DropDownItems.Cast(Of ToolStripItem)().Select(Function(m) CObj(CInt(m.Tag))).ToArray())
                Assert.Empty(f.mnuHeThong.DropDownItems.Cast(Of ToolStripItem)())
                Assert.Equal(New Object() {541}, f.mnuDanhMuc.DropDownItems.Cast(Of ToolStripItem)().Select(Function(m) CObj(CInt(m.Tag))).ToArray())
                Assert.Equal(New Object() {551}, f.mnuTimKiem.DropDownItems.Cast(Of ToolStripItem)().Select(Function(m) CObj(CInt(m.Tag))).ToArray())
                ' Groups 4 and 5 share the catalogue tree.
                Assert.Equal(2, f.trvDanhMuc.Nodes.Count)
                Assert.Equal(1, f.tvHocPhi.Nodes.Count)
            Finally
                f.Close()
            End Try
        End Using
    End Sub
End Class
