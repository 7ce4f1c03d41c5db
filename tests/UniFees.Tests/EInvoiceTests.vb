Imports System.IO
Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>A class, a student, a tuition and a non-tuition fee item, and receipts made for one e-invoice test.</summary>
Friend Class EInvoiceData
    Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Public ID_lop, ID_sv, HocPhi, LePhi As Integer
    Public Ma_sv As String

    Public Sub New(Optional ByVal Ten_co_quan As String = "")
        Dim he As Integer = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "Hệ " & Tag))
        Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa " & Tag))
        Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Ngành " & Tag))
        Dim cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "Kế toán " & Tag), DBHelper.P("@n", nganh))
        ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, Nien_khoa) VALUES (@t, @h, @k, 1, @c, '2024-2028')",
                                        DBHelper.P("@t", "L" & Tag), DBHelper.P("@h", he), DBHelper.P("@k", khoa), DBHelper.P("@c", cn))
        Ma_sv = "SV" & Tag
        ID_sv = DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, ID_lop, Email, Ten_co_quan, Dia_chi_co_quan) VALUES (@m, @n, @l, @e, @c, @d)",
                                       DBHelper.P("@m", Ma_sv), DBHelper.P("@n", "Nguyễn Văn " & Tag), DBHelper.P("@l", ID_lop),
                                       DBHelper.P("@e", Tag & "@sv.example.edu.vn"), DBHelper.P("@c", Ten_co_quan), DBHelper.P("@d", If(Ten_co_quan = "", "", "Hà Nội")))
        HocPhi = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi, Hoc_phi) VALUES (@t, 1, 1)", DBHelper.P("@t", "Học phí " & Tag))
        LePhi = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi) VALUES (@t, 1)", DBHelper.P("@t", "Lệ phí " & Tag))
    End Sub

    ''' <summary>A receipt collected now by Nguoi_thu with a tuition line and a fee line (an amount of 0 leaves the line out).</summary>
    Public Function Receipt(ByVal hocPhiTien As Long, ByVal lePhiTien As Long, Optional ByVal Nguoi_thu As String = "") As Integer
        Dim id As Integer = DBHelper.ExecuteInsert("INSERT INTO svBienLaiThu (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Ngay_thu, So_phieu_header, So_phieu, So_tien, Nguoi_thu) " &
            "VALUES (@sv, @l, 1, '2025-2026', NOW(), 'HD', 1, @t, @n)", DBHelper.P("@sv", ID_sv), DBHelper.P("@l", ID_lop),
            DBHelper.P("@t", hocPhiTien + lePhiTien), DBHelper.P("@n", Nguoi_thu))
        For Each line In {New KeyValuePair(Of Integer, Long)(HocPhi, hocPhiTien), New KeyValuePair(Of Integer, Long)(LePhi, lePhiTien)}
            If line.Value > 0 Then DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, So_tien_thuc_nop) VALUES (@b, @t, @s)",
                                                            DBHelper.P("@b", id), DBHelper.P("@t", line.Key), DBHelper.P("@s", line.Value))
        Next
        Return id
    End Function

    Public Function ListRow(ByVal ID_bien_lai As Integer) As DataRow
        Return New BienLaiThuHoaDonDienTu_BLL().Load_BienLaiThu_List(ID_lop & ",0", Date.Today, Date.Today).Select("ID_bien_lai=" & ID_bien_lai).Single()
    End Function

    Public Function Stored(ByVal ID_bien_lai As Integer) As DataRow
        Return DBHelper.ExecuteDataTable("SELECT * FROM svBienLaiThu WHERE ID_bien_lai=@id", DBHelper.P("@id", ID_bien_lai)).Rows(0)
    End Function

    ''' <summary>Lists this student's receipts of the given invoice state on an e-invoice list screen (shown).</summary>
    Public Sub List(ByVal frm As Form, ByVal state As Integer)
        If Not frm.Visible Then
            ' The class selector restores the last selection of the session: start from all classes.
            mdlCommon.gID_he = 0 : mdlCommon.gID_khoa = 0 : mdlCommon.gKhoa_hoc = 0 : mdlCommon.gID_chuyen_nganh = 0 : mdlCommon.gID_lop = 0
            frm.Show()
        End If
        Ctl(frm, "txtNguoi_thu").Text = ""
        Ctl(frm, "txtMa_sv").Text = Ma_sv
        Ctl(frm, "cmbTrangThaiHoaDon").SelectedIndex = state
        Ctl(frm, "cmdList").PerformClick()
    End Sub

    ''' <summary>A designer control (Friend) of either list screen.</summary>
    Private Shared Function Ctl(ByVal frm As Form, ByVal name As String) As Object
        Return frm.GetType().GetProperty(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).GetValue(frm)
    End Function

    ''' <summary>Ticks the receipt's row (Chon = 1) and makes it the grid's current row.</summary>
    Public Shared Sub Pick(ByVal frm As Form, ByVal ID_bien_lai As Integer, Optional ByVal tick As Boolean = True)
        Dim grd As DataGridView = Ctl(frm, "grdViewBienLai")
        Dim dv As DataView = grd.DataSource
        For i As Integer = 0 To dv.Count - 1
            If CInt(dv(i)("ID_bien_lai")) = ID_bien_lai Then
                If tick Then dv(i)("Chon") = 1
                grd.CurrentCell = grd.Rows(i).Cells("So_phieu")
                Return
            End If
        Next
        Throw New InvalidOperationException("Receipt " & ID_bien_lai & " is not listed.")
    End Sub

    ''' <summary>Sets a system parameter of group 5 (the e-invoice provider and its settings).</summary>
    Public Shared Sub Param(ByVal name As String, ByVal value As String)
        DBHelper.ExecuteNonQuery("UPDATE htThamSoHeThong SET Gia_tri=@v WHERE ID_phan_he=5 AND Ten_tham_so=@n", DBHelper.P("@v", value), DBHelper.P("@n", name))
    End Sub
End Class

Public Class EInvoiceTests
    Implements IDisposable

    ''' <summary>Other screens (frmBienLaiThu) act on the provider parameter: each test leaves it as seeded.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "")
    End Sub

    <Fact>
    Public Sub List_And_Headers_TuitionOnlyOrAll()
        Dim d As New EInvoiceData()
        Dim mixed As Integer = d.Receipt(1500000, 200000)
        Dim feeOnly As Integer = d.Receipt(0, 300000)
        Dim bl As New BienLaiThuHoaDonDienTu_BLL()

        Dim r As DataRow = d.ListRow(mixed)
        Assert.Equal("", r("idTransaction"))
        Assert.Equal("0", r("Chon").ToString())
        Assert.True(IsDBNull(r("Ma_so_thue_sv")))
        Assert.Equal("Kế toán " & d.Tag, r("Chuyen_nganh"))
        Assert.Equal("2024-2028", r("Nien_khoa"))

        Dim hp As DataTable = bl.Load_BienLaiThu(mixed)
        Assert.Equal(1500000D, CDec(hp.Rows(0)("So_tien")))
        Assert.True(hp.Columns.Contains("ID_hoa_don_dien_tu"))
        Assert.Equal({"Học phí " & d.Tag}, bl.Load_BienLaiThu_ChiTiet(mixed).Rows.Cast(Of DataRow)().Select(Function(x) x("Ten_thu_chi").ToString()).ToArray())
        Dim all As DataTable = bl.Load_BienLaiThu_All(mixed)
        Assert.Equal(1700000D, CDec(all.Rows(0)("So_tien")))
        Assert.False(all.Columns.Contains("ID_hoa_don_dien_tu"))
        Assert.Equal(2, bl.Load_BienLaiThu_ChiTiet_All(mixed).Rows.Count)
        ' A receipt without tuition has no tuition-only invoice (the VNPT screen reports it).
        Assert.Equal(0, bl.Load_BienLaiThu(feeOnly).Rows.Count)
        Assert.Equal(1, bl.Load_BienLaiThu_All(feeOnly).Rows.Count)
    End Sub

    <Fact>
    Public Sub VnptInvoice_IsStoredOnTheReceipt_ErpCancelKeepsTheKey()
        Dim d As New EInvoiceData()
        Dim id As Integer = d.Receipt(1000000, 0)
        Dim bl As New BienLaiThuHoaDonDienTu_BLL()
        bl.Update_BienLaiThu_HoaDonDienTuVNPT(id, "K" & d.Tag, "Done", "12", "K" & d.Tag, "01GTKT0/001", "AA/26E", New Date(2026, 3, 2), "VNPT")
        Dim r As DataRow = d.ListRow(id)
        Assert.Equal({"K" & d.Tag, "Done", "Done", "12", "AA/26E", "VNPT"}, {r("idTransaction"), r("InvoiceStatus"), r("invocieStatus"), r("invoiceNo"), r("symbol"), r("TenHeThongVNPT")})
        Assert.Equal(New Date(2026, 3, 2), CDate(r("invoice_date")))

        bl.Update_BienLaiThu_HoaDonDienTu(id, "", "", "", "", "E" & d.Tag, True)
        r = d.ListRow(id)
        Assert.Equal({"", "E" & d.Tag}, {r("idTransaction"), r("ID_hoa_don_dien_tu")})
        Assert.True(CBool(r("Huy_hoa_don_dien_tu")))
    End Sub

    ''' <summary>The admin's VNPT account and the provider parameter, as frmCapNhatThongTinHoaDon stores them.</summary>
    Private Shared Sub VnptAccount()
        TestLogin.SignInAdmin(5216)
        EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "VNPT")
        Call New BienLaiThuHoaDonDienTu_BLL().Update_HoaDonDienTu(mdlCommon.gobjUser.UserID, "acc", "accpass", "svc", "svcpass",
            "http://127.0.0.1:8765/hanoi/PublishService.asmx", "http://127.0.0.1:8765/PortalService.asmx", "1/001", "C26TAA", "http://127.0.0.1:8765/BusinessService.asmx")
    End Sub

    Private Shared Function Outbox() As String
        Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "UniFees", "HoaDonDienTu", "outbox")
    End Function

    <Fact>
    Public Sub VnptSettings_AreSavedAndReadBack()
        TestLogin.SignInAdmin(5216)
        Dim user As String = TestUsers.CreateUser("x")
        mdlLogin.DangNhap(user, "x")
        Using frm As New frmCapNhatThongTinHoaDon, box As New MsgBoxCloser()
            frm.Show()
            Assert.Equal("", frm.txtTen_dang_nhap_service_hoa_don.Text)
            frm.txtTen_dang_nhap_hoa_don.Text = "acc"
            frm.txtTen_dang_nhap_service_hoa_don.Text = "svc"
            frm.txtMat_khau_service_hoa_don.Text = "svcpass"
            frm.txtLinkPublishService.Text = "http://127.0.0.1:8765/PublishService.asmx"
            frm.txtLinkPortalService.Text = "http://127.0.0.1:8765/PortalService.asmx"
            frm.txtPatternVNPT.Text = "1/001"
            frm.txtEmail.Text = "ketoan@example.edu.vn"
            frm.cmdLuuNguoidung.PerformClick()
            Assert.Contains("(*)", box.LastText)
            frm.txtSerialVNPT.Text = "C26TAA"
            frm.cmdLuuNguoidung.PerformClick()
            Assert.Equal("Thông tin đã được cập nhật!", box.LastText)
        End Using
        Using frm As New frmCapNhatThongTinHoaDon
            frm.Show()
            Assert.Equal({"acc", "svc", "C26TAA", "http://127.0.0.1:8765/PortalService.asmx", "ketoan@example.edu.vn"},
                         {frm.txtTen_dang_nhap_hoa_don.Text, frm.txtTen_dang_nhap_service_hoa_don.Text, frm.txtSerialVNPT.Text, frm.txtLinkPortalService.Text, frm.txtEmail.Text})
        End Using
        TestLogin.SignInAdmin()
    End Sub

    <Fact>
    Public Sub Vnpt_CreatesTheTickedReceipts_RefusesNoneTicked()
        VnptAccount()
        Dim d As New EInvoiceData("Công ty " & Guid.NewGuid().ToString("N").Substring(0, 6))
        Dim a As Integer = d.Receipt(1500000, 200000), b As Integer = d.Receipt(800000, 0), c As Integer = d.Receipt(900000, 0)
        Using frm As New frmBienLaiThuHoaDonDienTuListVNPT, box As New MsgBoxCloser()
            d.List(frm, 0)
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Bạn phải chọn biên lai thu để tạo hóa đơn !", box.LastText)
            EInvoiceData.Pick(frm, a)
            EInvoiceData.Pick(frm, b)
            frm.cboHDDT.SelectedIndex = 1
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Đã tạo 2 hóa đơn điện tử thành công !", box.LastText)
            Assert.Equal(1, CType(frm.grdViewBienLai.DataSource, DataView).Count)
        End Using
        Dim ra As DataRow = d.Stored(a), rb As DataRow = d.Stored(b)
        Assert.Equal({"Done", "1/001", "C26TAA", "VNPT"}, {ra("InvoiceStatus"), ra("number_form"), ra("symbol"), ra("TenHeThongVNPT")})
        Assert.NotEqual("", ra("invoiceNo"))
        Assert.NotEqual(ra("invoiceNo"), rb("invoiceNo"))
        Assert.StartsWith(d.Ma_sv & "-" & a & "-", ra("idTransaction").ToString())
        Assert.Equal("", d.Stored(c)("idTransaction"))
    End Sub

    <Fact>
    Public Sub Vnpt_AdjustsAndReplacesAnInvoice_CancelKeepsToTheQuarter()
        VnptAccount()
        Dim d As New EInvoiceData()
        Dim a As Integer = d.Receipt(1500000, 0), b As Integer = d.Receipt(700000, 0), c As Integer = d.Receipt(600000, 0)
        Using frm As New frmBienLaiThuHoaDonDienTuListVNPT, box As New MsgBoxCloser()
            d.List(frm, 0)
            EInvoiceData.Pick(frm, a)
            EInvoiceData.Pick(frm, b)
            EInvoiceData.Pick(frm, c)
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Đã tạo 3 hóa đơn điện tử thành công !", box.LastText)
            Dim numA As String = d.Stored(a)("invoiceNo").ToString()

            d.List(frm, 1)
            EInvoiceData.Pick(frm, a, False)
            frm.cmdDieuChinhHD.PerformClick()
            Assert.Equal("Đã điều chỉnh hóa đơn điện tử thành công !", box.LastText)
            EInvoiceData.Pick(frm, b, False)
            frm.cmdThayTheHD.PerformClick()
            Assert.Equal("Đã thay thế hóa đơn điện tử thành công !", box.LastText)
            Dim ra As DataRow = d.Stored(a)
            Assert.Equal({"AdjustInv", "HDDT Trụ sở chính"}, {ra("InvoiceStatus"), ra("TenHeThongVNPT")})
            Assert.NotEqual(numA, ra("invoiceNo"))
            Assert.Equal({"ReplaceInv", "HDDT trường MIRATOR"}, {d.Stored(b)("InvoiceStatus"), d.Stored(b)("TenHeThongVNPT")})
            ' The adjusted invoice is listed under its own state again.
            d.List(frm, 3)
            Assert.Equal(1, CType(frm.grdViewBienLai.DataSource, DataView).Count)

            ' An invoice of an earlier quarter cannot be cancelled; one of this quarter can.
            DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET invoice_date=@d WHERE ID_bien_lai=@id", DBHelper.P("@d", Date.Today.AddMonths(-3)), DBHelper.P("@id", c))
            d.List(frm, 1)
            EInvoiceData.Pick(frm, c, False)
            frm.cmdHuyHoaDon.PerformClick()
            Assert.Equal("Bạn không thể hủy hóa đơn của quý khác!", box.LastText)
            DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET invoice_date=NOW() WHERE ID_bien_lai=@id", DBHelper.P("@id", c))
            d.List(frm, 1)
            EInvoiceData.Pick(frm, c, False)
            frm.cmdHuyHoaDon.PerformClick()
            Assert.StartsWith("Hủy hóa đơn điện tử thành công", box.LastText)
            Assert.Equal("cancelled", d.Stored(c)("InvoiceStatus"))
            ' The provider no longer knows the cancelled invoice as a valid one: a second cancel is refused.
            d.List(frm, 2)
            EInvoiceData.Pick(frm, c, False)
            frm.cmdHuyHoaDon.Enabled = True
            frm.cmdHuyHoaDon.PerformClick()
            Assert.StartsWith("Không hủy được hóa đơn điện tử", box.LastText)
        End Using
    End Sub

    <Fact>
    Public Sub Vnpt_PrintsThePdf_AndMailsTheInvoice()
        VnptAccount()
        Dim d As New EInvoiceData()
        Dim a As Integer = d.Receipt(1200000, 0)
        Dim start As Date = Date.Now.AddSeconds(-1)
        UniFees.My.MySettings.Default.EmailHDDT = "ketoan@example.edu.vn"
        UniFees.My.MySettings.Default.EmailHDDTPass = "app-password"
        Using frm As New frmBienLaiThuHoaDonDienTuListVNPT, box As New MsgBoxCloser()
            d.List(frm, 0)
            EInvoiceData.Pick(frm, a)
            frm.cmdCreateHoaDon.PerformClick()
            d.List(frm, 1)
            EInvoiceData.Pick(frm, a)
            frm.InHDDTToolStripMenuItem.PerformClick()
            Dim pdf As String = Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "*" & d.Tag & ".pdf").Single()
            Assert.Equal("%PDF", Text.Encoding.ASCII.GetString(File.ReadAllBytes(pdf), 0, 4))
            File.Delete(pdf)

            frm.ToolStripButton2.PerformClick()
            Assert.Equal("Đã gửi hóa đơn điện tử thành công đến 1/1!", box.LastText)
        End Using
        Dim mail As String = Directory.GetFiles(Outbox(), "*.eml").Where(Function(f) File.GetLastWriteTime(f) >= start).
            Select(Function(f) File.ReadAllText(f)).Single(Function(t) t.Contains("To: " & d.Tag & "@sv.example.edu.vn"))
        Assert.Contains("application/pdf", mail)
        Assert.Contains("From: ketoan@example.edu.vn", mail)
    End Sub

    <Fact>
    Public Sub Vnpt_Confirmation_ConvertedInvoice_Export_Settings()
        VnptAccount()
        Dim d As New EInvoiceData()
        Dim a As Integer = d.Receipt(1300000, 100000)
        Dim start As Date = Date.Now.AddSeconds(-1)
        UniFees.My.MySettings.Default.EmailHDDT = "ketoan@example.edu.vn"
        UniFees.My.MySettings.Default.EmailHDDTPass = "app-password"
        Dim personal As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Using frm As New frmBienLaiThuHoaDonDienTuListVNPT, box As New MsgBoxCloser()
            d.List(frm, 0)
            EInvoiceData.Pick(frm, a)
            frm.ToolStripButton3.PerformClick()
            Assert.Equal("Đã gửi xác nhận thành công đến 1/1!", box.LastText)
            frm.cmdCreateHoaDon.PerformClick()

            d.List(frm, 1)
            EInvoiceData.Pick(frm, a)
            frm.InHDCDToolStripMenuItem.PerformClick()
            Dim html As String = Directory.GetFiles(personal, "*" & d.Tag & ".html").Single()
            Assert.Contains("HÓA ĐƠN CHUYỂN ĐỔI", File.ReadAllText(html))
            File.Delete(html)
            frm.HDCDToolStripMenuItem.PerformClick()
            Assert.Equal("Đã gửi hóa đơn điện tử thành công đến 1/1!", box.LastText)
            For Each f In Directory.GetFiles(personal, "*" & d.Tag & ".html")
                File.Delete(f)
            Next

            Dim n As Integer = box.Count
            frm.ToolStripButton1.PerformClick()
            Assert.Equal(n + 1, box.Count)
            Assert.StartsWith("Không có chương trình nào mở được tệp Excel", box.LastText)
            frm.cmdLuuNguoidung.PerformClick()
            Assert.Contains("frmCapNhatThongTinHoaDon", box.Dialogs)
        End Using
        Dim mails = Directory.GetFiles(Outbox(), "*.eml").Where(Function(f) File.GetLastWriteTime(f) >= start).
            Select(Function(f) File.ReadAllText(f)).Where(Function(t) t.Contains("To: " & d.Tag & "@sv.example.edu.vn")).ToList()
        Assert.Equal(2, mails.Count)
        Assert.Single(mails, Function(t) t.Contains("text/html; charset=utf-8; name="))
    End Sub

    <Fact>
    Public Sub Erp_CreatesTheTickedReceipts_AndCancelsOne()
        TestLogin.SignInAdmin(5216)
        EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "ERP")
        Dim d As New EInvoiceData()
        ' The unticked receipt between the two (Chon 0, not NULL) must not stop the batch.
        Dim a As Integer = d.Receipt(1500000, 0), skip As Integer = d.Receipt(500000, 0), b As Integer = d.Receipt(800000, 0)
        Using frm As New frmBienLaiThuHoaDonDienTuList, box As New MsgBoxCloser()
            d.List(frm, 0)
            EInvoiceData.Pick(frm, a)
            EInvoiceData.Pick(frm, b)
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Bạn hãy nhập tên đăng nhập và mật khẩu vào hệ thống hóa đơn điện tử !", box.LastText)
            frm.txtUserName.Text = "erp"
            frm.txtPassWord.Text = "erp"
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Đã tạo 2 hóa đơn điện tử thành công !", box.LastText)
            Dim ra As DataRow = d.Stored(a)
            Assert.Equal({"Done", "Signed"}, {ra("InvoiceStatus"), ra("signStatus")})
            Assert.NotEqual(ra("invoiceNo"), d.Stored(b)("invoiceNo"))
            Assert.Equal("", d.Stored(skip)("idTransaction"))

            d.List(frm, 1)
            EInvoiceData.Pick(frm, a, False)
            frm.cmdCancel.PerformClick()
            ra = d.Stored(a)
            Assert.True(CBool(ra("Huy_hoa_don_dien_tu")))
            Assert.Equal("", ra("idTransaction"))
            d.List(frm, 2)
            Assert.Equal(1, CType(frm.grdViewBienLai.DataSource, DataView).Count)
        End Using
    End Sub

    <Fact>
    Public Sub Efy_CreatesTheTickedReceipts_AndCancelsOne()
        TestLogin.SignInAdmin(5216)
        EInvoiceData.Param("HoaDonDienTu_CongTy_TichHop", "efy")
        Dim d As New EInvoiceData()
        Dim a As Integer = d.Receipt(1500000, 0), bhyt As Integer = d.Receipt(0, 300000), b As Integer = d.Receipt(800000, 0)
        Using frm As New frmBienLaiThuHoaDonDienTuList, box As New MsgBoxCloser()
            d.List(frm, 0)
            ' The receipt without a tuition line has no invoice here: it is not listed, and Chọn tất cả issues the others once.
            frm.chkAll.Checked = True
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal({"Đã tạo 2 hóa đơn điện tử thành công !"}, box.Texts)
            Dim so As Object = d.Stored(a)("invoiceNo")
            frm.cmdCreateHoaDon.PerformClick()
            Assert.Equal("Bạn phải chọn biên lai thu để tạo hóa đơn !", box.LastText)
            Assert.Equal(so, d.Stored(a)("invoiceNo"))
            Assert.Equal({"Done", "01GTKT0/001"}, {d.Stored(a)("InvoiceStatus"), d.Stored(a)("number_form")})
            Assert.NotEqual(d.Stored(a)("invoiceNo"), d.Stored(b)("invoiceNo"))

            d.List(frm, 1)
            EInvoiceData.Pick(frm, b, False)
            frm.cmdCancel.PerformClick()
            Dim rb As DataRow = d.Stored(b)
            Assert.Equal("cancelled", rb("InvoiceStatus"))
            Assert.True(CBool(rb("Huy_phieu")))
        End Using
    End Sub

    <Fact>
    Public Sub ViettelSettings_Saved_LoginAndTestInvoice()
        TestLogin.SignInAdmin()
        DBHelper.ExecuteNonQuery("DELETE FROM svHoaDonDienTuViettelCauHinh")
        Using frm As New frmCapNhatThongTinHoaDonViettel, box As New MsgBoxCloser()
            frm.Show()
            frm.cmdCheckLogin.PerformClick()
            Assert.Equal("Bạn phải lưu thông tin cấu hình tích hợp với đối tác hóa đơn !", box.LastText)
            frm.txtUserName.Text = "vt"
            frm.txtPassWord.Text = "vtpass"
            frm.txttemplateCode.Text = "1/001"
            frm.txtinvoiceSeries.Text = "K26TAA"
            frm.txtsellerLegalName.Text = "Trường Đại học"
            frm.txtsellerAddressLine.Text = "Hà Nội"
            frm.txtsellerTaxCode.Text = "0100000000"
            frm.cmdLuuNguoidung.PerformClick()
            Assert.Contains("(*)", box.LastText)
            frm.txtLinkAPI.Text = "http://127.0.0.1:8765/api"
            frm.cmdLuuNguoidung.PerformClick()
            frm.txtPassWord.Text = "changed"
            frm.cmdLuuNguoidung.PerformClick()
            Assert.Equal("Thông tin đã được cập nhật!", box.LastText)
            frm.cmdCheckLogin.PerformClick()
            Assert.Equal("Đăng nhập đến hệ thống hóa đơn điện tử của Viettel thành công !", box.LastText)
            frm.cmdTestCreateInvoice.PerformClick()
            Assert.Equal("Đã kiểm thử tạo hóa đơn của đối tác Viettel thành công !", box.LastText)
        End Using
        Dim dt As DataTable = New HoaDonDienTuViettelCauHinh_BLL().Load_HoaDonDienTuViettelCauHinh_List()
        Assert.Equal(1, dt.Rows.Count)
        Assert.Equal({"changed", "Viettel"}, {dt.Rows(0)("PassWord"), dt.Rows(0)("Supplier")})
    End Sub
End Class
