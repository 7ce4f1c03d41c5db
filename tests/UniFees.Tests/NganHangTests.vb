Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>Bank receipts, clearing dues from a bank list, the Excel receipt import and the income/expense summary.</summary>
Public Class NganHangTests
    Private Shared Sub SignIn(ByVal FunctionID As Integer)
        TestLogin.SignInAdmin(FunctionID)
        mdlCommon.gID_he = 0 : mdlCommon.gID_khoa = 0 : mdlCommon.gKhoa_hoc = 0 : mdlCommon.gID_chuyen_nganh = 0 : mdlCommon.gID_lop = 0
    End Sub

    ' Puts the test's class under a faculty and specialisation of its own and makes the class selectors start on it.
    Private Shared Function ChonLop(ByVal d As ReceiptData) As Integer
        Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Ngành " & d.Tag))
        Dim cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN " & d.Tag), DBHelper.P("@n", nganh))
        Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa " & d.Tag))
        DBHelper.ExecuteNonQuery("UPDATE svLop SET ID_chuyen_nganh=@cn, ID_khoa=@k WHERE ID_lop=@l", DBHelper.P("@cn", cn), DBHelper.P("@k", khoa), DBHelper.P("@l", d.ID_lop))
        mdlCommon.gID_he = CInt(DBHelper.ExecuteScalar("SELECT ID_he FROM svLop WHERE ID_lop=@l", DBHelper.P("@l", d.ID_lop)))
        mdlCommon.gID_chuyen_nganh = cn
        mdlCommon.gID_lop = d.ID_lop
        Return cn
    End Function

    ' Picks the test's class in a loaded selector.
    Private Shared Sub Chon(ByVal sel As HeKhoaKhoaLop, ByVal cn As Integer, ByVal ID_lop As Integer)
        sel.cmbID_chuyen_nganh.SelectedValue = cn
        sel.cmbID_lop.SelectedValue = ID_lop
    End Sub

    Private Shared Function ListRow(ByVal d As ReceiptData, ByVal ID_bien_lai As Integer) As DataRow
        Return d.ListRow(ID_bien_lai)
    End Function

    <Fact>
    Public Sub BankReceipts_AreListed_TheirTermCorrected_AndPrintedInABatchOnTheUsersSeries()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 3000000)
        Dim bll As New BienLaiThu_BLL
        Dim id1 As Integer = bll.GachNo_NganHang(d.ID_sv, 1, d.Nam_hoc, 1, 1000000, "A" & d.Tag, "BIDV", Date.Today, "admin")
        Dim id2 As Integer = bll.GachNo_NganHang(d.ID_sv, 1, d.Nam_hoc, 1, 500000, "B" & d.Tag, "BIDV", Date.Today, "admin")
        Dim id3 As Integer = bll.GachNo_NganHang(d.ID_sv, 1, d.Nam_hoc, 1, 200000, "C" & d.Tag, "BIDV", Date.Today, "admin")
        Assert.Equal(-1, bll.GachNo_NganHang(d.ID_sv, 1, d.Nam_hoc, 1, 200000, "C" & d.Tag, "BIDV", Date.Today, "admin"))
        DBHelper.ExecuteNonQuery("REPLACE INTO svBienLaiThuSoPhieu (UserName, Loai_thu, Gian_thu, So_phieu_header, So_phieu_bat_dau) VALUES ('admin', 3, 0, @h, 700)",
                                 DBHelper.P("@h", "NH" & d.Tag))
        SignIn(5210)
        Using frm As New frmBienLaiThuNganHangList, box As New MsgBoxCloser()
            frm.Show()
            frm.txtMa_sv.Text = d.Ma_sv
            frm.cmdList.PerformClick()
            Assert.Equal("3", frm.lblSo_phieu.Text)
            Assert.Equal("1,700,000", frm.lblVND.Text)
            frm.cmbNganHang.Text = "ACB"
            frm.cmdList.PerformClick()
            Assert.Equal("0", frm.lblSo_phieu.Text)
            frm.cmbNganHang.Text = "BIDV"
            frm.txtMa_don_hang.Text = "B" & d.Tag
            frm.cmdList.PerformClick()
            Assert.Equal("1", frm.lblSo_phieu.Text)
            frm.txtMa_don_hang.Text = ""
            frm.cmdList.PerformClick()
            ' Correct the term of the second one.
            Dim dv As DataView = CType(frm.grdViewBienLai.DataSource, DataView)
            Dim r2 As DataRowView = dv.Cast(Of DataRowView)().Single(Function(r) CInt(r("ID_bien_lai")) = id2)
            r2("Hoc_ky") = 2
            frm.cmdSave.PerformClick()
            Assert.Equal("Đã cập nhật 1 sinh viên thành công !", box.LastText)
            ' Print the first and the third (the second left unticked) as training-fund receipts.
            frm.cmdList.PerformClick()
            dv = CType(frm.grdViewBienLai.DataSource, DataView)
            dv.Sort = "ID_bien_lai"
            For Each r As DataRowView In dv
                If CInt(r("ID_bien_lai")) <> id2 Then r("Chon") = True
            Next
            frm.cmdInKinhphi.PerformClick()
            Assert.Equal("Đã in biên lai thành công !", box.LastText)
            Assert.Equal(2, box.Count)
        End Using
        Assert.Equal(2, CInt(ListRow(d, id2)("Hoc_ky")))
        Assert.False(CBool(ListRow(d, id2)("Printed")))
        For Each p In {New With {.id = id1, .so = 700}, New With {.id = id3, .so = 701}}
            Dim r As DataRow = ListRow(d, p.id)
            Assert.True(CBool(r("Printed")))
            Assert.Equal("NH" & d.Tag, r("So_phieu_header").ToString())
            Assert.Equal(p.so, CInt(r("So_phieu")))
        Next
    End Sub

    <Fact>
    Public Sub BankReceipt_IsCancelledOnlyWithAReason()
        Dim d As New ReceiptData
        d.Due(d.LePhi, 300000)
        Dim id As Integer = New BienLaiThu_BLL().GachNo_NganHang(d.ID_sv, 1, d.Nam_hoc, 1, 300000, "H" & d.Tag, "ACB", Date.Today, "admin")
        SignIn(5210)
        Using frm As New frmBienLaiThuNganHangList, box As New MsgBoxCloser()
            frm.Show()
            frm.txtMa_sv.Text = d.Ma_sv
            frm.cmdList.PerformClick()
            ' The reason box dismissed: nothing is cancelled.
            frm.cmdCancel.PerformClick()
            Assert.False(CBool(d.ListRow(id)("Huy_phieu")))
            box.OnDialog = Sub(f)
                               f.Controls.OfType(Of TextBox)().Single().Text = "Chuyển nhầm"
                               f.DialogResult = DialogResult.OK
                               f.Hide()
                           End Sub
            frm.cmdCancel.PerformClick()
            Assert.Equal("0", frm.lblSo_phieu.Text)
        End Using
        Assert.True(CBool(d.ListRow(id)("Huy_phieu")))
        Assert.Equal("Chuyển nhầm", d.ListRow(id)("Ly_do_huy").ToString())
    End Sub

    <Fact>
    Public Sub BankList_ClearsDues_AndBecomesBankReceipts()
        Dim d As New ReceiptData
        d.Due(d.HocPhi, 2000000)
        d.Due(d.LePhi, 300000)
        d.Student("SV2" & d.Tag)
        Dim path As String = ListsTests.Tep_excel({"Ma_sv", "So_tien", "Ma_don_hang"},
            New Object() {d.Ma_sv, 2100000, "GD1" & d.Tag}, New Object() {"KHONGCO" & d.Tag, 50000, "GD2" & d.Tag},
            New Object() {"SV2" & d.Tag, 10000, "GD3" & d.Tag}, New Object() {d.Ma_sv, 100000, "GD1" & d.Tag})
        SignIn(5210)
        Try
            Using frm As New frmBienLaiThuNganHangGachNo, box As New MsgBoxCloser()
                frm.Show()
                frm.cmbNganHang.Text = "Vietcombank"
                frm.cmbHoc_ky.SelectedValue = 1
                frm.cmbNam_hoc.Text = d.Nam_hoc
                frm.NapTep(path)
                frm.cmdGachNo.PerformClick()
                Assert.Equal("Đã gạch nợ 1 giao dịch !", box.LastText)
                Dim kq = CType(frm.grdViewGiaoDich.DataSource, DataTable).Rows.Cast(Of DataRow)().Select(Function(r) r("Ket_qua").ToString()).ToArray()
                Assert.Equal({"Đã gạch nợ", "Không có sinh viên", "Không có khoản nợ", "Giao dịch đã gạch nợ"}, kq)
            End Using
        Finally
            IO.File.Delete(path)
        End Try
        Dim id As Integer = CInt(DBHelper.ExecuteScalar("SELECT ID_bien_lai FROM svBienLaiThu WHERE Ma_don_hang=@m", DBHelper.P("@m", "GD1" & d.Tag)))
        Dim row As DataRow = d.ListRow(id)
        Assert.Equal(1, CInt(row("Gian_thu")))
        Assert.Equal("Vietcombank", row("Nguoi_thu").ToString())
        Assert.False(CBool(row("Printed")))
        Assert.Equal(2100000D, CDec(row("So_tien")))
        ' The tuition is cleared; the fee is what is left of the payment (100,000), so 200,000 is still owed.
        Dim left As DataTable = New BienLaiThu_BLL().Load_KhoanNop_SinhVien(d.ID_sv, 1, d.Nam_hoc, 1, 0)
        Assert.Equal(1, left.Rows.Count)
        Assert.Equal(d.LePhi, CInt(left.Rows(0)("ID_thu_chi")))
        Assert.Equal(200000D, CDec(left.Rows(0)("So_tien_thuc_nop")))
    End Sub

    <Fact>
    Public Sub BankList_ShowsItsRowsAndTheirResults()
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim path As String = ListsTests.Tep_excel({"Ma_sv", "So_tien", "Ma_don_hang"}, New Object() {"X1" & tag, 50000, "G1" & tag}, New Object() {"X2" & tag, 70000, "G2" & tag})
        SignIn(5210)
        Try
            Using frm As New frmBienLaiThuNganHangGachNo, box As New MsgBoxCloser()
                frm.Show()
                frm.NapTep(path)
                Dim grd As DataGridView = frm.grdViewGiaoDich
                Assert.Equal({"X1" & tag, "X2" & tag}, grd.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells("Ma_sv").FormattedValue.ToString()).ToArray())
                frm.cmdGachNo.PerformClick()
                Assert.Equal("Không có sinh viên", grd.Rows(1).Cells("Ket_qua").FormattedValue)
            End Using
        Finally
            IO.File.Delete(path)
        End Try
    End Sub

    ' A receipt of term 1 with one fee line, as the import keys it (instalment 1, first collection unless given), for d's student unless given.
    Private Shared Function Receipt(ByVal d As ReceiptData, ByVal Loai_thu As Integer, ByVal ID_thu_chi As Integer, ByVal So_tien As Double,
                                    Optional ByVal ID_sv As Integer = 0, Optional ByVal Lan_thu As Integer = 1) As Integer
        Dim bl As New BienLaiThu With {.ID_sv = If(ID_sv > 0, ID_sv, d.ID_sv), .ID_lop = d.ID_lop, .Hoc_ky = 1, .Nam_hoc = d.Nam_hoc, .Dot_thu = 1, .Lan_thu = Lan_thu, .Ngay_thu = Date.Today,
            .Loai_thu = Loai_thu, .Thu_chi = 1, .Gian_thu = 1, .So_tien = So_tien, .Nguoi_thu = "Thu ngân " & d.Tag, .Username = "admin"}
        Return New BienLaiThu_BLL().Insert_BienLaiThu(bl, {New BienLaiThuChiTiet With {.ID_thu_chi = ID_thu_chi, .Dot = 1, .So_tien_thuc_nop = So_tien}})
    End Function

    ' Runs the import of an .xlsx (code in column 2, amount in column 3) for term 1, with the ticks given, then "after"; returns the messages.
    Private Shared Function Nhap(ByVal d As ReceiptData, ByVal cn As Integer, ByVal path As String, ByVal ID_thu_chi As Integer, ByVal ghiDe As Boolean, ByVal gop As Boolean,
                                 ByVal after As Action(Of frmNhapBienLaiExcel)) As String
        Try
            Using frm As New frmNhapBienLaiExcel, box As New MsgBoxCloser()
                AddHandler frm.Shown,
                    Sub()
                        Try
                            GetType(frmNhapBienLaiExcel).GetField("xlsFileName", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(frm, path)
                            mdlCommon.FillCombo(frm.cmbChonFile, New GarviLin.UniLibrary.ExportToExcel().GetSheetNameTable(path).DefaultView, "SheetName", "SheetName1")
                            frm.cmbChonFile.SelectedIndex = 0
                            Chon(frm.trvLop, cn, d.ID_lop)
                            frm.cmbCot_ma.SelectedIndex = 1
                            frm.cmbCot_sotien.SelectedIndex = 2
                            frm.cmbKhoan_thu.SelectedValue = ID_thu_chi
                            frm.chkGhiDeKhoanThu.Checked = ghiDe
                            frm.chkGopKhoanThu.Checked = gop
                            frm.cmdSave.PerformClick()
                            If after IsNot Nothing Then after(frm)
                        Finally
                            frm.Close()
                        End Try
                    End Sub
                frm.ShowDialog(1, d.Nam_hoc, 1)
                Return box.AllText
            End Using
        Finally
            IO.File.Delete(path)
        End Try
    End Function

    <Fact>
    Public Sub ExcelImport_MergesIntoTheReceiptOfItsKind_WhenTicked()
        Dim d As New ReceiptData
        Dim old As Integer = Receipt(d, 2, d.LePhi, 100000)
        Dim baoHiem As Integer = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi) VALUES (@t, 1)", DBHelper.P("@t", "Bảo hiểm " & d.Tag))
        SignIn(525)
        Dim cn As Integer = ChonLop(d)
        Nhap(d, cn, ListsTests.Tep_excel({"STT", "Ma", "Tien"}, New Object() {1, d.Ma_sv, 80000}), baoHiem, False, True, Nothing)
        ' Tuition goes on a receipt of its own kind even when merging.
        Nhap(d, cn, ListsTests.Tep_excel({"STT", "Ma", "Tien"}, New Object() {1, d.Ma_sv, 500000}), d.HocPhi, False, True, Nothing)
        Assert.Equal(180000D, CDec(d.ListRow(old)("So_tien")))
        Assert.Equal(2, New BienLaiThu_BLL().Load_BienLaiThuChiChiTiet(old).Rows.Count)
        Dim kinds = DBHelper.ExecuteDataTable("SELECT Loai_thu, So_tien FROM svBienLaiThu WHERE ID_sv=@s ORDER BY ID_bien_lai", DBHelper.P("@s", d.ID_sv)).Rows.Cast(Of DataRow)()
        Assert.Equal({"2:180000", "1:500000"}, kinds.Select(Function(r) r("Loai_thu").ToString() & ":" & CLng(r("So_tien")).ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub ExcelImport_SkipsUnknownCodes_OverwritesATickedLine_AndCancelsWhatItShows()
        Dim d As New ReceiptData
        Dim sv2 As Integer = d.Student("SV2" & d.Tag)
        Dim old As Integer = Receipt(d, 2, d.LePhi, 100000)
        ' A receipt of the second collection, which an import of the first neither shows nor cancels.
        Dim lan2 As Integer = Receipt(d, 2, d.LePhi, 50000, sv2, 2)
        ' The last row, imported first, overwrites with a blank amount before the first row does with 250,000.
        Dim path As String = ListsTests.Tep_excel({"STT", "Ma", "Tien", "Ghi_chu"},
            New Object() {1, d.Ma_sv, 250000, "Sửa"}, New Object() {2, "KHONGCO" & d.Tag, 90000, ""}, New Object() {3, "SV2" & d.Tag, 300000, "Mới"}, New Object() {4, d.Ma_sv, Nothing, ""})
        SignIn(525)
        Dim cn As Integer = ChonLop(d)
        Dim rest As Integer = -1, shown As Integer = -1
        Dim texts As String = Nhap(d, cn, path, d.LePhi, True, False,
            Sub(frm)
                rest = CType(frm.grdViewBienLai.DataSource, DataTable).Rows.Count
                Dim dv As DataView = CType(frm.grdViewBienLaiImport.DataSource, DataView)
                dv.RowFilter &= " AND ID_sv=" & sv2
                shown = dv.Count
                frm.cmdDelete.PerformClick()
            End Sub)
        Assert.Contains("Đã nhập khẩu dữ liệu biên lai thành công !", texts)
        Assert.Contains("Đã hủy dữ liệu nhập khẩu thành công !", texts)
        Assert.Equal(1, rest)
        Assert.Equal(1, shown)
        ' Overwritten: the existing receipt and its line now hold the sheet's amount and note, under the user's login name.
        Dim o As DataRow = d.ListRow(old)
        Assert.Equal(250000D, CDec(o("So_tien")))
        Assert.Equal("Sửa", o("Ghi_chu").ToString())
        Assert.Equal(250000D, CDec(DBHelper.ExecuteScalar("SELECT So_tien_thuc_nop FROM svBienLaiThuChiTiet WHERE ID_bien_lai=@id", DBHelper.P("@id", old))))
        ' New: a receipt of kind 2 (fees) for the second student, then cancelled.
        Dim n As DataRow = DBHelper.ExecuteDataTable("SELECT * FROM svBienLaiThu WHERE ID_sv=@s AND Lan_thu=1", DBHelper.P("@s", sv2)).Rows.Cast(Of DataRow)().Single()
        Assert.Equal(2, CInt(n("Loai_thu")))
        Assert.Equal("admin", n("CreateUserName").ToString())
        Assert.Equal(300000D, CDec(n("So_tien")))
        Assert.True(CBool(n("Huy_phieu")))
        Assert.Equal("Hủy phiếu do import excel bị sai", n("Ly_do_huy").ToString())
        Assert.False(CBool(o("Huy_phieu")))
        Assert.False(CBool(d.ListRow(lan2)("Huy_phieu")))
    End Sub

    <Fact>
    Public Sub IncomeExpenseSummary_GivesDuePaidRefundedAndOwedPerItem()
        Dim d As New ReceiptData
        Dim sv2 As Integer = d.Student("SV2" & d.Tag)
        d.Due(d.HocPhi, 5000000) : d.Due(d.HocPhi, 5000000, sv2)
        d.Due(d.LePhi, 300000)
        DBHelper.ExecuteNonQuery("INSERT INTO svDanhSachMienGiamHocPhi (ID_sv, Hoc_ky, Nam_hoc, ID_thu_chi, ID_lop, Phan_tram_mien_giam, So_tien_mien_giam) VALUES (@s, 1, @n, @t, @l, 50, 0)",
                                 DBHelper.P("@s", sv2), DBHelper.P("@n", d.Nam_hoc), DBHelper.P("@t", d.HocPhi), DBHelper.P("@l", d.ID_lop))
        d.Pay(1, 1, ReceiptData.Amt(d.HocPhi, 5000000))
        d.Pay(1, 0, ReceiptData.Amt(d.HocPhi, 400000))
        d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 300000))
        Dim cancelled As Integer = d.Pay(2, 1, ReceiptData.Amt(d.LePhi, 300000))
        Dim bll As New BienLaiThu_BLL
        bll.Update_BienLaiThu_HuyPhieu(cancelled, "admin", "nhầm")
        SignIn(529)
        Dim cn As Integer = ChonLop(d)
        Using frm As New frmTongHopBaoCaoThuChi, box As New MsgBoxCloser()
            frm.Show()
            Chon(frm.HeKhoaKhoaLop1, cn, d.ID_lop)
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.Text = d.Nam_hoc
            frm.cmdTongHop_LopTinChi.PerformClick()
            Dim dv As DataView = CType(frm.grdViewTongHop.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            Dim hp As DataRowView = dv.Cast(Of DataRowView)().Single(Function(r) CInt(r("ID_thu_chi")) = d.HocPhi)
            Assert.Equal({7500000D, 5000000D, 400000D, 2900000D}, {CDec(hp("So_tien_phai_nop")), CDec(hp("So_tien_da_nop")), CDec(hp("So_tien_hoan_tra")), CDec(hp("So_tien_thieu"))})
            Assert.Equal("7,800,000", frm.lblTong_phai_nop.Text)
            Assert.Equal("5,300,000", frm.lblTong_da_nop.Text)
            Assert.Equal("2,900,000", frm.lblTong_thieu.Text)
            ' Between two days before today nothing was paid.
            frm.dtpTu_ngay.Checked = True : frm.dtpDen_ngay.Checked = True
            frm.dtpTu_ngay.Value = Date.Today.AddDays(-5) : frm.dtpDen_ngay.Value = Date.Today.AddDays(-1)
            frm.cmdTongHop_LopTinChi.PerformClick()
            Assert.Equal("0", frm.lblTong_da_nop.Text)
            Assert.Equal("7,800,000", frm.lblTong_thieu.Text)
            Assert.Equal(0, box.Count)
        End Using
    End Sub
End Class
