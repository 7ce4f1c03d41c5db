Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>A student's financial record, support dialog, living-cost support list and the support summary.</summary>
Public Class TaiChinhSinhVienTests
    ''' <summary>A class of its own (programme, faculty, specialisation) and its students, fee items and support rows.</summary>
    Private Class Du_lieu
        Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Public ReadOnly Nam_hoc As String = NamHoc()
        Public ID_he, ID_chuyen_nganh, ID_lop As Integer

        Public Sub New()
            ID_he = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & Tag))
            Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa" & Tag))
            Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Nganh" & Tag))
            ID_chuyen_nganh = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN" & Tag), DBHelper.P("@n", nganh))
            ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (@t, @h, @k, 15, @cn)",
                DBHelper.P("@t", "Lop" & Tag), DBHelper.P("@h", ID_he), DBHelper.P("@k", khoa), DBHelper.P("@cn", ID_chuyen_nganh))
        End Sub
        Public Function SinhVien(ByVal Ho_ten As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, ID_lop) VALUES (@m, @t, '2005-03-15', @l)",
                DBHelper.P("@m", Ma_sv(Ho_ten)), DBHelper.P("@t", Ho_ten), DBHelper.P("@l", ID_lop))
        End Function
        Public Function Ma_sv(ByVal Ho_ten As String) As String
            Return Ho_ten.Substring(0, 3) & Tag
        End Function
        Public Function KhoanThu(ByVal ten As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi, Hoc_phi) VALUES (@t, 1, 1)", DBHelper.P("@t", ten & Tag))
        End Function
        Public Sub KhoanNop(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal So_tien As Long)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, So_tien) VALUES (@sv, @l, 1, @nh, 1, @tc, @s)",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@l", ID_lop), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@s", So_tien))
        End Sub
        ''' <summary>A receipt (Thu_chi 1) of one line.</summary>
        Public Sub BienLai(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal So_phieu As Integer, ByVal So_tien As Long)
            Dim id As Integer = DBHelper.ExecuteInsert("INSERT INTO svBienLaiThu (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Ngay_thu, So_phieu_header, So_phieu, So_tien, Nguoi_thu, Thu_chi) " &
                "VALUES (@sv, @l, 1, @nh, NOW(), @h, @so, @s, 'Thủ quỹ', 1)", DBHelper.P("@sv", ID_sv), DBHelper.P("@l", ID_lop), DBHelper.P("@nh", Nam_hoc),
                DBHelper.P("@h", "T" & Tag), DBHelper.P("@so", So_phieu), DBHelper.P("@s", So_tien))
            DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, So_tien_thuc_nop) VALUES (@b, @tc, @s)",
                DBHelper.P("@b", id), DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@s", So_tien))
        End Sub
        ''' <summary>Tuition support: the top-up of the student's credit amounts due for term 1.</summary>
        Public Sub HoTroHP(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal So_tc As Double, ByVal So_tien As Long)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopTinChi (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, So_tc_hoc_di, So_tien_bu_kinh_phi) " &
                "VALUES (@sv, @l, 1, @nh, 1, @tc, @so, @s)", DBHelper.P("@sv", ID_sv), DBHelper.P("@l", ID_lop), DBHelper.P("@nh", Nam_hoc),
                DBHelper.P("@tc", ID_thu_chi), DBHelper.P("@so", So_tc), DBHelper.P("@s", So_tien))
        End Sub
        Public Function LoaiChiTieu(ByVal ten As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLoaiChiTieu (Ten_loai_chi_tieu) VALUES (@t)", DBHelper.P("@t", ten & Tag))
        End Function
        ''' <summary>Approves the student for living-cost support in term 1.</summary>
        Public Sub Duyet(ByVal ID_sv As Integer, ByVal ID_loai_chi_tieu As Integer)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachDuyetHoTroSinhHoatPhi (ID_sv, Hoc_ky, Nam_hoc, ID_loai_chi_tieu, Trang_thai, Nguoi_duyet) VALUES (@sv, 1, @nh, @c, 1, 'admin')",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@c", ID_loai_chi_tieu))
        End Sub
        Public Sub HoTroSHP(ByVal ID_sv As Integer, ByVal Thang As Integer, ByVal So_tien As Long)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachHoTroSinhHoatPhi (ID_sv, Hoc_ky, Nam_hoc, Thang, So_tien_sinh_hoat_phi) VALUES (@sv, 1, @nh, @th, @s)",
                DBHelper.P("@sv", ID_sv), DBHelper.P("@nh", Nam_hoc), DBHelper.P("@th", Thang), DBHelper.P("@s", So_tien))
        End Sub
        Public Function SoThang(ByVal ID_sv As Integer) As Integer
            Return CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svDanhSachHoTroSinhHoatPhi WHERE ID_sv = @sv", DBHelper.P("@sv", ID_sv)))
        End Function
        ''' <summary>Shows the class selector's programme, specialisation and class.</summary>
        Public Sub ChonLop(ByVal sel As HeKhoaKhoaLop)
            sel.cmbID_he.SelectedValue = ID_he
            sel.cmbID_chuyen_nganh.SelectedValue = ID_chuyen_nganh
            sel.cmbID_lop.SelectedValue = ID_lop
        End Sub
    End Class

    ''' <summary>The school year Add_Namhoc selects.</summary>
    Private Shared Function NamHoc() As String
        Dim nam As Integer = If(Today.Month >= 8, Today.Year, Today.Year - 1)
        Return nam & "-" & (nam + 1)
    End Function

    Private Shared Function TrangIn(ByVal f As Form) As String
        Return String.Join(vbLf, CType(f, frmReportView).Pages.Select(Function(p) p.Text))
    End Function

    <Fact>
    Public Sub ThongTinTaiChinh_DuesExemptionAndTwoReceipts_GiveTheBalance_AndPrint()
        TestLogin.SignInAdmin(528)
        Dim d As New Du_lieu
        Dim sv As Integer = d.SinhVien("Lê Văn Tài")
        Dim hp As Integer = d.KhoanThu("Học phí "), bh As Integer = d.KhoanThu("Bảo hiểm ")
        d.KhoanNop(sv, hp, 5000000)
        d.KhoanNop(sv, bh, 1000000)
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, Phan_tram_mien_giam) VALUES (@sv, 1, @nh, @tc, 20)",
            DBHelper.P("@sv", sv), DBHelper.P("@nh", d.Nam_hoc), DBHelper.P("@tc", hp))
        d.BienLai(sv, hp, 1, 2000000)
        d.BienLai(sv, bh, 2, 500000)
        Dim seen As New List(Of String), report As String = Nothing
        Using box As New MsgBoxCloser()
            box.OnDialog = Sub(f)
                               If TypeOf f Is frmReportView Then
                                   report = TrangIn(f)
                                   Return
                               End If
                               Dim frm As frmThongTinTaiChinhSinhVien = CType(f, frmThongTinTaiChinhSinhVien)
                               seen.AddRange({frm.labHo_ten.Text, frm.lblTong_phai_nop.Text, frm.lblTong_mien_giam.Text, frm.lblTong_con_phai_nop.Text,
                                              frm.lblTong_da_nop.Text, frm.lblTong_thua_thieu.Text, frm.grdViewKhoanThu.Rows.Count.ToString(), frm.grdViewBienLai.Rows.Count.ToString()})
                               frm.cmdPrint.PerformClick()
                           End Sub
            Dim dlg As New frmThongTinTaiChinhSinhVien
            dlg.ShowDialog(sv)
        End Using
        Assert.Equal({"Lê Văn Tài", "6,000,000", "1,000,000", "5,000,000", "2,500,000", "-2,500,000", "2", "2"}, seen)
        Assert.NotNull(report)
        Assert.Contains("Học phí " & d.Tag, report)
        Assert.Contains("Lê Văn Tài", report)
        Assert.Contains("2,000,000", report)
    End Sub

    <Fact>
    Public Sub ThongTinTaiChinh_PrintBeforeAStudent_SaysThereIsNoData_AndACodeIsLookedUpOnEnter()
        TestLogin.SignInAdmin(528)
        Dim d As New Du_lieu
        d.SinhVien("Vũ Mã Nhập")
        Dim Enter = Sub(txt As TextBox) GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(txt, {New KeyEventArgs(Keys.Enter)})
        Using frm As New frmThongTinTaiChinhSinhVien, box As New MsgBoxCloser()
            frm.Show()
            frm.cmdPrint.PerformClick()
            Assert.Equal("Không có dữ liệu !", box.LastText)
            frm.txtMa_sv.Text = "KHONG" & d.Tag
            Enter(frm.txtMa_sv)
            Assert.Equal("Không tìm thấy học sinh này, nhập lại mã khác", box.LastText)
            Assert.Null(frm.grdViewTongHop.DataSource)
            frm.txtMa_sv.Text = d.Ma_sv("Vũ Mã Nhập")
            Enter(frm.txtMa_sv)
            Assert.Equal("Vũ Mã Nhập", frm.labHo_ten.Text)
            Assert.Equal("Lop" & d.Tag, frm.labTen_lop.Text)
            Assert.Equal(0, CType(frm.grdViewTongHop.DataSource, DataView).Count)
        End Using
    End Sub

    <Fact>
    Public Sub HoTroDialog_ListsTheStudentsTuitionAndLivingCostSupport()
        TestLogin.SignInAdmin(528)
        Dim d As New Du_lieu
        Dim sv As Integer = d.SinhVien("Phạm Thị Hỗ")
        d.HoTroHP(sv, d.KhoanThu("Học phí TC "), 12, 800000)
        d.HoTroSHP(sv, 9, 500000)
        d.HoTroSHP(sv, 10, 450000)
        Dim hp As DataView = Nothing, shp As DataView = Nothing, report As String = Nothing
        Dim donVi As String = gDon_vi_su_dung
        gDon_vi_su_dung = "PELVILIO"
        Try
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   If TypeOf f Is frmThongTinTaiChinhSinhVien Then
                                       Dim frm As frmThongTinTaiChinhSinhVien = CType(f, frmThongTinTaiChinhSinhVien)
                                       Assert.True(frm.cmdThongTinHoTro.Visible)
                                       frm.cmdThongTinHoTro.PerformClick()
                                   ElseIf TypeOf f Is frmThongTinTaiChinhSinhVienHoTroHP Then
                                       Dim frm As frmThongTinTaiChinhSinhVienHoTroHP = CType(f, frmThongTinTaiChinhSinhVienHoTroHP)
                                       Assert.Equal("Phạm Thị Hỗ", frm.labHo_ten.Text)
                                       hp = CType(frm.grdViewHoTroHP.DataSource, DataView)
                                       shp = CType(frm.grdViewHoTroSHP.DataSource, DataView)
                                       frm.cmdPrint.PerformClick()
                                   ElseIf TypeOf f Is frmReportView Then
                                       report = TrangIn(f)
                                   End If
                               End Sub
                Dim dlg As New frmThongTinTaiChinhSinhVien
                dlg.ShowDialog(sv)
            End Using
        Finally
            gDon_vi_su_dung = donVi
        End Try
        Assert.Equal(1, hp.Count)
        Assert.Equal(12D, CDec(hp(0)("So_tin_chi_ho_tro")))
        Assert.Equal(800000D, CDec(hp(0)("So_tien")))
        Assert.Equal({9, 10}, shp.Cast(Of DataRowView)().Select(Function(r) CInt(r("Thang"))).ToArray())
        Assert.Equal(950000D, shp.Cast(Of DataRowView)().Sum(Function(r) CDec(r("So_tien"))))
        Assert.Contains("800,000", report)
        Assert.Contains("450,000", report)
        Assert.Contains("Mã SV: " & d.Ma_sv("Phạm Thị Hỗ") & "   Họ tên: Phạm Thị Hỗ", report)
    End Sub

    <Fact>
    Public Sub DuyetHoTroSHP_AddForTwoStudentsOverThreeMonths_List_RemoveOneMonth()
        TestLogin.SignInAdmin(5219)
        Dim d As New Du_lieu
        Dim ngheo As Integer = d.LoaiChiTieu("Hộ nghèo "), khac As Integer = d.LoaiChiTieu("Khác ")
        Dim a As Integer = d.SinhVien("An Nguyễn"), b As Integer = d.SinhVien("Bình Trần"), c As Integer = d.SinhVien("Cúc Lê")
        d.Duyet(a, ngheo) : d.Duyet(b, ngheo) : d.Duyet(c, khac)
        d.SinhVien("Dũng Không Duyệt")
        Using frm As New frmDanhSachDuyetHoTroSinhHoatPhi, box As New MsgBoxCloser()
            frm.Show()
            d.ChonLop(frm.HeKhoaKhoaLop1)
            frm.cmbHoc_ky.SelectedIndex = 0
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmbTu_thang.SelectedValue = 9
            frm.cmbDen_thang.SelectedValue = 11
            frm.cmdList.PerformClick()
            Dim dv As DataView = CType(frm.grdViewDanhSachHoTroSHP.DataSource, DataView)
            Assert.Equal(3, dv.Count)
            ' The category combo filters at once (its change is joined to the filter).
            frm.cmbID_loai_chi_tieu.SelectedValue = ngheo
            Assert.Equal(2, dv.Count)
            Assert.Equal("2", frm.txtSo_sv_dt_hp.Text)
            For Each r As DataRowView In dv
                r("Chon") = True
            Next
            frm.txtSo_tien_sinh_hoat_phi.Text = "5O0000"
            frm.cmdAdd.PerformClick()
            Assert.Contains("phải là số", box.LastText)
            Assert.Equal(0, d.SoThang(a))
            frm.txtSo_tien_sinh_hoat_phi.Text = "500000"
            frm.cmdAdd.PerformClick()
            Assert.Equal("Đã cập nhật 2 sinh viên được hỗ trợ sinh hoạt phí thành công !", box.LastText)
            dv = CType(frm.grdViewDanhSachHoTroSHP.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            For Each r As DataRowView In dv
                Assert.Equal({500000, 500000, 500000}, {CInt(r("So_tien_thang9")), CInt(r("So_tien_thang10")), CInt(r("So_tien_thang11"))})
                Assert.Equal(1500000, CInt(r("So_tien_sinh_hoat_phi")))
            Next
            Assert.True(frm.grdViewDanhSachHoTroSHP.Columns("So_tien_thang10").Visible)
            Assert.False(frm.grdViewDanhSachHoTroSHP.Columns("So_tien_thang12").Visible)
            ' Removing with the months the wrong way round is refused and removes nothing.
            dv.Cast(Of DataRowView)().First(Function(r) CInt(r("ID_sv")) = a)("Chon") = True
            frm.cmbTu_thang.SelectedValue = 11
            frm.cmbDen_thang.SelectedValue = 10
            frm.cmdRemove.PerformClick()
            Assert.Contains("Bạn phải chọn học kỳ, năm học, từ tháng, đến tháng", box.LastText)
            Assert.Equal(3, d.SoThang(a))
            frm.cmbTu_thang.SelectedValue = 10
            frm.cmdRemove.PerformClick()
            Assert.Equal("Đã xóa 1 sinh viên hỗ trợ sinh hoạt phí thành công !", box.LastText)
            Assert.Equal(2, d.SoThang(a))
            Assert.Equal(3, d.SoThang(b))
            Assert.Equal(0, d.SoThang(c))
            frm.cmbTu_thang.SelectedValue = 9
            frm.cmbDen_thang.SelectedValue = 11
            frm.cmdList.PerformClick()
            dv = CType(frm.grdViewDanhSachHoTroSHP.DataSource, DataView)
            Dim rowA As DataRowView = dv.Cast(Of DataRowView)().First(Function(r) CInt(r("ID_sv")) = a)
            Assert.True(IsDBNull(rowA("So_tien_thang10")))
            Assert.Equal(1000000, CInt(rowA("So_tien_sinh_hoat_phi")))
            ' The summary report of the list goes through frmReportView.
            Dim report As String = Nothing
            box.OnDialog = Sub(f) report = TrangIn(f)
            frm.cmdBaoCaoTongHopTheoLop.PerformClick()
            Assert.Contains("Bình Trần", report)
            ' The detailed report is built in code (mdlBaoCaoTongHop) on its stored layout, one column per month.
            report = Nothing
            frm.cmdBaoCaoChiTietSinhVien.PerformClick()
            Assert.Contains("Bình Trần", report)
            Assert.Contains("Tháng 11", report)
            ' Five cells, and month 10's total (Bình's alone) in the footer.
            Assert.Equal(6, report.Split({vbLf}, StringSplitOptions.None).Count(Function(l) l = "500,000"))
        End Using
    End Sub

    <Fact>
    Public Sub DuyetHoTroSHP_NoClassChosen_ListsNobodyWithoutAnError()
        TestLogin.SignInAdmin(5219)
        Using frm As New frmDanhSachDuyetHoTroSinhHoatPhi, box As New MsgBoxCloser()
            frm.Show()
            frm.HeKhoaKhoaLop1.cmbID_lop.SelectedIndex = -1
            frm.cmdList.PerformClick()
            Assert.Equal(0, box.Count)
        End Using
    End Sub

    <Fact>
    Public Sub TongHopThongTinHoTro_TotalsTheSupportGiven_AndPrints()
        TestLogin.SignInAdmin(5221)
        Dim d As New Du_lieu
        Dim a As Integer = d.SinhVien("Hà Văn Một"), b As Integer = d.SinhVien("Hải Thị Hai")
        d.SinhVien("Hùng Không Hỗ Trợ")
        d.HoTroHP(a, d.KhoanThu("Học phí TC "), 10, 800000)
        d.HoTroSHP(a, 9, 500000) : d.HoTroSHP(a, 10, 500000)
        d.HoTroSHP(b, 9, 300000)
        Using frm As New frmTongHopThongTinHoTro, box As New MsgBoxCloser()
            frm.Show()
            d.ChonLop(frm.HeKhoaKhoaLop1)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmdTongHop.PerformClick()
            Dim dv As DataView = CType(frm.grdViewTongHop.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            Dim rowA As DataRowView = dv.Cast(Of DataRowView)().First(Function(r) CInt(r("ID_sv")) = a)
            Assert.Equal({800000D, 2D, 1000000D, 1800000D}, {CDec(rowA("So_tien_ho_tro_hoc_phi")), CDec(rowA("So_thang_ho_tro")), CDec(rowA("So_tien_ho_tro_sinh_hoat_phi")), CDec(rowA("So_tien_ho_tro"))})
            Assert.Contains("Tổng: 2,100,000", frm.lblTong.Text)
            Dim report As String = Nothing
            box.OnDialog = Sub(f) report = TrangIn(f)
            frm.cmdPrint.PerformClick()
            Assert.Contains("Hải Thị Hai", report)
            Assert.Contains("2,100,000", report)
        End Using
    End Sub
End Class
