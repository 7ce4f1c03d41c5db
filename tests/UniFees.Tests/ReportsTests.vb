Imports GarviLin.DAL.DBManager
Imports UniFees

Public Class ReportsTests
    ''' <summary>
    ''' Runs show inside a message-box closer, closes the preview when it opens, and returns the text of every
    ''' page that frmReportView rendered (Nothing when it rendered none).
    ''' </summary>
    Private Shared Function Preview(ByVal show As Action(Of frmReportView), ByRef box As MsgBoxCloser) As String
        Dim frm As New frmReportView
        Dim t As New Timer With {.Interval = 40}
        AddHandler t.Tick, Sub()
                               If frm.Visible AndAlso frm.Modal Then frm.DialogResult = DialogResult.Cancel
                           End Sub
        box = New MsgBoxCloser()
        t.Start()
        Try
            Using box
                show(frm)
            End Using
        Finally
            t.Dispose()
        End Try
        If frm.Pages Is Nothing Then Return Nothing
        Return String.Join(vbLf, frm.Pages.Select(Function(p) p.Text))
    End Function

    Private Shared Function Students(ByVal n As Integer) As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Ma_sv", GetType(String))
        dt.Columns.Add("Ho_ten", GetType(String))
        dt.Columns.Add("Ngay_sinh", GetType(Date))
        dt.Columns.Add("Gioi_tinh", GetType(String))
        dt.Columns.Add("Ten_lop", GetType(String))
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 6)
        For i As Integer = 1 To n
            dt.Rows.Add("SV" & tag & i.ToString("000"), "Nguyễn Văn " & i, New Date(2005, 3, i Mod 28 + 1), "Nam", "K1")
        Next
        Return dt
    End Function

    <Fact>
    Public Sub NamedReport_RendersTitlesAndEveryRowOnPages()
        TestLogin.SignInAdmin()
        Dim dt As DataTable = Students(60)
        Dim box As MsgBoxCloser = Nothing
        Dim text As String = Preview(Sub(frm) frm.ShowDialog("DanhSachSinhVien", dt.DefaultView, "DANH SÁCH SINH VIÊN", "Lớp K1", "", "", False), box)
        Assert.Equal(0, box.Count)
        Assert.NotNull(text)
        Assert.Contains("DANH SÁCH SINH VIÊN", text)
        Assert.Contains("Lớp K1", text)
        Assert.Contains("HIỆU TRƯỞNG", text)
        Assert.Contains("Hà Nội, Ngày " & Now.Day & " tháng " & Now.Month & " năm " & Now.Year, text)
        For Each r As DataRow In dt.Rows
            Assert.Contains(r("Ma_sv").ToString(), text)
        Next
        Assert.Contains("04/03/2005", text)
        Assert.Contains("Trang 1/2", text)
        Assert.Contains("Trang 2/2", text)
    End Sub

    <Fact>
    Public Sub SummaryByClass_SumsTheAmountsOfEachClass()
        TestLogin.SignInAdmin()
        Dim dt As New DataTable
        For Each c As String In {"Ma_sv", "Ho_ten", "Ten_lop"}
            dt.Columns.Add(c, GetType(String))
        Next
        For Each c As String In {"So_tien_phai_nop", "So_tien_da_nop"}
            dt.Columns.Add(c, GetType(Decimal))
        Next
        dt.Rows.Add("A1", "An", "Lớp B", 1000000D, 400000D)
        dt.Rows.Add("A2", "Bình", "Lớp A", 2000000D, 2000000D)
        dt.Rows.Add("A3", "Chi", "Lớp B", 500000D, 100000D)
        Dim box As MsgBoxCloser = Nothing
        Dim text As String = Preview(Sub(frm) frm.ShowDialog("DanhSachTongHopTheoLop", dt, "TỔNG HỢP THEO LỚP", "", "", "", False), box)
        Dim lines As String() = text.Split(CChar(vbLf))
        ' Class A first, then class B with 1,500,000 due and 500,000 paid; the grand total below.
        Assert.True(Array.IndexOf(lines, "Lớp A") < Array.IndexOf(lines, "Lớp B"))
        Assert.Contains("1,500,000", text)
        Assert.Contains("500,000", text)
        Assert.Contains("3,500,000", text)
        Assert.DoesNotContain("Bình", text)
    End Sub

    <Fact>
    Public Sub FeeItemReport_GetsOneColumnPerFeeItem()
        TestLogin.SignInAdmin()
        Dim dv As DataView = Students(3).DefaultView
        dv.Table.Columns.Add("So_phieu")
        dv.Table.Columns.Add("KT11", GetType(Decimal))
        dv.Table.Columns.Add("KT12", GetType(Decimal))
        For i As Integer = 0 To 2
            dv.Table.Rows(i)("KT11") = 1500000D
            dv.Table.Rows(i)("KT12") = 250000D * (i + 1)
        Next
        Dim dtKhoanThu As New DataTable
        dtKhoanThu.Columns.Add("ID_thu_chi")
        dtKhoanThu.Columns.Add("Ten_thu_chi")
        dtKhoanThu.Rows.Add("11", "Học phí kỳ 1")
        dtKhoanThu.Rows.Add("12", "Bảo hiểm y tế")
        Dim c1r As New C1.C1Report.C1Report
        TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu(c1r, 5640, 9015, 0, 590, "BienLaiThuDanhSachChiTietKhoanThu", dv, "DANH SÁCH BIÊN LAI THU", "", "", dtKhoanThu)
        Dim box As MsgBoxCloser = Nothing
        Dim text As String = Preview(Sub(frm)
                                         Assert.True(frm.CheckExist_BaoCao("BienLaiThuDanhSachChiTietKhoanThu"))
                                         frm.ShowDialog(c1r)
                                     End Sub, box)
        Assert.Contains("Học phí kỳ 1", text)
        Assert.Contains("Bảo hiểm y tế", text)
        Assert.Contains("750,000", text)
        Assert.Contains("4,500,000", text)   ' total of KT11
        Assert.Contains("1,500,000", text)   ' total of KT12 and each KT11 cell
        Assert.Equal(2, c1r.Sections(C1.C1Report.SectionTypeEnum.Detail).Fields.Where(Function(f) f.Name.StartsWith("1KT")).Count())
    End Sub

    <Theory>
    <InlineData("DanhSachKhoanThuChiTietNhieuKhoan", 0)>
    <InlineData("BienLaiThuDanhSachChiTietKhoanThu", 7)>
    <InlineData("DanhSachHoTroTienSinhHoatPhiChiTiet", 3)>
    Public Sub FeeItemHeaders_LieAboveTheFirstStudent(ByVal name As String, ByVal totals As Integer)
        TestLogin.SignInAdmin()
        ' As their handlers build them: 523 and 5217 with all seven fee items, 525's list by fee item, 5219's months 9 to 11;
        ' each cell holds 7,100,000, a column's total 14,200,000.
        Dim months As Boolean = name.StartsWith("DanhSachHoTro")
        Dim dv As DataView = Students(2).DefaultView
        Dim dtKhoanThu As New DataTable
        dtKhoanThu.Columns.Add("ID_thu_chi")
        dtKhoanThu.Columns.Add("Ten_thu_chi")
        For i As Integer = 1 To If(months, 3, 7)
            dtKhoanThu.Rows.Add(i.ToString(), If(months, "Tháng " & (i + 8), "Quỹ hoạt động Đoàn " & i))
            dv.Table.Columns.Add(If(months, "So_tien_thang" & (i + 8), "KT" & i), GetType(Decimal), "7100000")
        Next
        Dim c1r As New C1.C1Report.C1Report
        If months Then TaoBaoCaoDanhSachDuyetHoTroSinhHoatPhi(c1r, 2220, 6034, 360, 360, name, dv, "", "", "", 9, 11)
        If name.EndsWith("NhieuKhoan") Then TaoBaoCaoChiTietCacKhoanThu(c1r, 5925, 10084, 330, 500, name, dv, "", "", "", dtKhoanThu)
        If name.StartsWith("BienLai") Then TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu(c1r, 5640, 9015, 0, 590, name, dv, "", "", "", dtKhoanThu)
        Dim items As List(Of C1.C1Report.PageItem) = c1r.Pages(0).Items
        Dim first As C1.C1Report.PageItem = items.Single(Function(i) i.Text = dv(0)("Ma_sv").ToString())
        ' Headers in the header row; the amounts whole in their columns (twips: 15 to a pixel at 96 dpi), each framed in its row.
        For Each r As DataRow In dtKhoanThu.Rows
            Dim h As C1.C1Report.PageItem = items.Single(Function(i) i.Text = r("Ten_thu_chi").ToString())
            Assert.InRange(h.Bounds.Top, items.Single(Function(i) i.Text = "Mã SV").Bounds.Top, first.Bounds.Top - h.Bounds.Height)
        Next
        Dim amounts As List(Of C1.C1Report.PageItem) = items.Where(Function(i) i.Text = "7,100,000" AndAlso i.Bounds.Top = first.Bounds.Top).ToList()
        Assert.Equal(dtKhoanThu.Rows.Count, amounts.Count)
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), fnt As New Font(amounts(0).Field.Font.Name, amounts(0).Field.Font.Size)
            Assert.InRange(g.MeasureString("7,100,000", fnt).Width * 15, 0, amounts(0).Bounds.Width - 80)
        End Using
        Assert.All(amounts, Sub(a) Assert.Contains(items, Function(b) b.Field.BorderStyle = C1.C1Report.BorderStyleEnum.Single AndAlso b.Field.LineSlant = 0 AndAlso
            b.Bounds.Top = a.Bounds.Top AndAlso b.Bounds.Bottom >= a.Bounds.Bottom AndAlso b.Bounds.Left < a.Bounds.Left AndAlso b.Bounds.Right > a.Bounds.X + a.Bounds.Width / 2))
        Assert.Equal(totals, items.Where(Function(i) i.Text = "14,200,000").Count())
    End Sub

    <Theory>
    <InlineData("DanhSachDoiTuongHocPhiTongHop", "TỔNG HỢP CÁC ĐỐI TƯỢNG NỘP HỌC PHÍ HỌC KỲ 1 NĂM HỌC 2026-2027")>
    <InlineData("DanhSachMienGiamTongHop", "TỔNG HỢP ĐỐI TƯỢNG MIỄN GIẢM HỌC PHÍ HỌC KỲ 1 NĂM HỌC 2026-2027")>
    Public Sub LongTitle_FitsItsBox(ByVal name As String, ByVal title As String)
        TestLogin.SignInAdmin()
        Dim c1r As New C1.C1Report.C1Report
        TaoBaoCaoMau(c1r, name, Students(1).DefaultView, title, "Khoa", "", "")
        Dim f As C1.C1Report.Field = c1r.Fields("Tieu_de1")
        ' Wrapped to the box's width (twips: 15 to a pixel at 96 dpi), the title needs no more than its height, above the next title.
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), fnt As New Font(f.Font.Name, f.Font.Size, FontStyle.Bold)
            Assert.InRange(g.MeasureString(title, fnt, CInt(f.Width / 15)).Height * 15, 0, f.Height)
        End Using
        Assert.True(f.Top + f.Height <= c1r.Fields("Tieu_de2").Top)
    End Sub

    <Fact>
    Public Sub LongName_ItsRowGrowsToHoldIt()
        TestLogin.SignInAdmin()
        ' 527's list per student prints names at 9 pt in a column narrower than this one.
        Dim dt As DataTable = Students(2)
        Dim name As String = "Tôn Nữ Thị Phương Thảo Nguyên"
        dt.Rows(0)("Ho_ten") = name
        Dim box As MsgBoxCloser = Nothing
        Dim shown As frmReportView = Nothing
        Preview(Sub(frm)
                    shown = frm
                    frm.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVien", dt, "", "", "", "", False)
                End Sub, box)
        Dim items As List(Of C1.C1Report.PageItem) = shown.Pages(0).Items
        Dim cell As C1.C1Report.PageItem = items.Single(Function(i) i.Text = name)
        Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp), fnt As New Font(cell.Field.Font.Name, cell.Field.Font.Size)
            Assert.InRange(g.MeasureString(name, fnt, CInt(cell.Bounds.Width / 15)).Height * 15, 0, cell.Bounds.Height)
        End Using
        ' The row's other cells take its height, and the next student's row starts below it.
        Assert.Equal(cell.Bounds.Height, items.Single(Function(i) i.Text = dt.Rows(0)("Ma_sv").ToString()).Bounds.Height)
        Assert.True(items.Single(Function(i) i.Text = dt.Rows(1)("Ma_sv").ToString()).Bounds.Top >= cell.Bounds.Bottom)
    End Sub

    <Fact>
    Public Sub FeeItemReportByClass_SumsEachFeeItemPerClass()
        TestLogin.SignInAdmin()
        Dim dv As DataView = Students(3).DefaultView
        dv.Table.Columns.Add("KT7", GetType(Decimal))
        dv.Table.Rows(0)("Ten_lop") = "K2"
        For i As Integer = 0 To 2
            dv.Table.Rows(i)("KT7") = 100000D * (i + 1)
        Next
        Dim dtKhoanThu As New DataTable
        dtKhoanThu.Columns.Add("ID_thu_chi")
        dtKhoanThu.Columns.Add("Ten_thu_chi")
        dtKhoanThu.Rows.Add("7", "Lệ phí thi")
        Dim c1r As New C1.C1Report.C1Report
        TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThuTheoLop(c1r, 11880, 2850, 0, 590, "BienLaiThuDanhSachChiTietKhoanThuTheoLop", dv, "TỔNG HỢP THEO LỚP", "", "", dtKhoanThu)
        Dim box As MsgBoxCloser = Nothing
        Dim lines As String() = Preview(Sub(frm) frm.ShowDialog(c1r), box).Split(CChar(vbLf))
        ' K1 has the 2nd and 3rd rows (500,000), K2 the first (100,000); the footer sums all (600,000) on its Cộng row.
        Assert.Equal("500,000", lines(Array.IndexOf(lines, "K1") + 1))
        Assert.Equal("100,000", lines(Array.IndexOf(lines, "K2") + 1))
        Assert.Equal("600,000", lines(Array.IndexOf(lines, "Cộng") + 1))
        Assert.Contains("Lệ phí thi", lines)
        ' The footer's cells and frames are one row high, above the date and signatures.
        Dim items As List(Of C1.C1Report.PageItem) = c1r.Pages(0).Items
        Dim cong As C1.C1Report.PageItem = items.Single(Function(i) i.Text = "Cộng")
        Dim footer As List(Of C1.C1Report.Field) = c1r.Sections(C1.C1Report.SectionTypeEnum.Footer).Fields
        Assert.All(items.Where(Function(i) footer.Contains(i.Field)), Sub(i) Assert.Equal(cong.Bounds.Bottom, i.Bounds.Bottom))
        Assert.True(cong.Bounds.Bottom <= items.Single(Function(i) i.Field.Name = "Tieu_de_noi_ky").Bounds.Top)
    End Sub

    <Fact>
    Public Sub PrintNow_PrintsWithoutPreviewAndThePdfLands()
        TestLogin.SignInAdmin()
        Dim dt As DataTable = Students(1)
        dt.Columns.Add("So_tien_da_nop", GetType(Decimal))
        dt.Rows(0)("So_tien_da_nop") = 2500000D
        Dim pdfDir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before As New HashSet(Of String)(If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir), {}))
        Dim shown As Boolean = False
        Dim frm As New frmReportView
        AddHandler frm.Shown, Sub() shown = True
        Using box As New MsgBoxCloser()
            frm.ShowDialog("GiayXacNhanHoanThanhNghiaVuTaiChinh", dt, "GIẤY XÁC NHẬN", "", "", "", True)
            Assert.Equal(0, box.Count)
        End Using
        Assert.False(shown)
        Assert.Contains("2,500,000", frm.Pages.Single().Text)
        Dim pdf As String = Nothing
        For i As Integer = 1 To 150
            pdf = If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir, "*.pdf").FirstOrDefault(Function(f) Not before.Contains(f)), Nothing)
            If pdf IsNot Nothing AndAlso New IO.FileInfo(pdf).Length > 0 Then Exit For
            Threading.Thread.Sleep(200)
        Next
        Assert.NotNull(pdf)
    End Sub

    ''' <summary>Prints the report at once and returns the words of the PDF that cups-pdf writes for it (pdftotext -bbox), found by its first Ma_sv.</summary>
    Private Shared Function PrintedWords(ByVal name As String, ByVal dt As DataTable) As String
        Dim start As Date = Now.AddSeconds(-1)
        Using box As New MsgBoxCloser()
            Call New frmReportView().ShowDialog(name, dt, "TỔNG HỢP", "", "", "", True)
            Assert.Equal(0, box.Count)
        End Using
        Dim pdfDir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        For i As Integer = 1 To 150
            For Each f As String In If(IO.Directory.Exists(pdfDir), IO.Directory.GetFiles(pdfDir, "*.pdf"), {})
                If IO.File.GetLastWriteTime(f) < start Then Continue For
                Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", "-bbox """ & f & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                    Dim words As String = p.StandardOutput.ReadToEnd()
                    If words.Contains(">" & dt.Rows(0)("Ma_sv").ToString() & "<") Then Return words
                End Using
            Next
            Threading.Thread.Sleep(200)
        Next
        Return ""
    End Function

    <Fact>
    Public Sub PrintedText_HasItsLayoutsSize()
        TestLogin.SignInAdmin()
        ' DanhSachSinhVien's cells are 10 pt: a word of ten Times digits (half an em each) is 50 pt wide and, from the font's
        ' ascent to its descent (about 1.1 em), some 11 pt high; printed a third too large, it measured 70 by 15.
        Dim dt As DataTable = Students(1)
        dt.Rows(0)("Ma_sv") = Now.Ticks.ToString().Substring(8, 10)
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(PrintedWords("DanhSachSinhVien", dt),
            "xMin=""([\d.]+)"" yMin=""([\d.]+)"" xMax=""([\d.]+)"" yMax=""([\d.]+)"">" & dt.Rows(0)("Ma_sv").ToString() & "<")
        Dim n = Function(i As Integer) Double.Parse(m.Groups(i).Value, Globalization.CultureInfo.InvariantCulture)
        Assert.InRange(n(3) - n(1), 45, 55)
        Assert.InRange(n(4) - n(2), 0, 12)
    End Sub

    <Fact>
    Public Sub LandscapeLayout_RightMostColumnIsOnThePrintedPage()
        TestLogin.SignInAdmin()
        ' 527's total list (landscape), on two pages; its right-most column is Thieu_thua_cuoi_cung.
        Dim dt As DataTable = Students(30)
        For Each c As String In {"Thieu_thua_ky_truoc", "so_tien_nop", "So_tien_mien_giam", "So_tien_da_nop", "So_tien_tra_lai", "Thieu_thua", "Thieu_thua_cuoi_cung"}
            dt.Columns.Add(c, GetType(Decimal))
        Next
        dt.Rows(29)("Thieu_thua_cuoi_cung") = 9876543D
        Dim bbox As String = PrintedWords("DanhSachTongHopTheoNopLePhiLapThu", dt)
        ' pdftotext leaves out the text that lies off the page: the last row's and the Cộng row's amount are on it.
        Assert.Equal(2, Text.RegularExpressions.Regex.Matches(bbox, ">9,876,543<").Count)
    End Sub

    <Theory>
    <InlineData("BienLaiThuDanhSachTongHopKhoanThu", "Ten_he Ten_thu_chi Nguoi_thu So_phieu So_tien1", "308|TỔNG HỢP THEO KHOẢN THU")>
    <InlineData("BienLaiThuDanhSachTongHopKhoanChi", "Ten_he Ten_thu_chi Nguoi_thu So_phieu So_tien1", "308|TỔNG HỢP KHOẢN CHI")>
    <InlineData("DanhSachSoTienMoLopTinChi", "Ky_hieu Ten_mon So_tin_chi Ten_lop_tc So_sv_dang_ky Don_gia_tiet So_tien_lop_tin_chi Don_gia_nop_sv Ly_do", "312|Lớp tín chỉ|SV đăng ký")>
    <InlineData("BangTongHopCongNoPhaiThuCuaHocVien", "So_HD Ngay_ky_hd Ten_lop Tong_thu Da_thanh_toan So_tien_con_lai Dot_thanh_toan So_tien_den_han Thoi_gian_den_han_thanh_toan", "BẢNG TỔNG HỢP CÔNG NỢ PHẢI THU CỦA HỌC VIỆN|Số HĐ|Tổng thu|Hạn thanh toán")>
    <InlineData("QuyetDinhThanhLapLop", "Ten_lop So_sv Nien_khoa Ten_khoa Chuyen_nganh", "302")>
    <InlineData("DanhSachSinhVien", "Ma_sv Ho_ten Ngay_sinh Gioi_tinh Ten_lop", "2 sinh viên")>
    <InlineData("BaoCaoTinhHinhSuDungHoaDon", "STT Ten_loai_bien_lai Ky_hieu_mau_bien_lai Ky_hieu_bien_lai So_hoa_don_ton_tu So_hoa_don_ton_den So_hoa_don_phat_hanh_tu So_hoa_don_phat_hanh_den So_su_dung_tu So_su_dung_den So_da_su_dung So_hoa_don_xoa_bo Hoa_don_xoa_bo_so So_hoa_don_mat Hoa_don_mat So_hoa_don_huy Hoa_don_huy So_ton_cuoi_tu So_ton_cuoi_den So_ton_cuoi|Ma_so_thue Dia_chi", "BÁO CÁO TÌNH HÌNH SỬ DỤNG HÓA ĐƠN|Tên loại hóa đơn|Hủy các số")>
    <InlineData("DanhSachMienGiamChiTiet", "Ma_sv Ho_ten Ngay_sinh Gioi_tinh Ten_lop Ten_dt Phan_tram_mien_giam So_tien_mien_giam Ghi_chu_mien_giam", "Ghi chú|314")>
    <InlineData("DanhSachHoTroTienSinhHoatPhiTongHop", "Ma_sv Ho_ten Ten_lop Ten_loai_chi_tieu So_tin_chi_dk So_tien_thang9 So_tien_thang10 So_tien_sinh_hoat_phi", "Số TC đăng ký|Tháng 9|Tổng tiền|312")>
    <InlineData("TongHopThongTinHoTro", "Ma_sv Ho_ten Ten_lop So_tin_chi_ho_tro So_tien_ho_tro_hoc_phi So_thang_ho_tro So_tien_ho_tro_sinh_hoat_phi So_tien_ho_tro", "Số TC hỗ trợ|Hỗ trợ học phí|Số tháng hỗ trợ|Hỗ trợ sinh hoạt phí|Tổng hỗ trợ")>
    <InlineData("ThongTinTaiChinhSinhVienBienLai", "Hoc_ky Nam_hoc So_phieu Ngay_thu Nguoi_thu Ten_thu_chi So_tien_thuc_nop ThuCheck ChiCheck", "Thực nộp|Thu|Chi")>
    <InlineData("ThongTinTaiChinhSinhVienHoTroHP", "Hoc_ky Nam_hoc So_tin_chi_ho_tro Ten_thu_chi So_tien", "Số TC hỗ trợ")>
    <InlineData("DanhSachHopDongDaoTao", "So_HD Ngay_ky_hd Ma_lop Ten_lop Ngay_khai_giang So_hoc_vien Muc_hoc_phi Thanh_tien Tong_thu Da_thanh_toan So_tien_con_lai", "DANH SÁCH THU HỢP ĐỒNG|Số HĐ|Tổng thu")>
    <InlineData("PhieuThuHopDongDaoTao", "Mau_so So_phieu_header So_chung_tu Ngay_chung_tu Ma_so_thue Nguoi_nop Dia_chi Noi_dung So_tien So_tien_chu Nguoi_thu", "PHIẾU THU|Bằng chữ: 109")>
    <InlineData("PhieuChiHopDongDaoTao", "Mau_so So_phieu_header So_chung_tu Ngay_chung_tu Ma_so_thue Nguoi_nop Dia_chi Noi_dung So_tien So_tien_chu Nguoi_thu", "PHIẾU CHI|Người nhận: 105|Người chi: 110")>
    <InlineData("DanhSachDoiTuongHocPhiTongHop", "Ten_lop Ten_doi_tuong_hoc_phi", "Số SV|1|2 sinh viên")>
    <InlineData("DanhSachTongHopDoiTruHocPhi", "Ma_sv Ho_ten Ten_lop Thieu_thua_ky_truoc so_tien_nop So_tien_da_nop Thieu_thua So_tien_doi_tru Thieu_thua_cuoi_cung", "Số tiền đối trừ|314")>
    Public Sub StoredLayout_PrintsEveryColumnItsHandlerPasses(ByVal name As String, ByVal columns As String, ByVal expected As String)
        TestLogin.SignInAdmin()
        ' Two rows of the handler's columns; a cell holds 100 (200 in the second row) plus its column's index; the columns
        ' after "|" hold the same in every row, as the handler fills them (printed once, under the titles).
        Dim once As String() = If(columns.Contains("|"), columns.Split("|"c)(1).Split(" "c), {})
        Dim dt As New DataTable
        For Each c As String In columns.Replace("|", " ").Split(" "c)
            dt.Columns.Add(c)
        Next
        For i As Integer = 1 To 2
            dt.Rows.Add(dt.Columns.Cast(Of DataColumn).Select(Function(c) CObj(If(once.Contains(c.ColumnName), 100, i * 100) + c.Ordinal)).ToArray())
        Next
        Dim box As MsgBoxCloser = Nothing
        Dim lines As String() = Preview(Sub(frm) frm.ShowDialog(name, dt, "", "", "", "", False), box).Split(CChar(vbLf))
        For Each r As DataRow In dt.Rows
            For Each v As Object In r.ItemArray   ' a cell, or a line "Label: value"
                Assert.Contains(lines, Function(l) l = v.ToString() OrElse l.EndsWith(": " & v.ToString()))
            Next
        Next
        For Each s As String In expected.Split("|"c)   ' the Cộng row's total, titles and headers
            Assert.Contains(s, lines)
        Next
    End Sub

    <Fact>
    Public Sub ReportWithoutStoredLayout_IsRefusedWithAMessage()
        TestLogin.SignInAdmin()
        Dim box As MsgBoxCloser = Nothing
        Dim text As String = Preview(Sub(frm)
                                         Assert.False(frm.CheckExist_BaoCao("KhongCoMauNay"))
                                         frm.ShowDialog("KhongCoMauNay", Students(1), "", "", "", "", False)
                                     End Sub, box)
        Assert.Null(text)
        Assert.Contains("Chưa có mẫu báo cáo ""KhongCoMauNay""", box.LastText)
    End Sub

    <Fact>
    Public Sub TitlesSavedInTieuDeBaoCao_AppearOnTheNextReport()
        Dim user As String = TestUsers.CreateUser("Mk@12345", "533:TSX")
        Assert.True(mdlLogin.DangNhap(user, "Mk@12345"))
        mdlCommon.gFunctionID = 533
        Dim school As String = "TRƯỜNG THỬ " & user.ToUpper()
        Using frm As New frmTieuDeBaoCao, box As New MsgBoxCloser()
            frm.Show()
            Assert.Equal("TRƯỜNG ĐẠI HỌC", frm.txtTieu_de_Ten_truong.Text)   ' the unit's common row
            Assert.True(frm.chkDung_chung.Checked)
            frm.chkDung_chung.Checked = False
            frm.txtTieu_de_Ten_truong.Text = school
            frm.txtTieu_de_nguoi_ky4.Text = "Trần Văn Ký"
            frm.cmdSave.PerformClick()
            Assert.Contains("Đã lưu", box.LastText)
        End Using
        Dim b As MsgBoxCloser = Nothing
        Dim text As String = Preview(Sub(f) f.ShowDialog("DanhSachSinhVien", Students(2), "DS", "", "", "", False), b)
        Assert.Contains(school, text)
        Assert.Contains("Trần Văn Ký", text)
        ' Only this user's reports change: the administrator still gets the common row.
        TestLogin.SignInAdmin()
        text = Preview(Sub(f) f.ShowDialog("DanhSachSinhVien", Students(2), "DS", "", "", "", False), b)
        Assert.DoesNotContain(school, text)
        Assert.Contains("TRƯỜNG ĐẠI HỌC", text)
    End Sub

    <Fact>
    Public Sub ThreeReportForm_PrintsEachGivenReportAndSkipsAnEmptyPair()
        TestLogin.SignInAdmin()
        Dim hp As New DataTable
        hp.Columns.Add("Hoc_ky") : hp.Columns.Add("Nam_hoc") : hp.Columns.Add("So_tien", GetType(Decimal))
        hp.Rows.Add("1", "2025-2026", 1234000D)
        Dim shp As DataTable = hp.Clone()
        shp.Columns.Add("Thang")
        shp.Rows.Add("2", "2025-2026", 567000D, "9")
        Dim box As MsgBoxCloser = Nothing
        Dim frmShown As frmReportView = Nothing
        Dim text As String = Preview(Sub(frm)
                                         frmShown = frm
                                         frm.ShowDialog("ThongTinTaiChinhSinhVienHoTroHP", hp.DefaultView, "ThongTinTaiChinhSinhVienHoTroSHP", shp.DefaultView, "", Nothing, "BÁO CÁO HỖ TRỢ", "", "", "", False)
                                     End Sub, box)
        Assert.Equal(2, frmShown.Reports.Count)
        Assert.Contains("1,234,000", text)
        Assert.Contains("567,000", text)
    End Sub

    <Fact>
    Public Sub PrintMenu_HidesTheReportsSwitchedOffInThietLapHienThiBaoCao()
        TestLogin.SignInAdmin(534)
        Dim formName As String = "frmThu" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim MakeForm = Function()
                           Dim f As New Form With {.Name = formName}
                           Dim ts As New ToolStrip
                           Dim cmdPrint As New ToolStripDropDownButton("In")
                           cmdPrint.DropDownItems.Add(New ToolStripMenuItem("Báo cáo tổng hợp") With {.Name = "cmdTongHop"})
                           cmdPrint.DropDownItems.Add(New ToolStripMenuItem("Báo cáo chi tiết") With {.Name = "cmdChiTiet"})
                           ts.Items.Add(cmdPrint)
                           f.Controls.Add(ts)
                           ThietLapHienThiBaoCao(cmdPrint, Nothing)
                           Return cmdPrint
                       End Function
        Dim first As ToolStripDropDownButton = MakeForm()
        Assert.True(first.DropDownItems(1).Available)
        Using frm As New frmThietLapHienThiBaoCao, box As New MsgBoxCloser()
            frm.Show()
            Dim dt As DataTable = CType(frm.grdBaoCao.DataSource, DataTable)
            Dim row As DataRow = dt.Select("Form_name='" & formName & "' AND Item_name='cmdChiTiet'").Single()
            Assert.Equal("Báo cáo chi tiết", row("Item_text"))
            row("Hien_thi") = False
            frm.cmdSave.PerformClick()
            Assert.Contains("Đã lưu 1", box.LastText)
        End Using
        Dim again As ToolStripDropDownButton = MakeForm()
        Assert.True(again.DropDownItems(0).Available)
        Assert.False(again.DropDownItems(1).Available)
    End Sub
End Class
