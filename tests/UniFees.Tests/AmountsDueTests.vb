Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>Amounts due: annual and credit fee lists, course pricing, retake fees, credit-class costs, debts.</summary>
Public Class AmountsDueTests
    ''' <summary>A class with students, fee items and the rest a test needs, all with unique names.</summary>
    Private Class Du_lieu
        Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        ''' <summary>The school year Add_Namhoc selects; the data are told apart by their own programme, class and students.</summary>
        Public ReadOnly Nam_hoc As String = NamHoc()
        Public ID_lop, ID_he, ID_chuyen_nganh As Integer

        ''' <summary>A class of a programme, faculty and specialisation of its own (other tests count the classes they see).</summary>
        Public Function Lop(Optional ByVal Khoa_hoc As Integer = 15, Optional ByVal ID_dt As Object = Nothing) As Integer
            ID_he = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & Tag))
            Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa" & Tag))
            Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Nganh" & Tag))
            Dim cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN" & Tag), DBHelper.P("@n", nganh))
            ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, ID_dt) VALUES (@t, @h, @k, @kh, @cn, @dt)",
                DBHelper.P("@t", "Lop" & Tag & Khoa_hoc), DBHelper.P("@h", ID_he), DBHelper.P("@k", khoa), DBHelper.P("@kh", Khoa_hoc), DBHelper.P("@cn", cn), DBHelper.P("@dt", ID_dt))
            ID_chuyen_nganh = cn
            Return ID_lop
        End Function
        Public Function SinhVien(ByVal Ho_ten As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, ID_lop) VALUES (@m, @t, '2005-03-15', @l)",
                DBHelper.P("@m", Ho_ten & Tag), DBHelper.P("@t", Ho_ten), DBHelper.P("@l", ID_lop))
        End Function
        Public Function KhoanThu(ByVal So_tien As Long, Optional ByVal flag As String = "Hoc_phi") As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, So_tien, Thu_chi, " & flag & ") VALUES (@t, @s, 1, 1)",
                DBHelper.P("@t", "Khoan" & Tag & flag), DBHelper.P("@s", So_tien))
        End Function
        Public Function DoiTuong(ByVal ten As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svDoiTuongHocPhi (Ten_doi_tuong_hoc_phi) VALUES (@t)", DBHelper.P("@t", ten & Tag))
        End Function
        Public Sub XepDoiTuong(ByVal ID_sv As Integer, ByVal ID_dt As Integer, Optional ByVal ID_dt_nganh2 As Integer = 0)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachDoiTuongHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_doi_tuong_hoc_phi, ID_doi_tuong_hoc_phi_nganh2) VALUES (@sv, 1, @nh, @d, @d2)",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@d", ID_dt), DBHelper.P("@d2", ID_dt_nganh2))
        End Sub
        Public Sub MienGiam(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal phan_tram As Double, ByVal so_tien As Long)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, Phan_tram_mien_giam, So_tien_mien_giam) VALUES (@sv, 1, @nh, @tc, @p, @s)",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@p", phan_tram), DBHelper.P("@s", so_tien))
        End Sub
        Public Function Mon(ByVal ky_hieu As String, ByVal tin_chi As Double) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svMonHoc (Ky_hieu, Ten_mon, So_tin_chi) VALUES (@k, @t, @tc)",
                DBHelper.P("@k", ky_hieu & Tag), DBHelper.P("@t", "Môn " & ky_hieu), DBHelper.P("@tc", tin_chi))
        End Function
        Public Sub DangKy(ByVal ID_sv As Integer, ByVal ID_mon As Integer, Optional ByVal Hoc_lai As Boolean = False, Optional ByVal Nganh2 As Boolean = False,
                          Optional ByVal Thi_lai As Boolean = False, Optional ByVal Da_duyet As Boolean = True, Optional ByVal ID_lop_tc As Object = Nothing)
            DBHelper.ExecuteNonQuery("INSERT INTO svDangKyTinChi (ID_sv, Hoc_ky, Nam_hoc, Dot, ID_mon, ID_lop_tc, Hoc_lai, Thi_lai, Chuyen_nganh2, Da_duyet) VALUES (@sv, 1, @nh, 1, @m, @tc, @hl, @tl, @n2, @dd)",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@m", ID_mon), DBHelper.P("@tc", ID_lop_tc), DBHelper.P("@hl", Hoc_lai),
                DBHelper.P("@tl", Thi_lai), DBHelper.P("@n2", Nganh2), DBHelper.P("@dd", Da_duyet))
        End Sub
        Public Sub MucTinChi(ByVal ID_dt As Integer, ByVal Nganh2 As Boolean, ByVal Hoc_lai As Boolean, ByVal So_tien As Long, Optional ByVal Bu_kinh_phi As Long = 0)
            DBHelper.ExecuteNonQuery("INSERT INTO svMucHocPhiTinChi (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, Nganh2, Hoc_lai, Ngoai_gio, Khoa_hoc, So_tien, Bu_kinh_phi, Tinh_chat)" &
                " VALUES (1, @nh, @h, 1, @d, @n2, @hl, 0, 0, @s, @b, 'LT')", DBHelper.P("@nh", Nam_hoc), DBHelper.P("@h", ID_he), DBHelper.P("@d", ID_dt), DBHelper.P("@n2", Nganh2),
                DBHelper.P("@hl", Hoc_lai), DBHelper.P("@s", So_tien), DBHelper.P("@b", Bu_kinh_phi))
        End Sub
        Public Sub MucHocPhan(ByVal ID_dt As Integer, ByVal ID_mon As Integer, ByVal So_tien As Long)
            DBHelper.ExecuteNonQuery("INSERT INTO svMucHocPhiTinChiHocPhan (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi, ID_mon, So_tien) VALUES (1, @nh, @h, 1, @d, @m, @s)",
                DBHelper.P("@nh", Nam_hoc), DBHelper.P("@h", ID_he), DBHelper.P("@d", ID_dt), DBHelper.P("@m", ID_mon), DBHelper.P("@s", So_tien))
        End Sub
    End Class

    Private Shared Function NamHoc() As String
        Dim nam As Integer = If(Today.Month >= 8, Today.Year, Today.Year - 1)
        Return nam & "-" & (nam + 1)
    End Function

    ''' <summary>Signs in the administrator, shows the form and narrows its class selector to the test's programme and class.</summary>
    Private Shared Sub Mo(ByVal frm As Form, ByVal sel As UniFees.HeKhoaKhoaLop, ByVal d As Du_lieu)
        TestLogin.SignInAdmin()
        frm.Show()
        sel.cmbID_he.SelectedValue = d.ID_he
        sel.cmbID_chuyen_nganh.SelectedValue = d.ID_chuyen_nganh
        sel.cmbID_lop.SelectedValue = d.ID_lop
        Assert.Equal(d.ID_lop.ToString(), sel.ID_lop_list.Split(","c).Last())
    End Sub

    ''' <summary>Opens a course dialog of the credit screen for term 1, round 1 and reads how many rows its grid shows.</summary>
    Private Shared Function SoDongHopThoai(Of T As Form)(ByVal frm As T, ByVal grid As Func(Of T, DataGridView), ByVal Nam_hoc As String, ByVal ID_sv As Integer) As Integer
        Dim n As Integer = -1
        Using frm
            AddHandler frm.Shown, Sub()
                                      n = grid(frm).Rows.Count
                                      frm.Close()
                                  End Sub
            CallByName(frm, "ShowDialog", CallType.Method, 1, Nam_hoc, 1, ID_sv)
        End Using
        Return n
    End Function

    Private Shared Function Dong(ByVal dt As DataTable, ByVal filter As String) As DataRow
        Dim rows() As DataRow = dt.Select(filter)
        Assert.Single(rows)
        Return rows(0)
    End Function

    <Fact>
    Public Sub NienChe_Them_CapNhat_MienGiam_Xoa()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("An"), sv2 As Integer = d.SinhVien("Binh")
        Dim kt As Integer = d.KhoanThu(1200000)
        d.MienGiam(sv2, kt, 10, 50000)
        Dim bll As New DanhSachKhoanNopNienChe_BLL
        Assert.Equal(1200000L, bll.Load_so_tien_khoan_nop(kt))
        For Each sv As Integer In {sv1, sv2}
            Assert.False(bll.CheckExist_svDanhSachKhoanNopNienChe(1, d.Nam_hoc, 2, sv, kt, 0))
            bll.Insert_DanhSachKhoanNopNienChe(New DanhSachKhoanNopNienChe With {.ID_sv = sv, .ID_lop = d.ID_lop, .Hoc_ky = 1, .Nam_hoc = d.Nam_hoc, .Dot = 2, .ID_thu_chi = kt, .So_tien = 1000000})
        Next
        bll.Update_DanhSachKhoanNopNienChe(New DanhSachKhoanNopNienChe With {.ID_lop = d.ID_lop, .So_tien = 1100000, .Ghi_chu = "sửa"}, 1, d.Nam_hoc, 2, sv1, kt, 0)

        Dim ds As DataTable = bll.Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 2, kt, d.ID_lop.ToString(), 0)
        Assert.Equal(2, ds.Rows.Count)
        Dim an As DataRow = Dong(ds, "ID_sv=" & sv1)
        Assert.Equal(1100000L, CLng(an("So_tien_con_nop")))
        Assert.Equal("sửa", an("Ghi_chu"))
        ' 10 % of 1,000,000 plus the fixed 50,000.
        Dim binh As DataRow = Dong(ds, "ID_sv=" & sv2)
        Assert.Equal(150000L, CLng(binh("So_tien_mien_giam")))
        Assert.Equal(850000L, CLng(binh("So_tien_con_nop")))
        Assert.Empty(bll.Load_DanhSachKhoanNopNienCheChuaXacDinh_List(1, d.Nam_hoc, 2, kt, d.ID_lop.ToString()).Rows)
        ' The second major (sixth key part 1) is a list of its own.
        Assert.Empty(bll.Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 2, kt, d.ID_lop.ToString(), 1).Rows)

        ' The many-items list: one row per student, a KT<ID> column per item.
        Dim kt2 As Integer = d.KhoanThu(300000, "Kinh_phi_DT")
        bll.Insert_DanhSachKhoanNopNienChe(New DanhSachKhoanNopNienChe With {.ID_sv = sv1, .ID_lop = d.ID_lop, .Hoc_ky = 1, .Nam_hoc = d.Nam_hoc, .Dot = 2, .ID_thu_chi = kt2, .So_tien = 300000})
        Dim dsKhoan As DataTable = Nothing
        Dim nhieu As DataTable = bll.Load_DanhSachKhoanNopNienChe_NhieuKhoan(1, d.Nam_hoc, 2, d.ID_lop.ToString(), 0, dsKhoan)
        Assert.Equal(2, dsKhoan.Rows.Count)
        Dim an2 As DataRow = Dong(nhieu, "ID_sv=" & sv1)
        Assert.Equal(1400000L, CLng(an2("So_tien_con_nop")))
        Assert.Equal(300000L, CLng(an2("KT" & kt2)))
        Assert.True(IsDBNull(Dong(nhieu, "ID_sv=" & sv2)("KT" & kt2)))
        bll.Delete_DanhSachKhoanNopNienChe(1, d.Nam_hoc, 2, sv2, kt, 0)
        Assert.Equal(sv2, CInt(Dong(bll.Load_DanhSachKhoanNopNienCheChuaXacDinh_List(1, d.Nam_hoc, 2, kt, d.ID_lop.ToString()), "1=1")("ID_sv")))
    End Sub

    <Fact>
    Public Sub TinChi_DinhGia_HaiSinhVien()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Chau"), sv2 As Integer = d.SinhVien("Dung")
        Dim kt As Integer = d.KhoanThu(0)
        Dim chinh As Integer = d.DoiTuong("Chính quy"), n2 As Integer = d.DoiTuong("Ngành 2")
        d.XepDoiTuong(sv1, chinh, n2) : d.XepDoiTuong(sv2, chinh)
        Dim m1 As Integer = d.Mon("A", 3), m2 As Integer = d.Mon("B", 2), m3 As Integer = d.Mon("C", 2.5)
        d.MucTinChi(chinh, False, False, 300000, 10000)
        d.MucTinChi(n2, True, True, 450000)
        d.MucHocPhan(chinh, m3, 500000)
        ' Chau: a second-major retake of A; Dung: A and B first time, C at its own course rate, an unapproved and a re-exam registration.
        d.DangKy(sv1, m1, Hoc_lai:=True, Nganh2:=True)
        d.DangKy(sv2, m1) : d.DangKy(sv2, m2) : d.DangKy(sv2, m3)
        d.DangKy(sv2, d.Mon("D", 4), Da_duyet:=False) : d.DangKy(sv2, d.Mon("E", 4), Thi_lai:=True)
        d.MienGiam(sv2, kt, 50, 100000)

        Dim bll As New DanhSachKhoanNopTinChi_BLL
        Dim gia As DataTable = bll.DanhSachKhoanNopTinChiMonDangKy_Load_List(d.ID_he, 1, d.Nam_hoc, 1, d.ID_lop.ToString(), kt, False, False)
        Assert.Equal(4, gia.Rows.Count)
        Dim chau As DataRow = Dong(gia, "ID_sv=" & sv1)
        Assert.True(CBool(chau("Hoc_lai")) AndAlso CBool(chau("Chuyen_nganh2")))
        Assert.Equal(1350000, CInt(chau("So_tien_phai_nop")))
        Assert.Equal(0, CInt(chau("So_tien_mien_giam")))
        ' 50 % of each course, then the fixed 100,000 from the first course on.
        Dim a As DataRow = Dong(gia, "ID_sv=" & sv2 & " AND ID_mon=" & m1)
        Assert.Equal(900000, CInt(a("So_tien_phai_nop")))
        Assert.Equal(550000, CInt(a("So_tien_mien_giam")))
        Assert.Equal(350000, CInt(a("So_tien_con_nop")))
        Assert.Equal(30000, CInt(a("So_tien_bu_kinh_phi")))
        Dim c As DataRow = Dong(gia, "ID_sv=" & sv2 & " AND ID_mon=" & m3)
        Assert.Equal(500000, CInt(c("Don_gia")))
        Assert.Equal(1250000, CInt(c("So_tien_phai_nop")))
        Assert.Equal(625000, CInt(c("So_tien_mien_giam")))
        Assert.Equal(550000 + 300000 + 625000, CInt(c("So_tien_mien_giam_max")))

        Dim tong As DataTable = bll.DanhSachKhoanNopTinChiTongHopDangKy_Load_List(1, d.Nam_hoc, 1, d.ID_lop.ToString(), kt, False, False)
        Dim dung As DataRow = Dong(tong, "ID_sv=" & sv2)
        Assert.Equal(7.5, CDbl(dung("So_tin_chi_hoc_di")))
        Assert.Equal(4.0, CDbl(dung("So_tin_chi_chua_duyet")))
        Assert.Equal(0.0, CDbl(Dong(tong, "ID_sv=" & sv1)("So_tin_chi_hoc_di")))
    End Sub

    <Fact>
    Public Sub TinChi_DinhGia_HeTatCa_TheoHeCuaLop()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv As Integer = d.SinhVien("Giang")
        Dim kt As Integer = d.KhoanThu(0)
        Dim chinh As Integer = d.DoiTuong("Chính quy")
        d.XepDoiTuong(sv, chinh)
        Dim m1 As Integer = d.Mon("G", 3), m2 As Integer = d.Mon("H", 2)
        d.MucTinChi(chinh, False, False, 300000)
        d.MucHocPhan(chinh, m2, 500000)
        d.DangKy(sv, m1) : d.DangKy(sv, m2)
        ' "Tất cả" programmes (ID_he 0): each student is priced by the programme of the class.
        Dim gia As DataTable = New DanhSachKhoanNopTinChi_BLL().DanhSachKhoanNopTinChiMonDangKy_Load_List(0, 1, d.Nam_hoc, 1, d.ID_lop.ToString(), kt, False, False)
        Assert.Equal(900000, CInt(Dong(gia, "ID_mon=" & m1)("So_tien_phai_nop")))
        Assert.Equal(1000000, CInt(Dong(gia, "ID_mon=" & m2)("So_tien_phai_nop")))
    End Sub

    <Fact>
    Public Sub NoHocPhi_LietKe_Xoa()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv As Integer = d.SinhVien("Em")
        Dim bll As New DanhSachNoHocPhiNienChe_BLL
        bll.Insert_DanhSachNoHocPhiNienChe(New DanhSachNoHocPhiNienChe With {.ID_sv = sv, .Hoc_ky = 2, .Nam_hoc = d.Nam_hoc, .So_tien_no = 750000})
        Assert.True(bll.CheckExist_svDanhSachNoHocPhiNienChe(sv, 2, d.Nam_hoc))
        Assert.Equal(750000L, CLng(Dong(bll.Load_DanhSachNoHocPhiNienChe(d.ID_lop.ToString(), 2, d.Nam_hoc), "1=1")("So_tien_no")))
        bll.Delete_DanhSachNoHocPhiNienChe(sv, 2, d.Nam_hoc)
        Assert.Empty(bll.Load_DanhSachNoHocPhiNienChe(d.ID_lop.ToString(), 2, d.Nam_hoc).Rows)
    End Sub

    <Fact>
    Public Sub LopTinChi_SoSinhVien_LuuSoTien()
        Dim d As New Du_lieu
        d.Lop()
        Dim ky As Integer = DBHelper.ExecuteInsert("INSERT INTO svHocKyDangKy (Hoc_ky, Nam_hoc, Dot) VALUES (1, @nh, 1)", DBHelper.P("@nh", d.Nam_hoc))
        Dim m As Integer = d.Mon("LTC", 3)
        Dim tc As Integer = DBHelper.ExecuteInsert("INSERT INTO svLopTinChi (Ky_dang_ky, ID_mon, Ten_lop_tc, ID_he, Tong_so_tiet, So_sv_min) VALUES (@k, @m, 'N01', @h, 45, 2)",
            DBHelper.P("@k", ky), DBHelper.P("@m", m), DBHelper.P("@h", d.ID_he))
        d.DangKy(d.SinhVien("Giang"), m, ID_lop_tc:=tc) : d.DangKy(d.SinhVien("Hai"), m, ID_lop_tc:=tc)
        Assert.Contains(d.Nam_hoc, Dong(New HocKyDangKy_BLL().DanhMucHocKyDangKy(), "Ky_dang_ky=" & ky)("Ten_ky_dang_ky").ToString())

        Dim bll As New LopTinChi_BLL(0)
        Assert.Equal(2, CInt(Dong(bll.Load_LopSVDangKyTinChi(ky, d.ID_he, 0, 0, 0, 0), "ID_lop_tc=" & tc)("So_sv_dang_ky")))
        Assert.Empty(bll.Load_LopSVDangKyTinChi(ky, d.ID_he + 1, 0, 0, 0, 0).Rows)
        bll.Update_SoTienLopTC(tc, 100000, 4500000, 2250000)
        Assert.Equal(2250000, CInt(Dong(bll.Load_LopSVDangKyTinChi(ky, 0, 0, 0, 0, 0), "1=1")("Don_gia_nop_sv")))
    End Sub

    <Fact>
    Public Sub frmNoHocPhi_LietKe_Xoa()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Khanh"), sv2 As Integer = d.SinhVien("Lan")
        Dim bll As New DanhSachNoHocPhiNienChe_BLL
        For Each sv As Integer In {sv1, sv2}
            bll.Insert_DanhSachNoHocPhiNienChe(New DanhSachNoHocPhiNienChe With {.ID_sv = sv, .Hoc_ky = 2, .Nam_hoc = d.Nam_hoc, .So_tien_no = 750000})
        Next
        Using frm As New UniFees.frmLapDanhSachNoHocPhiNienChe, box As New MsgBoxCloser(DialogResult.Yes)
            Mo(frm, frm.HeKhoaKhoaLop1, d)
            frm.cmbHoc_ky.SelectedValue = 2
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmdList.PerformClick()
            Dim dv As DataView = CType(frm.grdViewDanhSachNoHocPhi.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            Assert.Equal("2", frm.txtSo_sv.Text)
            frm.txtHo_ten.Text = "Lan"
            Assert.Equal(1, dv.Count)
            dv(0)("Chon") = True
            frm.cmdRemove.PerformClick()
            Assert.Contains("Đã xóa", box.LastText)
        End Using
        Assert.Equal(sv1, CInt(Dong(bll.Load_DanhSachNoHocPhiNienChe(d.ID_lop.ToString(), 2, d.Nam_hoc), "1=1")("ID_sv")))
    End Sub

    <Fact>
    Public Sub frmNhapKhoanThuExcel_NhapTuXlsx()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Minh"), sv2 As Integer = d.SinhVien("Nga")
        Dim kt As Integer = d.KhoanThu(0)
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "khoanthu_" & d.Tag & ".xlsx")
        Using wb As New ClosedXML.Excel.XLWorkbook()
            Dim ws = wb.Worksheets.Add("KhoanThu")
            ws.Cell("A1").Value = "Ma_sv" : ws.Cell("B1").Value = "So_tien"
            ws.Cell("A2").Value = "Minh" & d.Tag : ws.Cell("B2").Value = 2500000
            ws.Cell("A3").Value = "Nga" & d.Tag : ws.Cell("B3").Value = 0
            ws.Cell("A4").Value = "KHONGCO" & d.Tag : ws.Cell("B4").Value = 900000
            wb.SaveAs(path)
        End Using
        Dim bll As New DanhSachKhoanNopNienChe_BLL
        For Each sv As Integer In {sv1, sv2}
            bll.Insert_DanhSachKhoanNopNienChe(New DanhSachKhoanNopNienChe With {.ID_sv = sv, .ID_lop = d.ID_lop, .Hoc_ky = 1, .Nam_hoc = d.Nam_hoc, .Dot = 3, .ID_thu_chi = kt, .So_tien = 100})
        Next
        Dim texts As String = ""
        Try
            Using frm As New UniFees.frmNhapKhoanThuExcel, box As New MsgBoxCloser()
                AddHandler frm.Shown,
                    Sub()
                        Try
                            frm.HeKhoaKhoaLop1.cmbID_he.SelectedValue = d.ID_he
                            frm.HeKhoaKhoaLop1.cmbID_chuyen_nganh.SelectedValue = d.ID_chuyen_nganh
                            frm.HeKhoaKhoaLop1.cmbID_lop.SelectedValue = d.ID_lop
                            GetType(UniFees.frmNhapKhoanThuExcel).GetField("xlsFileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, path)
                            UniFees.mdlCommon.FillCombo(frm.cmbChonFile, New GarviLin.UniLibrary.ExportToExcel().GetSheetNameTable(path).DefaultView, "SheetName", "SheetName1")
                            frm.cmbChonFile.SelectedIndex = 0
                            frm.cmbCot_ma.SelectedIndex = 0
                            frm.cmbCot_sotien.SelectedIndex = 1
                            frm.cmdSave.PerformClick()
                            Dim dv As DataView = CType(frm.grdDanhSachKhoanNopNienChe.DataSource, DataView)
                            Assert.Equal(2, dv.Count)
                            dv.RowFilter = "ID_sv=" & sv2
                            dv(0)("Chon") = True
                            frm.cmdDelete.PerformClick()
                        Finally
                            frm.Close()
                        End Try
                    End Sub
                TestLogin.SignInAdmin()
                frm.ShowDialog(1, d.Nam_hoc, 3, kt)
                texts = box.AllText
            End Using
        Finally
            IO.File.Delete(path)
        End Try
        Assert.Contains("KHONGCO" & d.Tag, texts)
        Dim ds As DataTable = bll.Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 3, kt, d.ID_lop.ToString(), 0)
        Assert.Equal(2500000L, CLng(Dong(ds, "1=1")("So_tien_phai_nop")))
        Assert.Equal(sv1, CInt(ds.Rows(0)("ID_sv")))
    End Sub

    <Fact>
    Public Sub frmChiPhiLopTinChi_LuuSoTien()
        Dim d As New Du_lieu
        d.Lop()
        Dim ky As Integer = DBHelper.ExecuteInsert("INSERT INTO svHocKyDangKy (Hoc_ky, Nam_hoc, Dot) VALUES (1, @nh, 1)", DBHelper.P("@nh", d.Nam_hoc))
        Dim m As Integer = d.Mon("CP", 3)
        Dim lop As String = "INSERT INTO svLopTinChi (Ky_dang_ky, ID_mon, Ten_lop_tc, ID_he, Tong_so_tiet, So_sv_min, Don_gia_nop_sv) VALUES (@k, @m, @t, @h, 45, 0, 99)"
        Dim tc1 As Integer = DBHelper.ExecuteInsert(lop, DBHelper.P("@k", ky), DBHelper.P("@m", m), DBHelper.P("@t", "N01"), DBHelper.P("@h", d.ID_he))
        Dim tc2 As Integer = DBHelper.ExecuteInsert(lop, DBHelper.P("@k", ky), DBHelper.P("@m", m), DBHelper.P("@t", "N02"), DBHelper.P("@h", d.ID_he))
        d.DangKy(d.SinhVien("Oanh"), m, ID_lop_tc:=tc1) : d.DangKy(d.SinhVien("Phuc"), m, ID_lop_tc:=tc1)
        TestLogin.SignInAdmin()
        UniFees.mdlCommon.gID_he = d.ID_he
        Using frm As New UniFees.frmLapChiPhiThanhToanTheoLopTinChi, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbKy_dang_ky.SelectedValue = ky
            frm.cmdThongKe.PerformClick()
            Dim dv As DataView = CType(frm.grdLopTinChi.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            For Each r As DataRowView In dv
                r("Don_gia_tiet") = 50000
            Next
            frm.cmdLuuSoTien.PerformClick()
            Assert.Contains("2 lớp", box.LastText)
        End Using
        Dim ds As DataTable = New LopTinChi_BLL().Load_LopSVDangKyTinChi(ky, d.ID_he, 0, 0, 0, 0)
        Assert.Equal(2250000L, CLng(Dong(ds, "ID_lop_tc=" & tc1)("So_tien_lop_tin_chi")))
        Assert.Equal(1125000, CInt(Dong(ds, "ID_lop_tc=" & tc1)("Don_gia_nop_sv")))
        ' A class nobody registered for keeps no share.
        Assert.Equal(0, CInt(Dong(ds, "ID_lop_tc=" & tc2)("Don_gia_nop_sv")))
    End Sub


    <Fact>
    Public Sub frmHocLaiThiLai_LietKe_Them()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Xuan"), sv2 As Integer = d.SinhVien("Yen")
        Dim hl As Integer = d.KhoanThu(200000, "Hoc_lai")
        Dim m1 As Integer = d.Mon("R1", 3), m2 As Integer = d.Mon("R2", 2)
        d.DangKy(sv1, m1, Hoc_lai:=True) : d.DangKy(sv1, m2, Hoc_lai:=True) : d.DangKy(sv2, m1, Hoc_lai:=True)
        d.DangKy(sv2, m2) : d.DangKy(sv2, d.Mon("R3", 2), Thi_lai:=True)
        Using frm As New UniFees.frmLapDanhSachKhoanThuHocLaiThiLai, box As New MsgBoxCloser()
            Mo(frm, frm.HeKhoaKhoaLop1, d)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbKhoan_thu.SelectedValue = hl
            frm.cmdList.PerformClick()
            Dim dk As DataView = CType(frm.grdDangKy.DataSource, DataView)
            Assert.Equal(3, dk.Count)
            Assert.Equal(600000L, CLng(dk(0)("So_tien")))
            frm.chkAllDK.Checked = True
            frm.cmdAdd.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Assert.Equal(2, CType(frm.grdKhoanNop.DataSource, DataView).Count)
        End Using
        Dim ds As DataTable = New DanhSachKhoanNopNienChe_BLL().Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 1, hl, d.ID_lop.ToString(), 0)
        Assert.Equal(1000000L, CLng(Dong(ds, "ID_sv=" & sv1)("So_tien_phai_nop")))
        Assert.Equal("R1" & d.Tag & ", R2" & d.Tag, Dong(ds, "ID_sv=" & sv1)("Ghi_chu"))
        Assert.Equal(600000L, CLng(Dong(ds, "ID_sv=" & sv2)("So_tien_phai_nop")))
    End Sub
    <Fact>
    Public Sub frmKhoanNopNienChe_Them_SoTienKhong()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Quang"), sv2 As Integer = d.SinhVien("Son")
        Dim kt As Integer = d.KhoanThu(1200000)
        d.MienGiam(sv2, kt, 0, 200000)
        Using frm As New UniFees.frmLapDanhSachKhoanNopNienChe, box As New MsgBoxCloser()
            Mo(frm, frm.HeKhoaKhoaLop1, d)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbDot.SelectedIndex = 1
            frm.cmbKhoan_thu.SelectedValue = kt
            frm.cmbDoi_tuong_hoc_phi.SelectedIndex = -1
            Assert.Equal(1200000, CInt(frm.txtSo_tien.Text))
            Dim chua As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal(2, chua.Count)
            frm.chkAllSV.Checked = True
            frm.txtSo_tien.Text = "0"
            frm.cmdAdd.PerformClick()
            Assert.Equal("Bạn phải nhập số tiền là số !", box.LastText)
            frm.txtSo_tien.Text = "1,000,000"
            frm.txtGhi_chu.Text = "kỳ 1"
            frm.cmdAdd.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Dim co As DataView = CType(frm.grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Assert.Equal(2, co.Count)
            Assert.Equal(0, CType(frm.grdDanhSachSinhVien.DataSource, DataView).Count)
        End Using
        Dim ds As DataTable = New DanhSachKhoanNopNienChe_BLL().Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 2, kt, d.ID_lop.ToString(), 0)
        Assert.Equal("kỳ 1", Dong(ds, "ID_sv=" & sv1)("Ghi_chu"))
        Assert.Equal(800000L, CLng(Dong(ds, "ID_sv=" & sv2)("So_tien_con_nop")))
    End Sub

    <Fact>
    Public Sub frmKhoanNopNienChe_TichBangChuot_Xoa()
        Dim d As New Du_lieu
        d.Lop()
        Dim kt As Integer = d.KhoanThu(500000)
        For Each sv As Integer In {d.SinhVien("Tuan"), d.SinhVien("Uy")}
            Call New DanhSachKhoanNopNienChe_BLL().Insert_DanhSachKhoanNopNienChe(New DanhSachKhoanNopNienChe With {.ID_sv = sv, .ID_lop = d.ID_lop, .Hoc_ky = 1, .Nam_hoc = d.Nam_hoc, .Dot = 1, .ID_thu_chi = kt, .So_tien = 500000})
        Next
        Using frm As New UniFees.frmLapDanhSachKhoanNopNienChe, box As New MsgBoxCloser()
            Mo(frm, frm.HeKhoaKhoaLop1, d)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbDot.SelectedIndex = 0
            frm.cmbKhoan_thu.SelectedValue = kt
            Dim grd As DataGridView = frm.grdDanhSachKhoanNopSinhVien
            Dim con As Object = grd.Rows(1).Cells("Ma_sv").Value
            ' A mouse click on the first row's tick, then Xóa straight away.
            Dim r As Rectangle = grd.GetCellDisplayRectangle(0, 0, False)
            Dim click As New MouseEventArgs(MouseButtons.Left, 1, r.X + r.Width \ 2, r.Y + r.Height \ 2, 0)
            For Each m As String In {"OnMouseDown", "OnMouseClick", "OnMouseUp"}
                GetType(DataGridView).GetMethod(m, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {click})
            Next
            frm.cmdRemove.PerformClick()
            Assert.Equal({"Đã xóa danh sách khoản nộp thành công !"}, box.Texts)
            Assert.Equal(con, grd.Rows.Cast(Of DataGridViewRow).Single().Cells("Ma_sv").Value)
        End Using
    End Sub

    <Fact>
    Public Sub frmKhoanThuNienCheNganh2_ThemNganh2()
        Dim d As New Du_lieu
        Dim ID_dt As Integer = 700000 + New Random().Next(99999)
        d.Lop(ID_dt:=ID_dt)
        Dim sv As Integer = d.SinhVien("Tam")
        Dim kt As Integer = d.KhoanThu(900000)
        TestLogin.SignInAdmin()
        UniFees.mdlCommon.gID_he = d.ID_he
        Using frm As New UniFees.frmLapDanhSachKhoanThuNienCheNganh2, box As New MsgBoxCloser()
            frm.Show()
            Assert.Contains(ID_dt.ToString(), frm.HeKhoaKhoaNganh21.ID_dt_list)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbKhoan_thu.SelectedValue = kt
            frm.cmbDoi_tuong_hoc_phi.SelectedIndex = -1
            frm.chkAllSV.Checked = True
            frm.cmdAdd.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Assert.Equal(1, CType(frm.grdDanhSachKhoanNopSinhVien.DataSource, DataView).Count)
        End Using
        Dim bll As New DanhSachKhoanNopNienChe_BLL
        ' Saved as the second major's amount: the first major's list does not show it.
        Assert.Empty(bll.Load_DanhSachKhoanNopNienChe_List(1, d.Nam_hoc, 1, kt, d.ID_lop.ToString(), 0).Rows)
        Assert.Equal(900000L, CLng(Dong(bll.Load_DanhSachKhoanNopNienChe_List_Nganh2(1, d.Nam_hoc, 1, kt, ID_dt.ToString(), 1), "ID_sv=" & sv)("So_tien_con_nop")))
    End Sub

    <Fact>
    Public Sub frmKhoanThuTinChi_TongHop_Them_Xoa()
        Dim d As New Du_lieu
        d.Lop()
        Dim sv1 As Integer = d.SinhVien("Uyen"), sv2 As Integer = d.SinhVien("Vinh")
        Dim kt As Integer = d.KhoanThu(0)
        Dim chinh As Integer = d.DoiTuong("Chính quy")
        d.XepDoiTuong(sv1, chinh, chinh) : d.XepDoiTuong(sv2, chinh)
        Dim m1 As Integer = d.Mon("X", 3), m2 As Integer = d.Mon("Y", 2)
        d.MucTinChi(chinh, False, False, 300000)
        d.MucTinChi(chinh, True, True, 450000)
        d.DangKy(sv1, m1, Hoc_lai:=True, Nganh2:=True) : d.DangKy(sv1, m2)
        d.DangKy(sv2, m1) : d.DangKy(sv2, m2)
        d.MienGiam(sv2, kt, 50, 0)
        Using frm As New UniFees.frmLapDanhSachKhoanThuTinChi, box As New MsgBoxCloser()
            Mo(frm, frm.HeKhoaKhoaLop1, d)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbKhoan_thu.SelectedValue = kt
            frm.cmdTongHopDangKyTC.PerformClick()
            Dim dk As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal(2, dk.Count)
            frm.chkAllHS.Checked = True
            frm.cmdAdd.PerformClick()
            frm.cmdAdd.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Dim hp As DataView = CType(frm.grdDanhSachHocPhi.DataSource, DataView)
            Assert.Equal(2, hp.Count)
            ' Saved students with unchanged registrations leave the summary.
            frm.cmdTongHopDangKyTC.PerformClick()
            Assert.Equal(0, CType(frm.grdDanhSachSinhVien.DataSource, DataView).Count)
            hp.RowFilter = "ID_sv=" & sv2
            hp(0)("Chon") = True
            frm.cmdRemove.PerformClick()
        End Using
        Dim bll As New DanhSachKhoanNopTinChi_BLL
        Dim ds As DataTable = bll.Load_DanhSachKhoanNopTinChi_List(1, d.Nam_hoc, 1, d.ID_lop.ToString())
        Dim uyen As DataRow = Dong(ds, "1=1")
        Assert.Equal(1350000L + 600000L, CLng(uyen("So_tien_phai_nop")))
        Assert.Equal(2.0, CDbl(uyen("So_tin_chi_hoc_di")))
        Assert.Equal(1350000L, CLng(uyen("So_tien_hoc_lai_nganh2")))
        ' Pressing Add twice keeps one line per course; both dialogs show the student's two courses.
        Assert.Equal(2, bll.Load_DanhSachKhoanNopTinChiMonThu(1, d.Nam_hoc, 1, sv1).Rows.Count)
        Assert.Equal(2, SoDongHopThoai(New UniFees.frmLapDanhSachKhoanThuTinChiMonNop, Function(f) f.grdDanhSachMonDangKy, d.Nam_hoc, sv1))
        Assert.Equal(2, SoDongHopThoai(New UniFees.frmLapDanhSachKhoanThuTinChiMonDangKy, Function(f) f.grdDanhSachMonDangKy, d.Nam_hoc, sv1))
        Assert.Empty(bll.Load_DanhSachKhoanNopTinChiMonThu(1, d.Nam_hoc, 1, sv2).Rows)
    End Sub
End Class
