Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports UniFees

Public Class HopDongDaoTaoTests
    Private Shared Function NewContract(ByVal soHD As String) As HopDongDaoTao
        Return New HopDongDaoTao With {.So_HD = soHD, .Ngay_ky_hd = #1/2/2026#, .Ma_lop = "L" & soHD, .Ten_lop = "Lớp kế toán", .Khoa = "K1",
            .So_hoc_vien = 20, .Muc_hoc_phi = 150000, .So_tien_bo_sung1 = 500000, .So_tien_bo_sung2 = 0, .Ghi_chu = "ghi chú",
            .Thanh_toan_dot1 = "1,000,000.0", .Han_thanh_toan_dot1 = #2/1/2026#, .Thanh_toan_dot2 = "2,500,000.0", .Han_thanh_toan_dot2 = #12/1/2030#,
            .So_tien_tra_benA = 800000, .CreateUserName = "admin"}
    End Function

    Private Shared Function Row(ByVal soHD As String, Optional ByVal thanhLy As Boolean = False) As DataRow
        Dim dt As DataTable = New HopDongDaoTao_BLL(thanhLy).LoadDanhSachHopDong()
        Return dt.Select("So_HD = '" & soHD & "'").SingleOrDefault()
    End Function

    <Fact>
    Public Sub Contract_EditKeepsNoteAndCredits_VouchersGivePaidAndRemaining_DeleteOnlyWithoutVouchers()
        Dim soHD As String = "HD" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim bll As New HopDongDaoTao_BLL()
        Dim id As Integer = bll.Insert_HopDongDaoTao(NewContract(soHD))
        Assert.True(id > 0)
        bll.Update_HopDongDaoTao_DHCNDA(id, 3, 200000)

        Dim r As DataRow = Row(soHD)
        Assert.Equal(id, CInt(r("ID_hd")))
        Assert.Equal("ghi chú", r("Ghi_chu"))
        Assert.Equal(3, r("So_tin_chi"))
        Assert.Equal("3000000", r("Thanh_tien"))
        Assert.Equal("3500000", r("Tong_thu"))
        Assert.True(IsDBNull(r("Han_thanh_toan_dot3")))
        Assert.Equal(#12/1/2030#, r("Han_thanh_toan_dot2"))
        Assert.False(IsDBNull(r("CreateDate")))
        Assert.Null(Row(soHD, True))

        Dim edited As HopDongDaoTao = NewContract(soHD)
        edited.Dia_chi = "Hà Nội"
        edited.ModifyUserName = "admin"
        bll.Update_HopDongDaoTao(edited, id)
        r = Row(soHD)
        Assert.Equal("Hà Nội", r("Dia_chi"))
        Assert.Equal("ghi chú", r("Ghi_chu"))
        Assert.Equal(200000, r("Chi_phi_tin_chi"))
        Assert.False(IsDBNull(r("ModifyDate")))

        Dim tt As New HopDongDaoTaoThanhToan_BLL()
        Dim idThu As Integer = tt.Insert_HopDongDaoTaoThanhToan(New HopDongDaoTaoThanhToan With {.ID_hd = id, .So_chung_tu = "PT1", .Ngay_chung_tu = Now, .So_tien = 1200000, .Thu = True})
        Dim idChi As Integer = tt.Insert_HopDongDaoTaoThanhToan(New HopDongDaoTaoThanhToan With {.ID_hd = id, .So_chung_tu = "PC1", .Ngay_chung_tu = Now, .So_tien = 300000, .Chi = True})
        Assert.True(idChi > idThu)
        r = Row(soHD)
        Assert.Equal("1200000", r("Da_thanh_toan"))
        Assert.Equal("2300000", r("So_tien_con_lai"))
        Assert.Equal("300000", r("So_tien_da_tra_benA"))
        Assert.Equal("500000", r("So_tien_con_lai_benA"))

        Dim ct As DataTable = tt.Load_HopDongDaoTaoThanhToanChungTu_List(idChi)
        Assert.Equal(soHD, ct.Rows(0)("So_HD"))
        Assert.False(CBool(ct.Rows(0)("Thu")))

        ' The database refuses to delete a contract that still has vouchers.
        Assert.ThrowsAny(Of Exception)(Sub() bll.Delete_HopDongDaoTao(id))
        tt.Delete_HopDongDaoTaoThanhToan(idThu)
        tt.Delete_HopDongDaoTaoThanhToan(idChi)
        Assert.Equal(0, tt.Load_HopDongDaoTaoThanhToan_List(id).Rows.Count)
        Assert.Equal(1, bll.Delete_HopDongDaoTao(id))
        Assert.Null(Row(soHD))
    End Sub

    ''' <summary>Selects the only contract left by the contract-number filter, which loads its vouchers.</summary>
    Private Shared Sub Chon_hop_dong(ByVal frm As frmHopDongDaoTaoList, ByVal soHD As String)
        frm.txtSo_hop_dong.Text = ""
        frm.txtSo_hop_dong.Text = soHD
        Assert.Equal(1, frm.grdDanhSachHopDong.Rows.Count)
        frm.grdDanhSachHopDong.CurrentCell = Nothing
        frm.grdDanhSachHopDong.CurrentCell = frm.grdDanhSachHopDong.Rows(0).Cells(1)
    End Sub

    ''' <summary>Runs click inside a closer; OnDialog gets each dialog, and the text of a report preview is returned.</summary>
    Private Shared Function Chay(ByVal click As Action, ByVal onDialog As Action(Of Form), ByRef box As MsgBoxCloser) As String
        Dim text As String = Nothing
        box = New MsgBoxCloser()
        box.OnDialog = Sub(f)
                           If TypeOf f Is frmReportView Then
                               text = String.Join(vbLf, CType(f, frmReportView).Pages.Select(Function(p) p.Text))
                           ElseIf onDialog IsNot Nothing Then
                               onDialog(f)
                           End If
                       End Sub
        Using box
            click()
        End Using
        Return text
    End Function

    <Fact>
    Public Sub frmHopDongDaoTaoList_ContractAndVouchers_ThroughTheScreens()
        TestLogin.SignInAdmin(5212)
        Dim soHD As String = "HD" & Guid.NewGuid().ToString("N").Substring(0, 10)
        Dim box As MsgBoxCloser = Nothing
        Using frm As New frmHopDongDaoTaoList
            frm.Show()
            frm.cmdLietKeHopDong.PerformClick()

            ' Add: 20 students x 150,000 + 500,000 (the fee typed first); instalments 2,000,000 due 01/02/2026 and 1,500,000 due 01/12/2030.
            Chay(Sub() frm.cmdAddHopDong.PerformClick(),
                 Sub(f)
                     Dim a As frmHopDongDaoTaoAdd = CType(f, frmHopDongDaoTaoAdd)
                     a.txtSo_HD.Text = soHD
                     a.txtTen_lop.Text = "Lớp kế toán ngắn hạn"
                     a.txtMuc_hoc_phi.Text = "150000"
                     a.txtSo_hoc_vien.Text = "20"
                     a.txtSo_tien_bo_sung1.Text = "500000"
                     a.txtThanh_toan_dot1.Text = "2000000"
                     a.dtpHan_thanh_toan_dot1.Value = #2/1/2026#
                     a.txtThanh_toan_dot2.Text = "1500000"
                     a.dtpHan_thanh_toan_dot2.Value = #12/1/2030#
                     a.txtGhi_chu.Text = "Ghi chú hợp đồng"
                     a.txtSo_tin_chi.Text = "3"
                     a.txtChi_phi_tin_chi.Text = "200000"
                     Assert.Equal("3,500,000.0", a.txtTong_gia_tri.Text)
                     a.cmdSave.PerformClick()
                 End Sub, box)
            Assert.Equal("Đã cập nhật thành công !", box.LastText)
            Dim id As Integer = CInt(DBHelper.ExecuteScalar("SELECT ID_hd FROM HopDongDaoTao WHERE So_HD=@s", DBHelper.P("@s", soHD)))

            ' Edit a contract without a signing date: the note and the credits come back on the form and survive the save.
            DBHelper.ExecuteNonQuery("UPDATE HopDongDaoTao SET Ngay_ky_hd=NULL WHERE ID_hd=@id", DBHelper.P("@id", id))
            frm.cmdLietKeHopDong.PerformClick()
            Chon_hop_dong(frm, soHD)
            Chay(Sub() frm.cmdEditHopDong.PerformClick(),
                 Sub(f)
                     Dim a As frmHopDongDaoTaoAdd = CType(f, frmHopDongDaoTaoAdd)
                     Assert.Equal("Ghi chú hợp đồng", a.txtGhi_chu.Text)
                     Assert.Equal("3", a.txtSo_tin_chi.Text)
                     a.txtDia_chi.Text = "Hà Nội"
                     a.cmdSave.PerformClick()
                 End Sub, box)
            Assert.Equal("Đã cập nhật thành công !", box.LastText)
            Dim hd As DataRow = DBHelper.ExecuteDataTable("SELECT * FROM HopDongDaoTao WHERE ID_hd=@id", DBHelper.P("@id", id)).Rows(0)
            Assert.Equal("Hà Nội", hd("Dia_chi"))
            Assert.Equal("Ghi chú hợp đồng", hd("Ghi_chu"))
            Assert.Equal(200000, CInt(hd("Chi_phi_tin_chi")))
            Assert.Equal(#12/1/2030#, hd("Han_thanh_toan_dot2"))

            ' An amount beyond what a voucher holds is refused, not saved as 0.
            Chon_hop_dong(frm, soHD)
            Chay(Sub() frm.btnAddChungTu.PerformClick(),
                 Sub(f)
                     Dim c As frmHopDongDaoTaoChungTu = CType(f, frmHopDongDaoTaoChungTu)
                     c.txtSo_chung_tu.Text = "PT3000000000"
                     c.txtSo_tien.Text = "3000000000"
                     c.cmdSave.PerformClick()
                 End Sub, box)
            Assert.DoesNotContain("Đã cập nhật thành công !", box.Texts)

            ' Two receipts: paid 1,500,000, remaining 2,000,000.
            For Each tien As String In {"1000000", "500000"}
                Chon_hop_dong(frm, soHD)
                Chay(Sub() frm.btnAddChungTu.PerformClick(),
                     Sub(f)
                         Dim c As frmHopDongDaoTaoChungTu = CType(f, frmHopDongDaoTaoChungTu)
                         Assert.Equal(soHD, c.txtSo_HD.Text)
                         c.txtSo_chung_tu.Text = "PT" & tien
                         c.txtNguoi_nop.Text = "Trần Thị Bình"
                         c.txtSo_tien.Text = tien
                         c.cmdPrint.PerformClick()
                         c.cmdSave.PerformClick()
                     End Sub, box)
                Assert.Equal({"Bạn phải lưu chứng từ trước khi in !", "Đã cập nhật thành công !"}, box.Texts.ToArray())
            Next
            frm.cmdLietKeHopDong.PerformClick()
            Chon_hop_dong(frm, soHD)
            Dim r As DataRowView = CType(frm.grdDanhSachHopDong.DataSource, DataView)(0)
            Assert.Equal("1500000", r("Da_thanh_toan"))
            Assert.Equal("2000000", r("So_tien_con_lai"))
            Dim ct As DataView = CType(frm.grdDanhSachChungTu.DataSource, DataView)
            Assert.Equal(2, ct.Count)
            Assert.Contains(soHD, Chay(Sub() frm.cmdPrintDSHopDong.PerformClick(), Nothing, box))
            Assert.Contains("PT500000", Chay(Sub() frm.btnPrintChungTu.PerformClick(), Nothing, box))

            ' Print a voucher from its dialog: a receipt, with the amount in words.
            frm.grdDanhSachChungTu.CurrentCell = frm.grdDanhSachChungTu.Rows(0).Cells(1)
            Dim phieu As String = Chay(Sub() frm.btnEditChungTu.PerformClick(),
                                       Sub(f) CType(f, frmHopDongDaoTaoChungTu).cmdPrint.PerformClick(), box)
            Assert.Contains("PT1000000", phieu)
            Assert.Contains("frmReportView", box.Dialogs)

            ' Receivables as of 15/06/2026, overdue only: instalment 1 is due, 2,000,000 - 1,500,000 paid = 500,000.
            frm.dtpNgay_thong_ke.Value = #6/15/2026#
            frm.chkPrint_qua_han.Checked = True
            Dim bc As String = Chay(Sub() frm.cmdBaoCaoCongNoPhaiThu.PerformClick(), Nothing, box)
            Assert.Contains(soHD, bc)
            Assert.Contains("500,000", bc)
            Assert.Contains("01/02/2026", bc)

            ' A contract with vouchers is not deleted.
            CType(frm.grdDanhSachHopDong.DataSource, DataView)(0)("Chon") = 1
            Chay(Sub() frm.cmdDeleteHopDong.PerformClick(), Nothing, box)
            Assert.Contains("đã có chứng từ: " & soHD, box.LastText)
            Assert.Equal(1, CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM HopDongDaoTao WHERE ID_hd=@id", DBHelper.P("@id", id))))

            ' Delete the vouchers, then the contract.
            Chon_hop_dong(frm, soHD)
            ct = CType(frm.grdDanhSachChungTu.DataSource, DataView)
            ct(0)("Chon") = 1
            ct(1)("Chon") = 1
            Chay(Sub() frm.btnDeleteChungTu.PerformClick(), Nothing, box)
            Assert.Equal("Đã xóa 2 chứng từ thành công !", box.LastText)
            Chon_hop_dong(frm, soHD)
            CType(frm.grdDanhSachHopDong.DataSource, DataView)(0)("Chon") = 1
            Chay(Sub() frm.cmdDeleteHopDong.PerformClick(), Nothing, box)
            Assert.Equal("Đã xóa 1 hợp đồng thành công !", box.LastText)
            Assert.Equal(0, CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM HopDongDaoTao WHERE ID_hd=@id", DBHelper.P("@id", id))))
        End Using
    End Sub
End Class
