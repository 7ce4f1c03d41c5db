Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>[14/15] The simple and advanced student searches.</summary>
Public Class TimKiemTests
    ''' <summary>A programme, faculty, major, specialisation, class (intake 21) and one student of it; returns ID_sv.</summary>
    Private Shared Function Sinh_vien(ByVal tag As String, ByRef ID_he As Integer, ByRef ID_lop As Integer) As Integer
        ID_he = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "Hệ " & tag))
        Dim ID_khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa " & tag))
        Dim ID_nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Ngành " & tag))
        Dim ID_cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN " & tag), DBHelper.P("@n", ID_nganh))
        ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (@t, @h, @k, 21, @c)",
            DBHelper.P("@t", "L" & tag), DBHelper.P("@h", ID_he), DBHelper.P("@k", ID_khoa), DBHelper.P("@c", ID_cn))
        Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, ID_lop) VALUES (@m, @t, @d, @l)",
            DBHelper.P("@m", "SV" & tag), DBHelper.P("@t", "Nguyễn Thị Tìm " & tag), DBHelper.P("@d", #3/5/2004#), DBHelper.P("@l", ID_lop))
    End Function

    ''' <summary>Opening the record: the financial record dialog once [12/15] builds it, else the message that it is missing.</summary>
    Private Shared Sub Mo_ho_so(ByVal cmd As Button)
        Using box As New MsgBoxCloser()
            cmd.PerformClick()
            If GetType(frmTimKiemDonGian).Assembly.GetType("UniFees.frmThongTinTaiChinhSinhVien") Is Nothing Then
                Assert.Equal("Chưa có màn hình thông tin tài chính sinh viên !", box.LastText)
            Else
                Assert.Contains("frmThongTinTaiChinhSinhVien", box.Dialogs)
            End If
        End Using
    End Sub

    <Fact>
    Public Sub frmTimKiemDonGian_FindsByCodeOrNameAndBirthDate_WithinTheUsersClasses()
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim ID_he, ID_lop As Integer
        Sinh_vien(tag, ID_he, ID_lop)
        TestLogin.SignInAdmin(551)
        Using frm As New frmTimKiemDonGian
            frm.Show()
            frm.txtMa_sv.Text = "SV" & tag
            frm.cmdSearch.PerformClick()
            Assert.Equal(1, frm.grdDanhSachSinhVien.Rows.Count)
            Assert.Equal("Nguyễn Thị Tìm " & tag, frm.grdDanhSachSinhVien.Rows(0).Cells("Ho_ten").Value)
            Mo_ho_so(frm.cmdThongTinTaiChinh)

            frm.txtMa_sv.Text = ""
            frm.txtHo_ten.Text = "tim " & tag
            frm.dtpNgay_sinh.Checked = True
            frm.dtpNgay_sinh.Value = #3/5/2004 10:42:00 AM#
            frm.cmdSearch.PerformClick()
            Assert.Equal(1, frm.grdDanhSachSinhVien.Rows.Count)
            frm.dtpNgay_sinh.Value = #3/6/2004#
            Using box As New MsgBoxCloser()
                frm.cmdSearch.PerformClick()
                Assert.Equal("Không tìm thấy sinh viên nào thỏa mãn điều kiện tìm kiếm !", box.LastText)
            End Using
            Assert.Equal(0, frm.grdDanhSachSinhVien.Rows.Count)
        End Using

        ' A user who may see only another programme does not find the student.
        Dim user As String = TestUsers.CreateUser("Mk@12345", "551:")
        DBHelper.ExecuteNonQuery("INSERT INTO htNguoiDungLop (UserID, ID_he, ID_khoa, Khoa_hoc) SELECT UserID, @h, 0, 0 FROM htNguoiDung WHERE UserName=@u",
            DBHelper.P("@h", ID_he + 1000000), DBHelper.P("@u", user))
        Assert.True(mdlLogin.DangNhap(user, "Mk@12345"))
        Using frm As New frmTimKiemDonGian, box As New MsgBoxCloser()
            frm.Show()
            frm.txtMa_sv.Text = "SV" & tag
            frm.cmdSearch.PerformClick()
            Assert.Equal(0, frm.grdDanhSachSinhVien.Rows.Count)
            Assert.Contains("Không tìm thấy", box.LastText)
        End Using
    End Sub
End Class
