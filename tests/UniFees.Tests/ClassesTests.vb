Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>[4/15] Class selectors, class list, student list and student pickers, with data each test inserts.</summary>
Public Class ClassesTests
    ''' <summary>Programmes, faculties, majors, specialisations and classes with unique names; ids by short name.</summary>
    Private Class Du_lieu
        Public ReadOnly Id As New Dictionary(Of String, Integer)
        Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

        Public Function Them(ByVal ten As String, ByVal sql As String, ByVal ParamArray prms() As MySqlConnector.MySqlParameter) As Integer
            Id(ten) = DBHelper.ExecuteInsert(sql, prms)
            Return Id(ten)
        End Function
        Public Sub He(ByVal ten As String)
            Them(ten, "INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", ten & Tag))
        End Sub
        Public Sub Khoa(ByVal ten As String)
            Them(ten, "INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", ten & Tag))
        End Sub
        Public Sub ChuyenNganh(ByVal ten As String, ByVal nganh As String)
            If Not Id.ContainsKey(nganh) Then Them(nganh, "INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", nganh & Tag))
            Them(ten, "INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", ten & Tag), DBHelper.P("@n", Id(nganh)))
        End Sub
        Public Sub Lop(ByVal ten As String, ByVal he As String, ByVal khoa As String, ByVal khoa_hoc As Integer, ByVal cn As String, Optional ByVal ID_dt As Object = Nothing, Optional ByVal ra_truong As Boolean = False)
            Them(ten, "INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, Nien_khoa, ID_dt, Ra_truong) VALUES (@t, @h, @k, @kh, @cn, '2024-2028', @dt, @rt)",
                 DBHelper.P("@t", ten & Tag), DBHelper.P("@h", Id(he)), DBHelper.P("@k", Id(khoa)), DBHelper.P("@kh", khoa_hoc),
                 DBHelper.P("@cn", Id(cn)), DBHelper.P("@dt", ID_dt), DBHelper.P("@rt", ra_truong))
        End Sub
        Public Function SinhVien(ByVal ho_ten As String, ByVal lop As String, Optional ByVal gioi As String = "Nam") As Integer
            Return Them(ho_ten, "INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, Gioi_tinh, ID_lop) VALUES (@m, @t, '2005-03-15', @g, @l)",
                        DBHelper.P("@m", "SV" & Tag & Id.Count), DBHelper.P("@t", ho_ten), DBHelper.P("@g", gioi),
                        DBHelper.P("@l", If(lop Is Nothing, Nothing, CObj(Id(lop)))))
        End Function
        ''' <summary>The ids of a list "3,7" / "-1,7,3" as short names, sorted; unknown ids are left out.</summary>
        Public Function Ten(ByVal list As String) As String
            Dim names As New List(Of String)
            For Each s As String In list.Split(","c)
                For Each kv In Id
                    If kv.Value.ToString = s.Trim AndAlso kv.Key.StartsWith("L") Then names.Add(kv.Key)
                Next
            Next
            names.Sort()
            Return String.Join(",", names)
        End Function
    End Class

    ''' <summary>Programme H1 (open to the user) has classes L1..L3 and graduated L5; H2 has L4.</summary>
    Private Function Lop_mau() As Du_lieu
        Dim d As New Du_lieu
        d.He("H1") : d.He("H2") : d.Khoa("K1") : d.Khoa("K2")
        d.ChuyenNganh("CN1", "N1") : d.ChuyenNganh("CN2", "N1") : d.ChuyenNganh("CN3", "N2")
        d.Lop("L1", "H1", "K1", 15, "CN1", 1)
        d.Lop("L2", "H1", "K2", 15, "CN2", 7)
        d.Lop("L3", "H1", "K1", 16, "CN3", 12)
        d.Lop("L4", "H2", "K1", 15, "CN1", 5)
        d.Lop("L5", "H1", "K1", 15, "CN1", 9, True)
        Return d
    End Function

    ''' <summary>Signs in a new user who may see only the classes of programme ID_he.</summary>
    Private Sub Dang_nhap_he(ByVal ID_he As Integer)
        Dim name As String = TestUsers.CreateUser("Lop@2026")
        DBHelper.ExecuteNonQuery("INSERT INTO htNguoiDungLop (UserID, ID_he) SELECT UserID, @h FROM htNguoiDung WHERE UserName=@n",
                                 DBHelper.P("@h", ID_he), DBHelper.P("@n", name))
        Assert.True(mdlLogin.DangNhap(name, "Lop@2026"))
        mdlCommon.gID_he = 0 : mdlCommon.gID_khoa = 0 : mdlCommon.gKhoa_hoc = 0
    End Sub

    Private Function Gia_tri(ByVal cmb As ComboBox) As String
        Dim s As New List(Of String)
        For Each r As DataRowView In cmb.Items
            s.Add(r(cmb.ValueMember).ToString)
        Next
        Return String.Join(",", s)
    End Function

    <Fact>
    Public Sub HeKhoaKhoaLop_ListsOnlyTheUsersClassesAndNarrowsThemByEachLevel()
        Dim d As Du_lieu = Lop_mau()
        Dang_nhap_he(d.Id("H1"))
        Using frm As New Form, ctl As New HeKhoaKhoaLop
            frm.Controls.Add(ctl)
            frm.Show()
            ctl.Load_HeKhoaKhoa()
            Assert.Equal("L1,L2,L3", d.Ten(ctl.ID_lop_list))
            Assert.Equal("0," & d.Id("H1"), Gia_tri(ctl.cmbID_he))
            ' ID_dt 12 and 1 are both kept (",1" is no longer found inside ",12").
            Assert.Equal({"0", "1", "12", "7"}, ctl.ID_dt_list.Split(","c).OrderBy(Function(x) x).ToArray())
            Assert.Equal("Tất cả các hệ", ctl.Tieu_de)

            ctl.cmbID_khoa.SelectedValue = d.Id("K1")
            Assert.Equal("L1,L3", d.Ten(ctl.ID_lop_list))
            ctl.cmbKhoa_hoc.SelectedValue = 15
            Assert.Equal("L1", d.Ten(ctl.ID_lop_list))
            Assert.Equal("Khoa: K1" & d.Tag & " Khóa: 15", ctl.Tieu_de)
            ctl.cmbKhoa_hoc.SelectedValue = 0
            ctl.cmbID_khoa.SelectedValue = 0
            Assert.Equal("0," & d.Id("CN1") & "," & d.Id("CN2") & "," & d.Id("CN3"), Gia_tri(ctl.cmbID_chuyen_nganh))
            ctl.cmbID_chuyen_nganh.SelectedValue = d.Id("CN2")
            Assert.Equal("L2", d.Ten(ctl.ID_lop_list))
            Assert.Equal("0," & d.Id("L2"), Gia_tri(ctl.cmbID_lop))
            ctl.cmbID_lop.SelectedValue = d.Id("L2")
            Assert.Equal(d.Id("L2").ToString, ctl.ID_lop_list)
            Assert.Equal("7", ctl.ID_dt_list)
            Assert.Equal("Lớp: L2" & d.Tag, ctl.Tieu_de)
        End Using
    End Sub

    <Fact>
    Public Sub HeKhoaKhoaNganh2_NarrowsByMajorAndGivesTheProgrammesOfItsClasses()
        Dim d As Du_lieu = Lop_mau()
        Dang_nhap_he(d.Id("H1"))
        Using frm As New Form, ctl As New HeKhoaKhoaNganh2
            Dim lan As Integer = 0
            AddHandler ctl.HeKhoaKhoaChuyenNganhLop_Selected_, Sub() lan += 1
            frm.Controls.Add(ctl)
            frm.Show()
            ctl.Load_HeKhoaKhoa()
            Assert.Equal({"0", "1", "12", "7"}, ctl.ID_dt_list.Split(","c).OrderBy(Function(x) x).ToArray())
            Dim cmbNganh As ComboBox = CType(ctl.Controls(7), ComboBox)
            cmbNganh.SelectedValue = d.Id("N2")
            Assert.Equal(d.Id("N2"), ctl.ID_nganh)
            Assert.Equal("0,12", ctl.ID_dt_list)
            Assert.Equal("Ngành: N2" & d.Tag, ctl.Tieu_de)
            Assert.True(lan >= 2)
        End Using
    End Sub
    ''' <summary>Chooses the node of a class tree reached by the texts below the root ("all classes").</summary>
    Private Sub Chon_nut(ByVal ctl As TreeViewLop, ByVal ParamArray path() As String)
        Dim tv As TreeView = CType(ctl.Controls(0), TreeView)
        Dim nut As TreeNode = tv.Nodes(0)
        For Each t As String In path
            nut = nut.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = t)
        Next
        tv.SelectedNode = nut
    End Sub

    Private Function Cot(ByVal sql As String, ByVal id As Integer) As Object
        Return DBHelper.ExecuteScalar(sql, DBHelper.P("@id", id))
    End Function

    <Fact>
    Public Sub frmLopList_AddsEditsAClassAndSavesTheDecisionOfTheListedClasses()
        Dim d As Du_lieu = Lop_mau()
        d.SinhVien("Nguyễn Văn An", "L1")
        TestLogin.SignInAdmin(511)
        Using frm As New frmLopList
            frm.Show()
            Chon_nut(frm.TreeViewChuyenNganh, "H1" & d.Tag)
            Dim dv As DataView = CType(frm.grdViewLop.DataSource, DataView)
            Assert.Equal("3", frm.labSo_lop.Text)
            Assert.Equal(1, CInt(dv.Table.Select("ID_lop=" & d.Id("L1"))(0)("So_sv")))

            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fl As frmLop = CType(f, frmLop)
                                   fl.txtTen_lop.Text = "L6" & d.Tag
                                   fl.cmbID_he.SelectedValue = d.Id("H1")
                                   fl.cmbID_khoa.SelectedValue = d.Id("K2")
                                   fl.nudKhoa_hoc.Value = 17
                                   fl.cmbID_nganh.SelectedValue = d.Id("N2")
                                   fl.cmbID_chuyen_nganh.SelectedValue = d.Id("CN3")
                                   fl.txtNien_khoa.Text = "2026-2030"
                                   fl.cmdSave.PerformClick()
                               End Sub
                frm.cmdAdd.PerformClick()
                Assert.Equal("Đã lưu thành công !", box.LastText)
            End Using
            Dim moi As Integer = CInt(DBHelper.ExecuteScalar("SELECT ID_lop FROM svLop WHERE Ten_lop=@t", DBHelper.P("@t", "L6" & d.Tag)))
            Assert.Equal(17, CInt(Cot("SELECT Khoa_hoc FROM svLop WHERE ID_lop=@id", moi)))
            Assert.Equal("4", frm.labSo_lop.Text)

            ' Edit the new class: the form opens with its values; a new name is saved.
            dv = CType(frm.grdViewLop.DataSource, DataView)
            Dim i As Integer = Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) = moi)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(i).Cells(0)
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fl As frmLop = CType(f, frmLop)
                                   Assert.Equal(d.Id("CN3"), CInt(fl.cmbID_chuyen_nganh.SelectedValue))
                                   Assert.Equal(17D, fl.nudKhoa_hoc.Value)
                                   fl.txtTen_lop.Text = "L7" & d.Tag
                                   fl.cmdSave.PerformClick()
                               End Sub
                frm.cmdEdit.PerformClick()
            End Using
            Assert.Equal("L7" & d.Tag, Cot("SELECT Ten_lop FROM svLop WHERE ID_lop=@id", moi))

            ' The decision number goes to every listed class (the given UPDATE) and is read back per row.
            frm.txtSo_qd.Text = "123/QĐ-ĐHX ngày 01/09/2026"
            frm.cmdLuu.PerformClick()
            For Each l As Integer In {d.Id("L1"), d.Id("L2"), d.Id("L3"), moi}
                Assert.Equal("123/QĐ-ĐHX ngày 01/09/2026", Cot("SELECT Quyet_dinh FROM svLop WHERE ID_lop=@id", l))
            Next
            Assert.Equal("", Cot("SELECT Quyet_dinh FROM svLop WHERE ID_lop=@id", d.Id("L4")))
            DBHelper.ExecuteNonQuery("UPDATE svLop SET Quyet_dinh='khác' WHERE ID_lop=@id", DBHelper.P("@id", d.Id("L1")))
            dv = CType(frm.grdViewLop.DataSource, DataView)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) <> d.Id("L1"))).Cells(0)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) = d.Id("L1"))).Cells(0)
            Assert.Equal("khác", frm.txtSo_qd.Text)

            ' A class with students is not deleted.
            Using box As New MsgBoxCloser()
                frm.cmdDelete.PerformClick()
                Assert.Equal("Lớp đã có sinh viên. Bạn không thể xóa !", box.LastText)
            End Using
            Assert.Equal(1L, CLng(Cot("SELECT COUNT(*) FROM svLop WHERE ID_lop=@id", d.Id("L1"))))
        End Using
    End Sub

    <Fact>
    Public Sub frmDanhSachLop_ListsTheClassTransfersAStudentAndAddsToTheClassList()
        Dim d As Du_lieu = Lop_mau()
        Dim an As Integer = d.SinhVien("Nguyễn Văn An", "L1")
        d.SinhVien("Trần Thị Bình", "L1", "Nữ")
        d.SinhVien("Lê Văn Cường", "L2")
        Dim dung As Integer = d.SinhVien("Phạm Thị Dung", Nothing, "Nữ")
        TestLogin.SignInAdmin(512)
        Using frm As New frmDanhSachLop
            frm.Show()
            Chon_nut(frm.trvLop, "H1" & d.Tag, "K1" & d.Tag, "Khóa 15", "L1" & d.Tag)
            Dim dv As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            Assert.Equal({"1", "1", "2"}, {frm.txtNam.Text, frm.txtNu.Text, frm.txtSo_sv.Text})
            frm.txtHo_ten.Text = "Bình"
            Assert.Equal(1, dv.Count)
            frm.txtHo_ten.Text = ""

            ' Transfer An to L2 (the dialog offers the classes of the same programme and intake).
            dv(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_sv")) = an))("Chon") = True
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fc As frmChuyenLopHoc = CType(f, frmChuyenLopHoc)
                                   Assert.Equal(2, fc.cmbID_lop.Items.Count)
                                   fc.cmbID_lop.SelectedValue = d.Id("L2")
                                   fc.cmdSave.PerformClick()
                               End Sub
                frm.cmdRemove.PerformClick()
                Assert.Equal("Đã chuyển 1 sinh viên sang lớp L2" & d.Tag & " !", box.LastText)
            End Using
            Assert.Equal(d.Id("L2"), CInt(Cot("SELECT ID_lop FROM svSinhVien WHERE ID_sv=@id", an)))
            Assert.Equal(1, CType(frm.grdDanhSachSinhVien.DataSource, DataView).Count)

            ' Add to the class list: a new student typed in, and Dung who was in no class.
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fa As frmDanhsach_lop_add = CType(f, frmDanhsach_lop_add)
                                   fa.txtMa_sv.Text = "SVM" & d.Tag
                                   fa.txtHo_ten.Text = "Hoàng Văn Em"
                                   fa.cmdThem.PerformClick()
                                   Dim dva As DataView = CType(fa.grdChuaPhanLop.DataSource, DataView)
                                   dva(Enumerable.Range(0, dva.Count).First(Function(k) CInt(dva(k)("ID_sv")) = dung))("Chon") = True
                                   fa.cmdVaoLop.PerformClick()
                                   fa.cmdClose.PerformClick()
                               End Sub
                frm.cmdAdd.PerformClick()
            End Using
            dv = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal({"Hoàng Văn Em", "Phạm Thị Dung", "Trần Thị Bình"}, dv.Cast(Of DataRowView).Select(Function(r) r("Ho_ten").ToString).OrderBy(Function(x) x).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub frmSearchSinhVien_ReturnsTheChosenStudentAndSaysWhenNothingMatches()
        Dim d As Du_lieu = Lop_mau()
        Dim an As Integer = d.SinhVien("Nguyễn Văn An", "L1")
        TestLogin.SignInAdmin()
        Using frm As New frmSearchSinhVien
            frm.Show()
            frm.radDaPhanLop.Checked = True
            frm.txtMa_sv.Text = DBHelper.ExecuteScalar("SELECT Ma_sv FROM svSinhVien WHERE ID_sv=@id", DBHelper.P("@id", an)).ToString
            frm.cmdSearch.PerformClick()
            Assert.Equal("1", frm.labSoSv.Text)
            frm.cmdChose.PerformClick()
            Assert.Equal(1, frm.Tag)
            Assert.Equal(an, frm.mID_sv)
        End Using
        Assert.True(IsDBNull(Cot("SELECT ID_he_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        ' The admission picker saves the programme and major of admission of the chosen student.
        Using frm As New frmSearchSinhVienNhapHoc
            frm.Show()
            frm.radDaPhanLop.Checked = True
            frm.txtHo_ten.Text = "Nguyễn Văn An"
            frm.cmdSearch.PerformClick()
            Dim dv As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            frm.grdDanhSachSinhVien.CurrentCell = frm.grdDanhSachSinhVien.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_sv")) = an)).Cells(1)
            frm.cmbID_he_nhap_hoc.SelectedValue = d.Id("H2")
            frm.cmbID_nganh_nhap_hoc.SelectedValue = d.Id("N2")
            frm.cmdChose.PerformClick()
            Assert.Equal(an, frm.mID_sv)
        End Using
        Assert.Equal(d.Id("H2"), CInt(Cot("SELECT ID_he_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        Assert.Equal(d.Id("N2"), CInt(Cot("SELECT ID_nganh_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        Using frm As New frmSearchSinhVien, box As New MsgBoxCloser()
            frm.Show()
            frm.txtHo_ten.Text = "Không có ai tên này " & d.Tag
            frm.cmdSearch.PerformClick()
            Assert.Equal("Không tìm thấy sinh viên nào !", box.LastText)
            Assert.Equal("0", frm.labSoSv.Text)
        End Using
    End Sub
End Class
