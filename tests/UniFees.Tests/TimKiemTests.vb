Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>The simple and advanced student searches.</summary>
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

    ''' <summary>Opening the record shows the financial record of the student with code Ma_sv.</summary>
    Private Shared Sub Mo_ho_so(ByVal cmd As Button, ByVal Ma_sv As String)
        Dim shown As String = Nothing
        Using box As New MsgBoxCloser()
            box.OnDialog = Sub(f) shown = CType(f, frmThongTinTaiChinhSinhVien).txtMa_sv.Text
            cmd.PerformClick()
        End Using
        Assert.Equal(Ma_sv, shown)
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
            Mo_ho_so(frm.cmdThongTinTaiChinh, "SV" & tag)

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

    <Fact>
    Public Sub frmTimKiemNangCao_CombinesClassFeeCategoryAndOwing()
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim ID_he, ID_lop As Integer
        Dim no As Integer = Sinh_vien(tag, ID_he, ID_lop)
        Dim du As Integer = DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, ID_lop) VALUES (@m, @t, @l)",
            DBHelper.P("@m", "SW" & tag), DBHelper.P("@t", "Lê Văn Đủ " & tag), DBHelper.P("@l", ID_lop))
        ' The first student owes 1,000,000 of an annual item and has fee category dt; the second owes nothing.
        Dim khoan As Integer = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi) VALUES (@t)", DBHelper.P("@t", "Học phí " & tag))
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, ID_thu_chi, So_tien) VALUES (@sv, @l, 1, '2025-2026', @k, 1000000)",
            DBHelper.P("@sv", no), DBHelper.P("@l", ID_lop), DBHelper.P("@k", khoan))
        Dim dt As Integer = DBHelper.ExecuteInsert("INSERT INTO svDoiTuongHocPhi (Ten_doi_tuong_hoc_phi) VALUES (@t)", DBHelper.P("@t", "ĐT " & tag))
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachDoiTuongHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_lop, ID_doi_tuong_hoc_phi) VALUES (@sv, 1, '2025-2026', @l, @dt)",
            DBHelper.P("@sv", no), DBHelper.P("@l", ID_lop), DBHelper.P("@dt", dt))
        TestLogin.SignInAdmin(552)
        Using frm As New frmTimKiemNangCao
            frm.Show()
            frm.HeKhoaKhoaLop1.cmbID_he.SelectedValue = ID_he
            Dim Tim = Function() As String()
                          frm.cmdSearch.PerformClick()
                          Return frm.grdDanhSachSinhVien.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells("Ma_sv").Value)).ToArray()
                      End Function
            Assert.Equal({"SV" & tag, "SW" & tag}, Tim())
            frm.cmbNo_hoc_phi.SelectedIndex = 1
            Assert.Equal({"SV" & tag}, Tim())
            Assert.Equal(1000000D, frm.grdDanhSachSinhVien.Rows(0).Cells("So_tien_no").Value)
            Mo_ho_so(frm.cmdThongTinTaiChinh, "SV" & tag)
            frm.cmbNo_hoc_phi.SelectedIndex = 2
            Assert.Equal({"SW" & tag}, Tim())
            frm.cmbNo_hoc_phi.SelectedIndex = 0
            frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt
            Assert.Equal({"SV" & tag}, Tim())
            frm.txtHo_ten.Text = "Đủ"
            Using box As New MsgBoxCloser()
                Assert.Empty(Tim())
                Assert.Equal("Không tìm thấy sinh viên nào thỏa mãn điều kiện tìm kiếm !", box.LastText)
            End Using
        End Using
    End Sub
End Class
