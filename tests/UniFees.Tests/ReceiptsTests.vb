Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>A class, a student, fee items and amounts due made for one test.</summary>
Friend Class ReceiptData
    Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Public ReadOnly Nam_hoc As String = "2025-2026"
    Public ID_lop, ID_sv, HocPhi, LePhi, KinhPhi, HocLai, ID_mon As Integer
    Public Ma_sv As String

    Public Sub New()
        Dim he As Integer = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "Hệ " & Tag))
        ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (@t, @h, 0, 1, 0)",
                                        DBHelper.P("@t", "L" & Tag), DBHelper.P("@h", he))
        ID_sv = Student("SV" & Tag)
        Ma_sv = "SV" & Tag
        HocPhi = Item("Học phí", "Hoc_phi")
        LePhi = Item("Lệ phí", Nothing)
        KinhPhi = Item("Kinh phí", "Kinh_phi_DT")
        HocLai = Item("Học lại", "Hoc_lai")
        ID_mon = DBHelper.ExecuteInsert("INSERT INTO svMonHoc (Ky_hieu, Ten_mon) VALUES (@k, @t)", DBHelper.P("@k", Tag), DBHelper.P("@t", "Toán " & Tag))
    End Sub

    Public Function Student(ByVal Ma_sv As String) As Integer
        Return DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, ID_lop) VALUES (@m, @n, '2005-03-04', @l)",
                                      DBHelper.P("@m", Ma_sv), DBHelper.P("@n", "Nguyễn Văn " & Ma_sv), DBHelper.P("@l", ID_lop))
    End Function

    Private Function Item(ByVal name As String, ByVal flag As String) As Integer
        Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi" & If(flag Is Nothing, "", ", " & flag) & ") VALUES (@t, 1" &
                                      If(flag Is Nothing, "", ", 1") & ")", DBHelper.P("@t", name & " " & Tag))
    End Function

    ''' <summary>An annual-system amount due for term 1, instalment 1 (Nganh2 1: of the second major).</summary>
    Public Sub Due(ByVal ID_thu_chi As Integer, ByVal So_tien As Long, Optional ByVal sv As Integer = 0, Optional ByVal Nganh2 As Integer = 0)
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopNienChe (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, Loai_khoan_nop, So_tien) VALUES (@s, @l, 1, @n, 1, @t, @n2, @m)",
                                 DBHelper.P("@s", If(sv = 0, ID_sv, sv)), DBHelper.P("@l", ID_lop), DBHelper.P("@n", Nam_hoc), DBHelper.P("@t", ID_thu_chi), DBHelper.P("@n2", Nganh2), DBHelper.P("@m", So_tien))
    End Sub

    ''' <summary>A credit-system retake of one course: total row plus its course line, with an exemption.</summary>
    Public Sub CourseDue(ByVal So_tien As Long, ByVal Mien_giam As Long)
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopTinChi (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Dot, ID_thu_chi, So_tien_phai_nop, So_tien_mien_giam, So_tien_con_nop) " &
                                 "VALUES (@s, @l, 1, @n, 1, @t, @m, @g, @m - @g)", DBHelper.P("@s", ID_sv), DBHelper.P("@l", ID_lop), DBHelper.P("@n", Nam_hoc),
                                 DBHelper.P("@t", HocLai), DBHelper.P("@m", So_tien), DBHelper.P("@g", Mien_giam))
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachKhoanNopTinChiMon (ID_sv, Hoc_ky, Nam_hoc, Dot, ID_mon, Hoc_lai, So_tien_phai_nop, So_tien_mien_giam, So_tien_con_nop) " &
                                 "VALUES (@s, 1, @n, 1, @mon, 1, @m, @g, @m - @g)", DBHelper.P("@s", ID_sv), DBHelper.P("@n", Nam_hoc), DBHelper.P("@mon", ID_mon),
                                 DBHelper.P("@m", So_tien), DBHelper.P("@g", Mien_giam))
    End Sub

    ''' <summary>Saves a receipt (Thu_chi 1) or voucher (0) of the ticked dues, paying the given amounts.</summary>
    Public Function Pay(ByVal Loai_thu As Integer, ByVal Thu_chi As Integer, ByVal ParamArray amounts() As KeyValuePair(Of Integer, Double)) As Integer
        Dim bl As New BienLaiThu With {.ID_sv = ID_sv, .ID_lop = ID_lop, .Hoc_ky = 1, .Nam_hoc = Nam_hoc, .Loai_thu = Loai_thu, .Thu_chi = Thu_chi,
            .Noi_dung = "Thu " & Tag, .Nguoi_thu = "Thu ngân " & Tag, .Username = "u" & Tag, .So_phieu_header = "BL" & Tag}
        Dim lines As New List(Of BienLaiThuChiTiet)
        For Each a In amounts
            lines.Add(New BienLaiThuChiTiet With {.ID_thu_chi = a.Key, .So_tien_thuc_nop = a.Value})
            bl.So_tien += a.Value
        Next
        Return New BienLaiThu_BLL().Insert_BienLaiThu(bl, lines)
    End Function

    Public Shared Function Amt(ByVal ID_thu_chi As Integer, ByVal So_tien As Double) As KeyValuePair(Of Integer, Double)
        Return New KeyValuePair(Of Integer, Double)(ID_thu_chi, So_tien)
    End Function

    Public Function ListRow(ByVal ID_bien_lai As Integer) As DataRow
        Dim dt As DataTable = New BienLaiThu_BLL().Load_BienLaiThu_List(ID_lop.ToString() & ",0", Date.Today.AddDays(-1), Date.Today)
        Return dt.Select("ID_bien_lai=" & ID_bien_lai).Single()
    End Function
End Class

Public Class ReceiptsTests
    <Fact>
    Public Sub TuitionReceipt_ForPartOfTheDues_IsListedWithItsTotalAndLeavesTheRest()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 5000000)
        d.Due(d.LePhi, 300000)
        ' An exemption of 10 % of the tuition.
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, Phan_tram_mien_giam) VALUES (@s, 1, @n, @t, 10)",
                                 DBHelper.P("@s", d.ID_sv), DBHelper.P("@n", d.Nam_hoc), DBHelper.P("@t", d.HocPhi))
        Dim bll As New BienLaiThu_BLL
        Dim dues As DataTable = bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 1)
        Assert.Equal(1, dues.Rows.Count)
        Assert.Equal(500000D, CDec(dues.Rows(0)("So_tien_mien_giam")))
        Assert.Equal(4500000D, CDec(dues.Rows(0)("So_tien_thuc_nop")))
        Assert.False(CBool(dues.Rows(0)("Chon")))

        Dim id As Integer = d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 2000000))
        Dim r As DataRow = d.ListRow(id)
        Assert.Equal(2000000D, CDec(r("So_tien")))
        Assert.Equal(2000000.0, CDbl(r("KT" & d.HocPhi)))
        Assert.Equal(d.Ma_sv, r("Ma_sv"))
        Assert.Equal("L" & d.Tag, r("Ten_lop"))

        dues = bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 1)
        Assert.Equal(2000000D, CDec(dues.Rows(0)("So_tien_da_nop")))
        Assert.Equal(2500000D, CDec(dues.Rows(0)("So_tien_thuc_nop")))
        Dim th As DataTable = bll.Load_TongHopKhoanThuNop(d.ID_sv)
        Dim hp As DataRow = th.Select("ID_thu_chi=" & d.HocPhi).Single()
        Assert.Equal(-2500000D, CDec(hp("So_tien_thieu_thua")))
    End Sub

    <Fact>
    Public Sub CancelledReceipt_StaysWithItsReason_AndNoLongerCountsAsPaid()
        Dim d As New ReceiptData
        d.Due(d.LePhi, 300000)
        Dim id As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 300000))
        Dim bll As New BienLaiThu_BLL
        Assert.Equal(0, bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 2).Rows.Count)
        Assert.True(bll.Check_khoan_thu(d.ID_sv, d.LePhi, 1, d.Nam_hoc, 1))

        bll.Update_BienLaiThu_HuyPhieu(id, "u" & d.Tag, "Thu nhầm")
        Dim r As DataRow = d.ListRow(id)
        Assert.True(CBool(r("Huy_phieu")))
        Assert.Equal("Thu nhầm", r("Ly_do_huy"))
        Assert.Equal(1, bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 2).Rows.Count)
        Assert.False(bll.Check_khoan_thu(d.ID_sv, d.LePhi, 1, d.Nam_hoc, 1))
    End Sub

    <Fact>
    Public Sub ReceiptKinds_ListOnlyTheirOwnDues()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 1000)
        d.Due(d.LePhi, 200)
        d.Due(d.KinhPhi, 30)
        d.CourseDue(900000, 100000)
        Dim bll As New BienLaiThu_BLL
        Dim names = Function(kind As Integer) bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, kind).Rows.Cast(Of DataRow)().Select(Function(x) CInt(x("ID_thu_chi"))).ToList()
        Assert.Equal({d.HocPhi}, names(1))
        Assert.Equal({d.LePhi}, names(2))
        Assert.Equal({d.KinhPhi}, names(3))
        Assert.Equal(4, names(0).Count)
        ' Retakes: the course line, its exemption taken off.
        Dim hl As DataTable = bll.Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 8)
        Assert.Equal(d.ID_mon, CInt(hl.Rows.Cast(Of DataRow).Single()("ID_mon")))
        Assert.Equal(800000D, CDec(hl.Rows(0)("So_tien_thuc_nop")))
        Assert.Contains("Toán " & d.Tag, hl.Rows(0)("Ten_thu_chi").ToString())
    End Sub

    <Fact>
    Public Sub RefundVoucher_IsCountedAsRefunded()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 1000000)
        d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 1200000))
        Dim bll As New BienLaiThu_BLL
        Assert.Equal(200000D, CDec(bll.Load_TongHopKhoanThuNop(d.ID_sv).Rows(0)("So_tien_thieu_thua")))
        Dim id As Integer = d.Pay(1, 0, ReceiptData.Amt(d.HocPhi, 200000))
        Dim th As DataRow = bll.Load_TongHopKhoanThuNop(d.ID_sv).Rows(0)
        Assert.Equal(200000D, CDec(th("So_tien_hoan_tra")))
        Assert.Equal(0D, CDec(th("So_tien_thieu_thua")))
        Assert.False(CBool(d.ListRow(id)("Thu_chi")))
    End Sub

    <Fact>
    Public Sub ApprovedReceipts_AreMarked()
        Dim d As New ReceiptData
        Dim id As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 100))
        Dim bll As New BienLaiThu_BLL
        Assert.False(CBool(d.ListRow(id)("Duyet_phieu")))
        bll.Update_BienLaiThu_DuyetPhieu(id, True, "u" & d.Tag)
        Assert.True(CBool(d.ListRow(id)("Duyet_phieu")))
    End Sub

    <Fact>
    Public Sub ReceiptNumbers_FollowTheSeriesAndTheUsersStartNumber()
        Dim d As New ReceiptData
        Dim bll As New BienLaiThu_BLL
        Dim user As String = "u" & d.Tag
        Assert.Equal("1", bll.getSo_phieu_thu("BL" & d.Tag, 0, 1, True, "", user))
        DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuSoPhieu (UserName, Loai_thu, Gian_thu, So_phieu_header, So_phieu_bat_dau) VALUES (@u, 1, 0, @h, 500)",
                                 DBHelper.P("@u", user), DBHelper.P("@h", "BL" & d.Tag))
        Assert.Equal("BL" & d.Tag, bll.getSo_phieu_header(user, 1, 0))
        Assert.Equal("500", bll.getSo_phieu_thu("BL" & d.Tag, 0, 1, True, "", user))
        Dim bl = New BienLaiThu With {.ID_sv = d.ID_sv, .So_phieu_header = "BL" & d.Tag, .So_phieu = 730, .Username = user}
        bll.Insert_BienLaiThu(bl)
        Assert.Equal("731", bll.getSo_phieu_thu("BL" & d.Tag, 0, 1, True, "", user))
        Assert.Equal("1", bll.getSo_phieu_thu("BL" & d.Tag, 0, 1, True, "", "other" & d.Tag))
    End Sub

    <Fact>
    Public Sub Student_IsFoundByCode()
        Dim d As New ReceiptData
        Dim bll As New BienLaiThu_BLL
        Assert.Equal(d.ID_sv, bll.getID_sv(d.Ma_sv))
        Assert.Equal(0, bll.getID_sv("không có " & d.Tag))
        Assert.Equal(d.ID_lop, bll.getID_lop(d.ID_sv))
        Assert.Equal("L" & d.Tag, bll.Load_ThongTin_SinhVien(d.ID_sv).Rows(0)("Ten_lop"))
    End Sub
End Class

Public Class ReceiptFormTests
    Private Shared Function NewReceipt(ByVal d As ReceiptData, ByVal Loai_thu As Integer) As frmBienLaiThu
        TestLogin.SignInAdmin()
        Dim frm As New frmBienLaiThu
        frm.ShowDialogInBienLai(0, Loai_thu, False)
        frm.Show()
        frm.chkPrint.Checked = False
        frm.cmbNam_hoc.Text = d.Nam_hoc
        frm.cmbHoc_ky.SelectedIndex = 0
        frm.txtMa_sv.Text = d.Ma_sv
        frm.TimSinhVien()
        Return frm
    End Function

    <Fact>
    Public Sub NewTuitionReceipt_SavesTheTickedPartOfTheDues_AndOpensReadOnly()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 4000000)
        d.Due(d.LePhi, 100000)
        Using frm = NewReceipt(d, 1), box As New MsgBoxCloser()
            Dim dv As DataView = CType(frm.grdViewBienLaiSub.DataSource, DataView)
            Assert.Equal(1, dv.Count)
            Assert.Equal("Nguyễn Văn " & d.Ma_sv, frm.labHo_ten.Text)
            dv(0)("Chon") = True
            dv(0)("So_tien_thuc_nop") = 1500000
            frm.cmdSave.PerformClick()
            Assert.Equal(0, box.Count)
            Assert.False(frm.cmdSave.Enabled)
            Assert.Equal("1,500,000", frm.labTong_so_tien_nop.Text)
        End Using
        Dim bl As DataRow = New BienLaiThu_BLL().Load_BienLaiThu_List(d.ID_lop.ToString(), Date.Today, Date.Today).Rows.Cast(Of DataRow)().Single()
        Assert.Equal(1500000D, CDec(bl("So_tien")))
        Assert.Equal(1, CInt(bl("Loai_thu")))
        Assert.Equal("Một triệu năm trăm nghìn đồng", bl("So_tien_chu"))
        ' A stored receipt opens read-only with its lines ticked.
        Using frm As New frmBienLaiThu
            frm.ShowDialogInBienLai(CInt(bl("ID_bien_lai")), 1, False)
            Dim lines As DataView = CType(frm.grdViewBienLaiSub.DataSource, DataView)
            Assert.Equal(1, lines.Count)
            Assert.True(CBool(lines(0)("Chon")))
            Assert.True(frm.grdViewBienLaiSub.ReadOnly)
            Assert.Equal(d.Ma_sv, frm.txtMa_sv.Text)
            Assert.Equal("04/03/2005", frm.labNgay_sinh.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SecondMajorLine_PaidOnATuitionReceipt_CountsAgainstThatLineOnly()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 5000000)
        d.Due(d.HocPhi, 3000000, Nganh2:=1)
        Using frm = NewReceipt(d, 1), box As New MsgBoxCloser()
            Dim n2 As DataRowView = CType(frm.grdViewBienLaiSub.DataSource, DataView).Cast(Of DataRowView).Single(Function(x) CDec(x("So_tien_phai_nop")) = 3000000D)
            n2("Chon") = True
            n2("So_tien_thuc_nop") = 500000
            frm.cmdSave.PerformClick()
            Assert.Equal(0, box.Count)
        End Using
        Dim dues As DataTable = New BienLaiThu_BLL().Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 1)
        Assert.Equal({"Học phí " & d.Tag & " ngành 2: 500000", "Học phí " & d.Tag & ": 0"},
                     dues.Rows.Cast(Of DataRow).OrderBy(Function(x) CDec(x("So_tien_phai_nop"))).Select(Function(x) x("Ten_thu_chi").ToString() & ": " & CLng(x("So_tien_da_nop"))).ToArray())
        ' The printed receipt and the e-invoice name the line as the screen does.
        Dim id As Integer = CInt(New BienLaiThu_BLL().Load_BienLaiThu_List(d.ID_lop.ToString(), Date.Today, Date.Today).Rows(0)("ID_bien_lai"))
        Assert.Equal("Học phí " & d.Tag & " ngành 2", New BienLaiThu_BLL().Load_BienLaiThu_In(id, "")(0)("Ten_thu_chi"))
        Assert.Equal("Học phí " & d.Tag & " ngành 2", New BienLaiThuHoaDonDienTu_BLL().Load_BienLaiThu_ChiTiet(id).Rows(0)("Ten_thu_chi"))
    End Sub

    <Fact>
    Public Sub SavedReceipt_GetsItsEInvoice_WhenTheProviderIsEfy()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 120000)
        EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "EFY")
        Try
            Using frm = NewReceipt(d, 1), box As New MsgBoxCloser()
                CType(frm.grdViewBienLaiSub.DataSource, DataView)(0)("Chon") = True
                frm.cmdSave.PerformClick()
                Assert.Equal("", box.AllText)
            End Using
        Finally
            EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "")
        End Try
        Dim id As Integer = CInt(New BienLaiThu_BLL().Load_BienLaiThu_List(d.ID_lop.ToString(), Date.Today, Date.Today).Rows(0)("ID_bien_lai"))
        Dim r As DataRow = DBHelper.ExecuteDataTable("SELECT InvoiceStatus, idTransaction FROM svBienLaiThu WHERE ID_bien_lai=@id", DBHelper.P("@id", id)).Rows(0)
        Assert.Equal("Done", r("InvoiceStatus"))
        Assert.NotEqual("", r("idTransaction").ToString())
    End Sub

    <Fact>
    Public Sub StudentFinanceAndCreditLines_OpenForTheReceiptsStudent()
        Dim d As New ReceiptData
        d.Due(d.LePhi, 100000)
        Using frm = NewReceipt(d, 2), box As New MsgBoxCloser()
            frm.cmdViewChiTiet.PerformClick()
            frm.cmdDangKyTinChi.PerformClick()
            Assert.Equal({"frmThongTinTaiChinhSinhVien", "frmLapDanhSachKhoanThuTinChiMonNop"}, box.Dialogs.ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ReceiptWithoutTickedLine_IsRefused()
        Dim d As New ReceiptData
        d.Due(d.LePhi, 100000)
        Using frm = NewReceipt(d, 2), box As New MsgBoxCloser()
            frm.cmdSave.PerformClick()
            Assert.Equal("Bạn phải chọn khoản thu !", box.LastText)
        End Using
        Assert.Equal(0, New BienLaiThu_BLL().Load_BienLaiThu_List(d.ID_lop.ToString(), Date.Today, Date.Today).Rows.Count)
    End Sub

    <Fact>
    Public Sub FeeItemAddedByHand_IsSaved_AndAPaidItemIsRefused()
        Dim d As New ReceiptData
        Using frm = NewReceipt(d, 2), box As New MsgBoxCloser()
            frm.cmbID_thu_chi.SelectedValue = d.LePhi
            frm.txtSo_tien.Text = "250000"
            frm.btnThemKhoanThu.PerformClick()
            frm.btnThemKhoanThu.PerformClick()
            Assert.Equal("Số tiền phải lớn hơn 0 !", box.LastText)
            frm.txtSo_tien.Text = "1000"
            frm.btnThemKhoanThu.PerformClick()
            Assert.Equal("Khoản thu này đã có trong biên lai hoặc đã thu !", box.LastText)
            frm.cmdSave.PerformClick()
            Assert.Equal(2, box.Count)
        End Using
        Dim bll As New BienLaiThu_BLL
        Assert.True(bll.Check_khoan_thu(d.ID_sv, d.LePhi, 1, d.Nam_hoc, 1))
    End Sub

    <Fact>
    Public Sub RefundVoucher_PaysBackTheOverpaidPart()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 1000000)
        d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 1300000))
        TestLogin.SignInAdmin()
        Using frm As New frmBienLaiChi, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.txtMa_sv.Text = d.Ma_sv
            frm.TimSinhVien()
            Dim dv As DataView = CType(frm.grdViewBienLaiSub.DataSource, DataView)
            Assert.Equal(300000.0, CDbl(dv(0)("So_tien_thuc_nop")))
            frm.cmdSave.PerformClick()
            Assert.Equal("Bạn phải chọn khoản chi !", box.LastText)
            ' Each click on the tick counts at once, without leaving the cell.
            Dim grd As DataGridView = frm.grdViewBienLaiSub
            grd.CurrentCell = grd(0, 0)
            For Each tong As String In {"300,000", "0", "300,000"}
                GetType(DataGridView).GetMethod("OnCellContentClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(grd, {New DataGridViewCellEventArgs(0, 0)})
                Assert.StartsWith("Tổng tiền chi: " & tong, frm.labTong_so_tien.Text)
            Next
            frm.cmdSave.PerformClick()
            Assert.Equal(1, box.Count)
            Assert.False(frm.cmdSave.Enabled)
        End Using
        Dim th As DataRow = New BienLaiThu_BLL().Load_TongHopKhoanThuNop(d.ID_sv).Rows(0)
        Assert.Equal(300000D, CDec(th("So_tien_hoan_tra")))
        Assert.Equal(0D, CDec(th("So_tien_thieu_thua")))
    End Sub

    <Fact>
    Public Sub PrintedReceipt_ShowsItsLinesAndTotalInWords()
        Dim d As New ReceiptData
        Dim id As Integer = d.Pay(0, 1, ReceiptData.Amt(d.HocPhi, 1200000), ReceiptData.Amt(d.LePhi, 50000))
        TestLogin.SignInAdmin()
        Using frm As New frmBienLaiThu, box As New MsgBoxCloser()
            frm.ShowDialogInBienLai(id, 0, False)
            frm.chkPrint.Checked = False
            Dim texts As New List(Of String)
            box.OnDialog = Sub(f)
                               For Each p As C1.C1Report.ReportPage In CType(f, frmReportView).Pages
                                   texts.AddRange(p.Items.Select(Function(it) it.Text))
                               Next
                           End Sub
            frm.cmdPrint.PerformClick()
            Assert.Equal({"frmReportView"}, box.Dialogs.ToArray())
            Assert.Contains("Họ và tên: Nguyễn Văn " & d.Ma_sv, texts)
            Assert.Contains("1,250,000", texts)
            Assert.Contains("Bằng chữ: Một triệu hai trăm năm mươi nghìn đồng", texts)
            ' Intake receipts print their tuition lines apart.
            texts.Clear()
            frm.cmdPrintNhapHocHocPhi.PerformClick()
            Assert.Contains("1,200,000", texts)
            Assert.DoesNotContain("Lệ phí " & d.Tag, texts)
        End Using
    End Sub
End Class

Public Class ReceiptListTests
    ' The list of today's receipts, narrowed to the test's cashier.
    Private Shared Function OpenList(ByVal d As ReceiptData) As frmBienLaiThuChiList
        TestLogin.SignInAdmin(525)
        ' No programme chosen in the class tree: every class.
        mdlCommon.gID_he = 0 : mdlCommon.gID_khoa = 0 : mdlCommon.gKhoa_hoc = 0 : mdlCommon.gID_chuyen_nganh = 0 : mdlCommon.gID_lop = 0
        Dim frm As New frmBienLaiThuChiList
        frm.Show()
        frm.dtpTu_ngay.Value = Date.Today
        frm.dtpDen_ngay.Value = Date.Today
        frm.txtNguoi_thu.Text = "Thu ngân " & d.Tag
        frm.cmdList.PerformClick()
        Return frm
    End Function

    Private Shared Function Row(ByVal frm As frmBienLaiThuChiList, ByVal ID_bien_lai As Integer) As Integer
        Dim dv As DataView = CType(frm.grdViewBienLai.DataSource, DataView)
        Dim i As Integer = Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_bien_lai")) = ID_bien_lai)
        frm.grdViewBienLai.CurrentCell = frm.grdViewBienLai.Rows(i).Cells(0)
        Return i
    End Function

    <Fact>
    Public Sub List_CountsAndTotals_UnderItsFilters()
        Dim d As New ReceiptData
        Dim sv2 As Integer = d.Student("SV2" & d.Tag)
        d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 2000000))
        d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 150000))
        d.Pay(1, 0, ReceiptData.Amt(d.HocPhi, 100000))
        Using frm = OpenList(d), box As New MsgBoxCloser()
            Assert.Equal("2", frm.lblSo_phieu.Text)
            Assert.Equal("2,150,000", frm.lblVND.Text)
            Assert.Equal("1", frm.lblSo_sv.Text)
            frm.cmbID_thu_chi.SelectedValue = d.LePhi
            frm.cmdList.PerformClick()
            Assert.Equal("150,000", frm.lblVND.Text)
            frm.cmbID_thu_chi.SelectedIndex = -1
            frm.cmbID_thu_chi.SelectedIndex = -1
            frm.txtMa_sv.Text = "SV2" & d.Tag
            Assert.Equal("0", frm.lblSo_phieu.Text)
            frm.txtMa_sv.Text = ""
            frm.optPhieu_chi.Checked = True
            frm.cmdList.PerformClick()
            Assert.Equal("100,000", frm.lblVND.Text)
            frm.optPhieu_thu.Checked = True
            frm.cmbHinhthucThu.SelectedIndex = 1
            frm.cmdList.PerformClick()
            Assert.Equal("0", frm.lblSo_phieu.Text)
            Assert.Equal(0, box.Count)
        End Using
    End Sub

    <Fact>
    Public Sub OneClassChosen_ListsThatClassOnly()
        Dim d As New ReceiptData
        d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 2000000))
        Dim khac As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 150000))
        Dim lop2 As Integer = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh) VALUES (@t, 0, 0, 1, 0)", DBHelper.P("@t", "L2" & d.Tag))
        DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET ID_lop=@l WHERE ID_bien_lai=@id", DBHelper.P("@l", lop2), DBHelper.P("@id", khac))
        ' The class selector offers classes of a faculty and specialisation.
        Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "N" & d.Tag))
        DBHelper.ExecuteNonQuery("UPDATE svLop SET ID_khoa=@k, ID_chuyen_nganh=@cn WHERE ID_lop=@l", DBHelper.P("@l", d.ID_lop),
            DBHelper.P("@k", DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "K" & d.Tag))),
            DBHelper.P("@cn", DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN" & d.Tag), DBHelper.P("@n", nganh))))
        Using frm = OpenList(d), box As New MsgBoxCloser()
            Assert.Equal("2", frm.lblSo_phieu.Text)
            ' Programme, faculty and intake stay at "Tất cả".
            frm.trvLop.cmbID_lop.SelectedValue = d.ID_lop
            Assert.Equal(d.ID_lop.ToString(), frm.trvLop.ID_lop_list)
            frm.cmdList.PerformClick()
            Assert.Equal("2,000,000", frm.lblVND.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Cancel_AsksAReason_AndKeepsTheReceiptAsCancelled()
        Dim d As New ReceiptData
        Dim id As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 150000))
        Using frm = OpenList(d), box As New MsgBoxCloser(DialogResult.Yes)
            Row(frm, id)
            box.OnDialog = Sub(f)
                               f.Controls.OfType(Of TextBox)().Single().Text = "Thu nhầm sinh viên"
                               ' Hidden with OK, so that the closer does not answer Cancel afterwards.
                               f.DialogResult = DialogResult.OK
                               f.Hide()
                           End Sub
            frm.cmdHuyPhieu.PerformClick()
            Assert.Equal("Bạn có muốn hủy phiếu không ?", box.Texts(0))
            Assert.Equal("0", frm.lblSo_phieu.Text)
            frm.chkPhieu_huy.Checked = True
            frm.cmdList.PerformClick()
            Assert.Equal("1", frm.lblSo_phieu.Text)
        End Using
        Assert.Equal("Thu nhầm sinh viên", d.ListRow(id)("Ly_do_huy"))
    End Sub

    <Fact>
    Public Sub Approve_SavesTheTicks()
        Dim d As New ReceiptData
        Dim id1 As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 100))
        Dim id2 As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 200))
        Using frm = OpenList(d), box As New MsgBoxCloser()
            CType(frm.grdViewBienLai.DataSource, DataView)(Row(frm, id2))("Duyet_phieu") = True
            frm.cmdDuyetPhieu.PerformClick()
            Assert.Equal("Đã cập nhật duyệt 1 phiếu !", box.LastText)
            frm.chkPhieu_duyet.Checked = True
            frm.cmdList.PerformClick()
            Assert.Equal("1", frm.lblSo_phieu.Text)
        End Using
        Assert.True(CBool(d.ListRow(id2)("Duyet_phieu")))
        Assert.False(CBool(d.ListRow(id1)("Duyet_phieu")))
    End Sub

    <Fact>
    Public Sub ReceiptsOfEachKind_AreWrittenFromTheMenu_AndViewed()
        Dim d As New ReceiptData
        d.CourseDue(700000, 0)
        d.Due(d.KinhPhi, 90000)
        Using frm = OpenList(d), box As New MsgBoxCloser()
            ' Each menu item opens a new receipt of its kind; write the retake and the training-fund ones.
            Dim paid As New List(Of String)
            box.OnDialog = Sub(f)
                               Dim fb As frmBienLaiThu = CType(f, frmBienLaiThu)
                               fb.chkPrint.Checked = False
                               fb.cmbNam_hoc.Text = d.Nam_hoc
                               fb.cmbHoc_ky.SelectedIndex = 0
                               fb.txtMa_sv.Text = d.Ma_sv
                               fb.TimSinhVien()
                               Dim dv As DataView = CType(fb.grdViewBienLaiSub.DataSource, DataView)
                               paid.Add(fb.txtNoi_dung.Text.Split(" "c).Skip(1).First() & ":" & dv.Count)
                               If dv.Count > 0 Then
                                   dv(0)("Chon") = True
                                   fb.cmdSave.PerformClick()
                               End If
                           End Sub
            frm.cmdLapPhieuThuHocLai.PerformClick()
            frm.cmdLapPhieuThuLKinhPhi.PerformClick()
            frm.cmdLapPhieuThuLePhi.PerformClick()
            Assert.Equal({"học:1", "kinh:1", "lệ:0"}, paid.ToArray())
            frm.txtNguoi_thu.Text = ""
            frm.txtMa_sv.Text = d.Ma_sv
            Assert.Equal("2", frm.lblSo_phieu.Text)
            Assert.Equal("790,000", frm.lblVND.Text)
            Dim kinds = CType(frm.grdViewBienLai.DataSource, DataView).Cast(Of DataRowView)().Select(Function(r) CInt(r("Loai_thu"))).OrderBy(Function(k) k)
            Assert.Equal({3, 8}, kinds.ToArray())
            ' View: the stored receipt opens read-only with its line.
            Dim seen As String = ""
            box.OnDialog = Sub(f)
                               Dim fb As frmBienLaiThu = CType(f, frmBienLaiThu)
                               seen = fb.txtMa_sv.Text & "/" & CType(fb.grdViewBienLaiSub.DataSource, DataView).Count & "/" & fb.cmdSave.Enabled
                           End Sub
            frm.grdViewBienLai.CurrentCell = frm.grdViewBienLai.Rows(0).Cells(0)
            frm.cmdXemBienLai.PerformClick()
            Assert.Equal(d.Ma_sv & "/1/False", seen)
        End Using
    End Sub

    <Fact>
    Public Sub PrintByFeeItem_HasAColumnPerTickedItem()
        Dim d As New ReceiptData
        d.Pay(0, 1, ReceiptData.Amt(d.HocPhi, 1100000), ReceiptData.Amt(d.LePhi, 33000))
        Using frm = OpenList(d), box As New MsgBoxCloser()
            For Each it As ListViewItem In frm.lvKhoanLePhi.Items
                it.Checked = it.Name = d.HocPhi.ToString() OrElse it.Name = d.LePhi.ToString()
            Next
            Dim texts As New List(Of String)
            box.OnDialog = Sub(f)
                               For Each p As C1.C1Report.ReportPage In CType(f, frmReportView).Pages
                                   texts.AddRange(p.Items.Select(Function(it) it.Text))
                               Next
                           End Sub
            frm.cmdPrintChiTietKhoanThu.PerformClick()
            Assert.Equal("", box.AllText)
            Assert.Contains("Học phí " & d.Tag, texts)
            Assert.Contains("1,100,000", texts)
            Assert.Contains("33,000", texts)
        End Using
    End Sub

    <Fact>
    Public Sub PrintSummaryByDay_HasOneRowPerDayWithItsTotal_AndTheTotalInWords()
        Dim d As New ReceiptData
        Dim truoc As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 100000))
        d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 200000))
        d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 300000))
        ' The first receipt is of the month before's last day: its row comes before today's.
        Dim ngay As Date = New Date(Date.Today.Year, Date.Today.Month, 1).AddDays(-1)
        DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET Ngay_thu=@n WHERE ID_bien_lai=@id", DBHelper.P("@n", ngay), DBHelper.P("@id", truoc))
        Using frm = OpenList(d), box As New MsgBoxCloser()
            frm.dtpTu_ngay.Value = ngay
            frm.cmdList.PerformClick()
            Dim lines As New List(Of String)
            box.OnDialog = Sub(f) lines.AddRange(CType(f, frmReportView).Pages(0).Text.Split(CChar(vbLf)))
            frm.cmdPrintTongHopNgay.PerformClick()
            Assert.Equal({ngay.ToString("dd/MM/yyyy"), "100,000", Date.Today.ToString("dd/MM/yyyy"), "500,000", "Cộng", "600,000", "Bằng chữ: Sáu trăm nghìn đồng"},
                         lines.Skip(lines.IndexOf(ngay.ToString("dd/MM/yyyy"))).Take(7).ToArray())
        End Using
    End Sub
End Class
