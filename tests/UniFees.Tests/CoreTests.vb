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
    Public Sub ValidatePasswordSafe_RejectsWeakPasswords()
        Assert.True(UniSoftSecurity.ValidatePasswordSafe("UniFees@2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("123"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("unifees@2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe("UniFees2026"))
        Assert.False(UniSoftSecurity.ValidatePasswordSafe(Nothing))
    End Sub
End Class
