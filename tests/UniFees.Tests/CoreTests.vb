Imports GarviLin.DAL.DBManager
Imports UniFees

Public Class CoreTests
    <Fact>
    Public Sub Thongbao_IsClosedWithTheAnswerAsked()
        Using box As New MsgBoxCloser(DialogResult.No)
            Assert.Equal(MsgBoxResult.No, mdlMsg.Thongbao("Bạn có muốn xóa?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Xác nhận", ContentAlignment.MiddleCenter))
            Assert.Equal(MsgBoxResult.Ok, mdlMsg.Thongbao("Đã lưu"))
            Assert.Equal(MsgBoxResult.Yes, MsgBox("Tiếp tục?", MsgBoxStyle.YesNo))
            Assert.Equal({"Bạn có muốn xóa?", "Đã lưu", "Tiếp tục?"}, box.Texts.ToArray())
            Assert.Equal("Xác nhận", box.Titles(0))
        End Using
    End Sub

    <Fact>
    Public Sub AutoLogin_SignsInTheAdministratorWithEveryFunctionAndAllClasses()
        mdlCommon.gobjUser = Nothing
        Assert.False(mdlLogin.AutoLogin("admin:sai-mat-khau"))
        Assert.False(mdlLogin.AutoLogin("admin"))
        Assert.Null(mdlCommon.gobjUser)
        Assert.True(mdlLogin.AutoLogin(TestLogin.AdminUser & ":" & TestLogin.AdminPassword))
        Dim u = mdlCommon.gobjUser
        Assert.Equal(-1, u.UserGroup)
        Dim ids As New List(Of Integer)
        For i As Integer = 0 To u.Quyen.Count - 1
            ids.Add(u.Quyen.Quyen(i).ID_quyen)
        Next
        Assert.Contains(5216, ids)
        Assert.Contains(532, ids)
        Assert.Equal(2, u.Quyen.Find(5210).ID_nhom_quyen)
        Assert.Equal(1, u.HeAccess.Count)
        Assert.Equal("1=1", u.HeAccess.dsID_lop_access(0))
    End Sub

    <Fact>
    Public Sub ChuyenChu_ReadsAmountsInVietnamese()
        Assert.Equal("Một triệu hai trăm nghìn", mdlCommon.ChuyenChu(1200000))
        Assert.Equal("Hai mươi mốt nghìn không trăm linh năm", mdlCommon.ChuyenChu("21,005"))
        Assert.Equal("Một trăm mười lăm", mdlCommon.ChuyenChu(115.0))
        Assert.Equal("Ba tỷ không trăm hai mươi tư triệu", mdlCommon.ChuyenChu(3024000000L))
        Assert.Equal("Không", mdlCommon.ChuyenChu(0))
        ' A text amount's decimal part is not read as digits (the contract voucher formats its amount "N1").
        Assert.Equal("Mười triệu", mdlCommon.ChuyenChu("10,000,000.0"))
    End Sub

    <Fact>
    Public Sub SaveLog_WritesARowWithUserFunctionKindAndText()
        TestLogin.SignInAdmin(541)
        Dim text As String = "Xóa loại thu chi " & Guid.NewGuid().ToString("N")
        mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, text)
        Dim dt = DBHelper.ExecuteDataTable("SELECT UserName, ID_quyen, Loai_su_kien, Thoi_gian FROM htSuKienNguoiDung WHERE Noi_dung=@t", DBHelper.P("@t", text))
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal("admin", dt.Rows(0)("UserName"))
        Assert.Equal(541, CInt(dt.Rows(0)("ID_quyen")))
        Assert.Equal(2, CInt(dt.Rows(0)("Loai_su_kien")))
    End Sub

    <Fact>
    Public Sub LoadDanhMuc_RunsFrmMainsHelpQuery()
        Dim dt = New GarviLin.BLL.Business.DanhMuc_BLL().LoadDanhMuc("SELECT * FROM htQuyen WHERE ID_quyen=" & 532)
        Assert.Equal("532", dt.Rows(0)("ID_help").ToString())
        Assert.Equal(0, New GarviLin.BLL.Business.DanhMuc_BLL().LoadDanhMuc("SELECT * FROM htQuyen WHERE ID_quyen=" & 0).Rows.Count)
    End Sub

    <Fact>
    Public Sub ValidatePasswordSafe_RejectsWeakPasswords()
        Assert.True(UniSoftSecurity.ValidatePasswordSafe("UniFees@2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("123"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("unifees@2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("UniFees2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe(Nothing))
    End Sub
End Class

Public Class CoreFormTests
    <Fact>
    Public Sub frmLogin_RefusesEmptyNameAndWrongPassword_ThenSignsInTheAdministrator()
        mdlCommon.gobjUser = Nothing
        Using frm As New frmLogin, box As New MsgBoxCloser()
            frm.Show()
            frm.txtUserName.Text = ""
            frm.txtPassWord.Text = "x"
            frm.cmdOK.PerformClick()
            Assert.Contains("tên đăng nhập", box.LastText)
            frm.txtUserName.Text = TestLogin.AdminUser
            frm.txtPassWord.Text = "UniFees@2025"
            frm.cmdOK.PerformClick()
            Assert.Contains("không đúng", box.LastText)
            Assert.Equal("", frm.txtPassWord.Text)
            Assert.Null(mdlCommon.gobjUser)
            Assert.Equal(0, CInt(frm.Tag))
            frm.txtPassWord.Text = TestLogin.AdminPassword
            frm.cmdOK.PerformClick()
            Assert.Equal(2, box.Count)
            Assert.Equal(1, CInt(frm.Tag))
            Assert.Equal("admin", mdlCommon.gobjUser.UserName)
            Assert.True(mdlCommon.gobjUser.Quyen.Count >= 37)
        End Using
        Using frm As New frmLogin
            frm.Show()
            Assert.Equal("admin", frm.txtUserName.Text)
        End Using
    End Sub

    <Fact>
    Public Sub frmChangePassword_NewPasswordOnlyLetsTheUserIn()
        Dim name As String = TestUsers.CreateUser("Cu@12345", "531:S")
        Assert.True(mdlLogin.DangNhap(name, "Cu@12345"))
        Using frm As New frmChangePassword, box As New MsgBoxCloser()
            frm.Show()
            frm.txtPassWordOld.Text = "Cu@12345"
            frm.txtPassWordNew.Text = "yeu"
            frm.txtPassWordConfirm.Text = "yeu"
            frm.cmdSave.PerformClick()
            Assert.Contains("chưa an toàn", box.LastText)
            frm.txtPassWordNew.Text = "Moi#2026x"
            frm.txtPassWordConfirm.Text = "Moi#2026y"
            frm.cmdSave.PerformClick()
            Assert.Contains("không khớp", box.LastText)
            frm.txtPassWordOld.Text = "Sai@12345"
            frm.txtPassWordConfirm.Text = "Moi#2026x"
            frm.cmdSave.PerformClick()
            Assert.Contains("cũ không đúng", box.LastText)
            frm.txtPassWordOld.Text = "Cu@12345"
            frm.cmdSave.PerformClick()
            Assert.Contains("Đã đổi", box.LastText)
        End Using
        Assert.False(mdlLogin.DangNhap(name, "Cu@12345"))
        Assert.True(mdlLogin.DangNhap(name, "Moi#2026x"))
        Assert.Equal("Moi#2026x", mdlCommon.gobjUser.PassWord)
    End Sub

    <Fact>
    Public Sub frmThamSoHeThong_SavedValueIsReadBackByDoc_tham_so()
        TestLogin.SignInAdmin(532)
        Dim ten As String = "Thu_" & Guid.NewGuid().ToString("N").Substring(0, 10)
        DBHelper.ExecuteNonQuery("INSERT INTO htThamSoHeThong (ID_phan_he, Ten_tham_so, Gia_tri) VALUES (5, @t, 'cu')", DBHelper.P("@t", ten))
        Using frm As New frmThamSoHeThong, box As New MsgBoxCloser()
            frm.Show()
            Assert.True(frm.cmdSave.Enabled)
            Dim row = frm.grdThamSo.Rows.Cast(Of DataGridViewRow)().Single(Function(r) CStr(r.Cells("colTen_tham_so").Value) = ten)
            row.Cells("colGia_tri").Value = "Giá trị mới"
            frm.cmdSave.PerformClick()
            Assert.Contains("Đã lưu 1", box.LastText)
        End Using
        Dim bll As New GarviLin.BLL.Business.ThamSoHeThong_BLL
        Assert.Equal("Giá trị mới", bll.Doc_tham_so(ten))
        Assert.Equal("Giá trị mới", bll.Doc_tham_so(bll.Load_ThamSoHeThong(5).DefaultView, ten))
        Assert.Equal("", bll.Doc_tham_so("Khong_co_tham_so_nay"))
    End Sub

    <Fact>
    Public Sub SetQuyenTruyCap_FollowsTheRightsOnTheCurrentFunction()
        Dim name As String = TestUsers.CreateUser("Quyen@123", "541:T", "542:SX")
        Assert.True(mdlLogin.DangNhap(name, "Quyen@123"))
        Dim save As New ToolStripButton, add As New ToolStripButton, del As New Button
        mdlCommon.gFunctionID = 541
        mdlCommon.SetQuyenTruyCap(save, add, Nothing, del)
        Assert.True(save.Enabled And add.Enabled)
        Assert.False(del.Enabled)
        mdlCommon.gFunctionID = 542
        mdlCommon.SetQuyenTruyCap(save, add, del, del)
        Assert.False(add.Enabled)
        Assert.True(save.Enabled And del.Enabled)
        mdlCommon.gFunctionID = 543
        mdlCommon.SetQuyenTruyCap(save, add, Nothing, del)
        Assert.False(save.Enabled Or add.Enabled Or del.Enabled)
    End Sub

    <Fact>
    Public Sub Resources_HoldTheImagesAndHeaderTextsTheFormsUse()
        Dim rm As New Resources.ResourceManager("UniFees.Resources", GetType(frmLogin).Assembly)
        Assert.IsType(Of Bitmap)(rm.GetObject("Print"))
        Assert.IsType(Of Bitmap)(rm.GetObject("search_pointer"))
        Assert.Equal("Mã sinh viên", rm.GetString("Ma_sv"))
    End Sub

    <Fact>
    Public Sub Convert_font_TurnsTcvn3AndVniTextIntoUnicode()
        Dim dt As New DataTable
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("So_tien", GetType(Integer))
        dt.Rows.Add("NguyÔn V¨n §øc", 5)
        mdlConvetToUnicode.Convert_font("TCVN3 (ABC)", dt.DefaultView)
        Assert.Equal("Nguyễn Văn Đức", dt.Rows(0)("Ho_ten"))
        dt.Rows(0)("Ho_ten") = "Nguyeãn Vaên Ñöùc"
        mdlConvetToUnicode.Convert_font("VNI Windows", dt)
        Assert.Equal("Nguyễn Văn Đức", dt.Rows(0)("Ho_ten"))
    End Sub
End Class

Public Class MsgBoxCloserTests
    <Fact>
    Public Sub ModalDialogsAreShownToOnDialogThenClosed()
        Dim seen As String = Nothing
        Using box As New MsgBoxCloser(), dlg As New frmTienTrinh
            box.OnDialog = Sub(f)
                               seen = f.Text
                               Thongbao("Trong hộp thoại")
                           End Sub
            dlg.Text = "Đang xử lý"
            Assert.Equal(DialogResult.Cancel, dlg.ShowDialog())
            Assert.Equal("Đang xử lý", seen)
            Assert.Equal({"frmTienTrinh"}, box.Dialogs.ToArray())
            Assert.Equal("Trong hộp thoại", box.LastText)
        End Using
    End Sub
End Class
