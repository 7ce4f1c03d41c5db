Imports System.IO
Imports System.Net
Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>Fee summaries (frmTongHopThuLePhi, ...TinChi, ...MonTinChi) and frmSendSMS.</summary>
Public Class SummariesTests
    ''' <summary>A programme and class of their own, students, fee items, dues, exemptions and receipts.</summary>
    Private Class Du_lieu
        Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Public ReadOnly Nam_hoc As String, Nam_truoc As String
        Public ID_he, ID_lop, ID_cn As Integer

        Public Sub New()
            Dim nam As Integer = If(Today.Month >= 8, Today.Year, Today.Year - 1)
            Nam_hoc = nam & "-" & (nam + 1)
            Nam_truoc = (nam - 1) & "-" & nam
            ID_he = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & Tag))
            Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "N" & Tag))
            ID_cn = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN" & Tag), DBHelper.P("@n", nganh))
            Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "K" & Tag))
            ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (@t, @h, @k, 1, @cn)",
                DBHelper.P("@t", "Lop" & Tag), DBHelper.P("@h", ID_he), DBHelper.P("@k", khoa), DBHelper.P("@cn", ID_cn))
        End Sub

        Public Function SinhVien(ByVal ten As String, ByVal phone As String, Optional ByVal Thoi_hoc As Object = Nothing) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, ID_lop, Dienthoai_canhan, Thoi_hoc) VALUES (@m, @t, @l, @p, @th)",
                DBHelper.P("@m", ten & Tag), DBHelper.P("@t", ten), DBHelper.P("@l", ID_lop), DBHelper.P("@p", phone), DBHelper.P("@th", Thoi_hoc))
        End Function

        Public Function Khoan(ByVal ten As String, Optional ByVal Hoc_phi As Boolean = False) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi, Hoc_phi) VALUES (@t, 1, @h)", DBHelper.P("@t", ten & Tag), DBHelper.P("@h", Hoc_phi))
        End Function

        Public Sub PhaiNop(ByVal sv As Integer, ByVal tc As Integer, ByVal so_tien As Long, Optional ByVal ky As Integer = 1, Optional ByVal nh As String = Nothing)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, So_tien) VALUES (@s, @l, @k, @n, 1, @t, @m)",
                DBHelper.P("@s", sv), DBHelper.P("@l", ID_lop), DBHelper.P("@k", ky), DBHelper.P("@n", If(nh, Nam_hoc)), DBHelper.P("@t", tc), DBHelper.P("@m", so_tien))
        End Sub

        Public Sub MienGiam(ByVal sv As Integer, ByVal tc As Integer, ByVal phan_tram As Double)
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, Phan_tram_mien_giam) VALUES (@s, 1, @n, @t, @p)",
                DBHelper.P("@s", sv), DBHelper.P("@n", Nam_hoc), DBHelper.P("@t", tc), DBHelper.P("@p", phan_tram))
        End Sub

        ''' <summary>A receipt (Thu_chi 1) or refund voucher (0) with one line, of term 1 of this year unless told.</summary>
        Public Sub Nop(ByVal sv As Integer, ByVal tc As Integer, ByVal so_tien As Long, Optional ByVal Thu_chi As Integer = 1, Optional ByVal ID_mon As Integer = 0,
                       Optional ByVal ky As Integer = 1, Optional ByVal nh As String = Nothing)
            Dim bl As Integer = DBHelper.ExecuteInsert("INSERT INTO svBienLaiThu (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Ngay_thu, So_tien, Thu_chi) VALUES (@s, @l, @k, @n, NOW(), @m, @tc)",
                DBHelper.P("@s", sv), DBHelper.P("@l", ID_lop), DBHelper.P("@k", ky), DBHelper.P("@n", If(nh, Nam_hoc)), DBHelper.P("@m", so_tien), DBHelper.P("@tc", Thu_chi))
            DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, Dot, ID_mon, So_tien_thuc_nop) VALUES (@b, @t, 1, @mon, @m)",
                DBHelper.P("@b", bl), DBHelper.P("@t", tc), DBHelper.P("@mon", ID_mon), DBHelper.P("@m", so_tien))
        End Sub

        ''' <summary>Credit dues of term 1: the total row and one line per course (ID_mon, amount, Hoc_lai, second major).</summary>
        Public Sub TinChi(ByVal sv As Integer, ByVal tc As Integer, ByVal mien As Long, ByVal ParamArray mon As Object()())
            Dim tong As Long = mon.Sum(Function(m) CLng(m(1)))
            Dim n2 As Boolean = mon.Any(Function(m) CBool(m(3)))
            DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopTinChi (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, So_tc_hoc_di, So_tc_hoc_di_nganh2, So_tien_phai_nop, So_tien_mien_giam, So_tien_con_nop) " &
                "VALUES (@s, @l, 1, @n, 1, @t, @d1, @d2, @m, @g, @m - @g)", DBHelper.P("@s", sv), DBHelper.P("@l", ID_lop), DBHelper.P("@n", Nam_hoc), DBHelper.P("@t", tc),
                DBHelper.P("@d1", If(n2, 0, 3)), DBHelper.P("@d2", If(n2, 3, 0)), DBHelper.P("@m", tong), DBHelper.P("@g", mien))
            For Each m In mon
                DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopTinChiMon (ID_sv, Hoc_ky, Nam_hoc, Dot, ID_mon, Hoc_lai, Chuyen_nganh2, So_tien_phai_nop, So_tien_con_nop) " &
                    "VALUES (@s, 1, @n, 1, @mon, @hl, @n2, @m, @m)", DBHelper.P("@s", sv), DBHelper.P("@n", Nam_hoc), DBHelper.P("@mon", m(0)), DBHelper.P("@m", m(1)),
                    DBHelper.P("@hl", m(2)), DBHelper.P("@n2", m(3)))
            Next
        End Sub

        Public Function Mon(ByVal ky_hieu As String) As Integer
            Return DBHelper.ExecuteInsert("INSERT INTO svMonHoc (Ky_hieu, Ten_mon) VALUES (@k, @t)", DBHelper.P("@k", ky_hieu & Tag), DBHelper.P("@t", "Môn " & ky_hieu))
        End Function

        ''' <summary>Shows the form, narrows its selector to the class and picks term 1 of this school year.</summary>
        Public Sub Mo(ByVal frm As Form, ByVal sel As HeKhoaKhoaLop, ByVal cmbHoc_ky As ComboBox, ByVal cmbNam_hoc As ComboBox)
            TestLogin.SignInAdmin()
            frm.Show()
            sel.cmbID_he.SelectedValue = ID_he
            sel.cmbID_chuyen_nganh.SelectedValue = ID_cn
            sel.cmbID_lop.SelectedValue = ID_lop
            Assert.Equal(ID_lop.ToString(), sel.ID_lop_list.Split(","c).Last())
            cmbHoc_ky.SelectedValue = 1
            cmbNam_hoc.Text = Nam_hoc
        End Sub
    End Class

    Private Shared Function Row(ByVal dv As DataView, ByVal ma As String) As DataRowView
        Return dv.Cast(Of DataRowView).Single(Function(r) r("Ma_sv").ToString() = ma)
    End Function

    Private Shared Function Ma(ByVal dv As DataView) As String()
        Return dv.Cast(Of DataRowView).Select(Function(r) r("Ma_sv").ToString()).OrderBy(Function(x) x).ToArray()
    End Function

    ''' <summary>A: 100,000 owed from last year; 500,000 due, 20% exempt, 300,000 paid. B: 700,000 due, 800,000 paid, 100,000 refunded. C: stopped studying.</summary>
    Private Shared Function LePhi(ByVal d As Du_lieu, ByRef lp1 As Integer, ByRef lp2 As Integer) As String()
        lp1 = d.Khoan("Lệ phí thi") : lp2 = d.Khoan("Bảo hiểm")
        Dim a As Integer = d.SinhVien("An", "0901000001"), b As Integer = d.SinhVien("Binh", "0901000002"), c As Integer = d.SinhVien("Cuong", "0901000003", 1)
        d.PhaiNop(a, lp1, 100000, 2, d.Nam_truoc)
        d.PhaiNop(a, lp1, 500000) : d.MienGiam(a, lp1, 20) : d.Nop(a, lp1, 300000)
        d.PhaiNop(b, lp1, 500000) : d.PhaiNop(b, lp2, 200000) : d.Nop(b, lp1, 500000) : d.Nop(b, lp2, 300000) : d.Nop(b, lp2, 100000, 0)
        d.PhaiNop(c, lp2, 200000)
        Return {"An" & d.Tag, "Binh" & d.Tag, "Cuong" & d.Tag}
    End Function

    Private Shared Function TongHop(ByVal frm As frmTongHopThuLePhi, ByVal ParamArray ids() As Integer) As MsgBoxCloser
        For Each it As ListViewItem In frm.lvKhoanLePhi.Items
            it.Checked = ids.Contains(CInt(it.Name))
        Next
        Dim box As New MsgBoxCloser()
        Using box
            frm.cmdTongHop_LopTinChi.PerformClick()
        End Using
        Return box
    End Function

    <Fact>
    Public Sub LePhi_TheoKy_FiguresPerStudentTotalsAndFilters()
        Dim d As New Du_lieu, lp1, lp2 As Integer
        Dim sv() As String = LePhi(d, lp1, lp2)
        Using frm As New frmTongHopThuLePhi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            frm.cmbOrder.SelectedIndex = 1
            Assert.Equal("Đã tổng hợp xong !", TongHop(frm, lp1, lp2).AllText)
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Assert.Equal({sv(0), sv(1)}, Ma(dv))   ' C stopped studying
            Dim a As DataRowView = Row(dv, sv(0)), b As DataRowView = Row(dv, sv(1))
            Assert.Equal({100000D, 500000D, 100000D, 400000D, 300000D, 0D, 100000D, 200000D},
                {"Thieu_thua_ky_truoc", "So_tien_phai_nop", "So_tien_mien_giam", "so_tien_nop", "So_tien_da_nop", "So_tien_tra_lai", "Thieu_thua", "Thieu_thua_cuoi_cung"}.Select(Function(c) CDec(a(c))))
            Assert.Equal({700000D, 800000D, 100000D, 0D}, {"so_tien_nop", "So_tien_da_nop", "So_tien_tra_lai", "Thieu_thua"}.Select(Function(c) CDec(b(c))))
            Assert.Equal({"1,100,000", "1,100,000", "100,000", "2"}, {frm.lblSo_tien_phai_thu.Text, frm.lblSo_tien_da_thu.Text, frm.lblSo_tien_con_lai.Text, frm.lblSo_SV.Text})
            Assert.Equal("Hoten_Order", dv.Sort)   ' the order the combo shows
            Using box As New MsgBoxCloser()
                frm.cmdViewChiTiet.PerformClick()   ' the student's financial record
                Assert.Equal({"frmThongTinTaiChinhSinhVien"}, box.Dialogs)
                Assert.Equal(0, box.Count)
            End Using
            frm.cmbHienThi.SelectedIndex = 2   ' still owing this term
            Assert.Equal({sv(0)}, Ma(dv))
            frm.cmbHienThi.SelectedIndex = 0
            frm.txtHo_ten.Text = "Binh"
            Assert.Equal({sv(1)}, Ma(dv))
            Assert.Equal("1", frm.lblSo_SV.Text)
            frm.txtHo_ten.Text = ""
            frm.cmbHienThi.SelectedIndex = 7   ' all
            Assert.Equal(3, dv.Count)
        End Using
    End Sub

    <Fact>
    Public Sub LePhi_ToanKhoaThenTheoKy_SumsEveryTermAndStillFilters()
        Dim d As New Du_lieu, lp1, lp2 As Integer
        Dim sv() As String = LePhi(d, lp1, lp2)
        Using frm As New frmTongHopThuLePhi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            frm.radTheo_khoa.Checked = True
            TongHop(frm, lp1)
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Dim a As DataRowView = Row(dv, sv(0))
            Assert.Equal({600000D, 100000D, 300000D, 200000D}, {"So_tien_phai_nop", "So_tien_mien_giam", "So_tien_da_nop", "Thieu_thua"}.Select(Function(c) CDec(a(c))))
            ' Switching to per term without summarising again keeps filtering the whole-course table.
            Using box As New MsgBoxCloser()
                frm.radTheo_ky.Checked = True
                frm.cmbHienThi.SelectedIndex = 4
                Assert.Equal(0, box.Count)
            End Using
            Assert.Equal({sv(0)}, Ma(dv))
        End Using
    End Sub

    <Fact>
    Public Sub LePhi_WithNoFeeItemTicked_IsRefused()
        Dim d As New Du_lieu
        Using frm As New frmTongHopThuLePhi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            Assert.Equal("Bạn phải lựa chọn loại lệ phí để tổng hợp !", TongHop(frm).AllText)
            Assert.Null(frm.grdViewTongHop.DataSource)
        End Using
    End Sub

    <Fact>
    Public Sub LePhi_PrintsSummaryByClassAndConfirmationForOneStudent()
        Dim d As New Du_lieu, lp1, lp2 As Integer
        Dim sv() As String = LePhi(d, lp1, lp2)
        Dim saved As String = mdlCommon.gDon_vi_su_dung
        mdlCommon.gDon_vi_su_dung = "TALTEVEX"   ' the unit that shows the confirmation prints
        Try
            Using frm As New frmTongHopThuLePhi
                d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
                frm.cmbOrder.SelectedIndex = 1
                TongHop(frm, lp1, lp2)
                Dim pages As New List(Of String)
                Using box As New MsgBoxCloser()
                    box.OnDialog = Sub(f) pages.Add(String.Join(vbLf, CType(f, frmReportView).Pages.Select(Function(p) p.Text)))
                    frm.cmdBaoCaoTongHopTheoLop.PerformClick()
                    frm.grdViewTongHop.CurrentCell = frm.grdViewTongHop.Rows(1).Cells(0)
                    frm.cmdPrintHoanhThanhCaNhan.PerformClick()
                    Assert.Equal(0, box.Count)
                End Using
                Assert.Equal(2, pages.Count)
                Assert.Contains("Lop" & d.Tag, pages(0))
                Assert.Contains("1,100,000", pages(0))
                Assert.Contains("GIẤY XÁC NHẬN HOÀN THÀNH NGHĨA VỤ TÀI CHÍNH", pages(1))
                Dim second As String = CType(frm.grdViewTongHop.DataSource, DataView)(1)("Ho_ten").ToString()
                Assert.Contains(second, pages(1))
                Assert.Equal("Hoten_Order", CType(frm.grdViewTongHop.DataSource, DataView).Sort)
                ' All shown, printed straight to the printer (no preview).
                Using box As New MsgBoxCloser()
                    frm.cmdPrintHoanThanhToanBo.PerformClick()
                    Assert.Equal("Đã in giấy xác nhận cho 2 sinh viên thành công !", box.LastText)
                    Assert.Empty(box.Dialogs)
                End Using
            End Using
        Finally
            mdlCommon.gDon_vi_su_dung = saved
        End Try
    End Sub

    <Fact>
    Public Sub LePhi_Sms_SendsOneTextPerStudentWithTheBalance()
        Dim d As New Du_lieu, lp1, lp2 As Integer
        Dim sv() As String = LePhi(d, lp1, lp2)
        Dim l As New Sockets.TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim port As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "sms" & d.Tag)
        Using server As New LocalServer.Recorder(port, folder), frm As New frmTongHopThuLePhi
            server.Start()
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            TongHop(frm, lp1, lp2)
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim sms As GarviLin.UniLibrary.frmSendSMS = CType(f, GarviLin.UniLibrary.frmSendSMS)
                                   sms.GatewayUrl = "http://127.0.0.1:" & port & "/sms"
                                   sms.cmdSend.PerformClick()
                                   sms.Close()
                               End Sub
                frm.cmdSMS.PerformClick()
                Assert.Equal("Đã gửi 2/2 tin nhắn.", box.AllText)
            End Using
        End Using
        Dim bodies As List(Of String) = Directory.GetFiles(folder).Select(Function(f) WebUtility.UrlDecode(File.ReadAllText(f).Split({vbLf & vbLf}, 2, StringSplitOptions.None)(1))).ToList()
        Directory.Delete(folder, True)
        Assert.Equal(2, bodies.Count)
        Assert.Single(bodies, Function(b) b.Contains("phone=0901000001") AndAlso b.Contains("còn nợ học phí với số tiền là 100,000,") AndAlso b.Contains("user=admin"))
        Assert.Single(bodies, Function(b) b.Contains("phone=0901000002") AndAlso b.Contains("số tiền là 0,"))
    End Sub

    <Fact>
    Public Sub TinChi_TermSummary_FiguresAndSecondMajorChoice()
        Dim d As New Du_lieu
        Dim hp As Integer = d.Khoan("Học phí TC", True)
        Dim m1 As Integer = d.Mon("T"), m2 As Integer = d.Mon("L")
        Dim a As Integer = d.SinhVien("Dung", ""), b As Integer = d.SinhVien("Em", "")
        d.TinChi(a, hp, 500000, {m1, 3000000L, True, False})
        d.Nop(a, hp, 2000000, 1, m1)
        d.TinChi(b, hp, 0, {m2, 1000000L, False, True})
        d.Nop(b, hp, 1000000, 1, m2)
        Using frm As New frmTongHopThuHocPhiTinChi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            Using New MsgBoxCloser()
                frm.cmdTongHop_LopTinChi.PerformClick()
            End Using
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Dim r As DataRowView = Row(dv, "Dung" & d.Tag)
            Assert.Equal({3000000D, 500000D, 2500000D, 2000000D, 500000D}, {"So_tien_phai_nop", "So_tien_mien_giam", "so_tien_nop", "So_tien_da_nop", "Thieu_thua"}.Select(Function(c) CDec(r(c))))
            Assert.Equal("500,000", frm.lblSo_tien_con_lai.Text)
            frm.cmbHienThi.SelectedIndex = 2
            Assert.Equal({"Dung" & d.Tag}, Ma(dv))
            frm.chkNganh2.Checked = True
            Using New MsgBoxCloser()
                frm.cmdTongHop_LopTinChi.PerformClick()
            End Using
            frm.cmbHienThi.SelectedIndex = 0
            Assert.Equal({"Em" & d.Tag}, Ma(CType(frm.grdViewTongHop.DataSource, DataView)))
        End Using
    End Sub

    <Fact>
    Public Sub MonTinChi_CourseSummary_FlagsFilterTheCourses()
        Dim d As New Du_lieu
        Dim hp As Integer = d.Khoan("Học phí TC", True)
        Dim m1 As Integer = d.Mon("T"), m2 As Integer = d.Mon("L")
        Dim a As Integer = d.SinhVien("Giang", "")
        d.TinChi(a, hp, 0, {m1, 1000000L, True, False}, {m2, 2000000L, False, True})
        d.Nop(a, hp, 1000000, 1, m1)
        Using frm As New frmTongHopThuHocPhiMonTinChi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            Using New MsgBoxCloser()
                frm.cmdTongHop_LopTinChi.PerformClick()
            End Using
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Assert.Equal(2, dv.Count)
            Assert.Equal("3,000,000", frm.lblSo_tien_phai_thu.Text)
            Assert.Equal("2,000,000", frm.lblSo_tien_con_lai.Text)
            frm.chkHoc_lai.Checked = True
            Assert.Equal("T" & d.Tag, dv.Cast(Of DataRowView).Single()("Ky_hieu"))
            Assert.Equal(0D, CDec(dv(0)("Thieu_thua")))
            frm.chkHoc_lai.Checked = False
            frm.chkNganh2.Checked = True
            Assert.Equal("L" & d.Tag, dv.Cast(Of DataRowView).Single()("Ky_hieu"))
        End Using
    End Sub

    <Fact>
    Public Sub HocPhi_TermSummaryAndOffsets()
        Dim d As New Du_lieu
        Dim hp As Integer = d.Khoan("Học phí NC", True)
        Dim a As Integer = d.SinhVien("Hai", ""), b As Integer = d.SinhVien("Hoa", "")
        ' Hai paid 300,000 too much last year and owes 500,000 this term, of which he paid 200,000.
        d.PhaiNop(a, hp, 1000000, 2, d.Nam_truoc)
        d.Nop(a, hp, 1300000, ky:=2, nh:=d.Nam_truoc)
        d.PhaiNop(a, hp, 500000) : d.Nop(a, hp, 200000)
        d.PhaiNop(b, hp, 500000) : d.Nop(b, hp, 500000)
        Using frm As New frmTongHopThuHocPhi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            Using New MsgBoxCloser()
                frm.cmdTongHop.PerformClick()
            End Using
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Assert.Equal({-300000D, 500000D, 200000D, 300000D, 0D}, {"Thieu_thua_ky_truoc", "so_tien_nop", "So_tien_da_nop", "Thieu_thua", "Thieu_thua_cuoi_cung"}.Select(Function(c) CDec(Row(dv, "Hai" & d.Tag)(c))))
            frm.cmbHienThi.SelectedIndex = 2
            Assert.Equal({"Hai" & d.Tag, "Hoa" & d.Tag}, Ma(dv))
            Assert.Contains("Phải nộp: 1,000,000", frm.lblTong.Text)
        End Using
        Using frm As New frmTongHopDoiTruHocPhi
            d.Mo(frm, frm.HeKhoaKhoaLop1, frm.cmbHoc_ky, frm.cmbNam_hoc)
            Using New MsgBoxCloser()
                frm.cmdTongHop.PerformClick()
            End Using
            Dim dv As DataView = frm.grdViewTongHop.DataSource
            Assert.Equal({"Hai" & d.Tag}, Ma(dv))
            Assert.Equal(300000D, CDec(dv(0)("So_tien_doi_tru")))
        End Using
    End Sub
End Class
