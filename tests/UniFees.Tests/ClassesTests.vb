Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>Class selectors, class list, student list and student pickers, with data each test inserts.</summary>
Partial Public Class ClassesTests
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
            ' Back to "all": the classes and programmes of the major again.
            ctl.cmbID_lop.SelectedValue = 0
            Assert.Equal("L2", d.Ten(ctl.ID_lop_list))
            Assert.Equal("0,7", ctl.ID_dt_list)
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
End Class
