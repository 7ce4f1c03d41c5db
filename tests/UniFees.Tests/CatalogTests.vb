Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>Catalogues through their screens: fee items, rates, admission fees, receipt series and numbers, fee categories, banks.</summary>
Public Class CatalogTests
    Private ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)

    Private Shared Function Them(ByVal sql As String, ByVal ParamArray prms() As MySqlConnector.MySqlParameter) As Integer
        Return DBHelper.ExecuteInsert(sql, prms)
    End Function
    Private Shared Function Gia_tri(ByVal sql As String, ByVal ParamArray prms() As MySqlConnector.MySqlParameter) As Object
        Return DBHelper.ExecuteScalar(sql, prms)
    End Function
    Private Function He() As Integer
        Return Them("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "Hệ " & Tag))
    End Function
    Private Function Nganh() As Integer
        Return Them("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "Ngành " & Tag))
    End Function
    Private Function KhoanThu(ByVal ten As String) As Integer
        Return Them("INSERT INTO svLoaiThuChi (Ten_thu_chi) VALUES (@t)", DBHelper.P("@t", ten & Tag))
    End Function
    Private Function DoiTuong() As Integer
        Return Them("INSERT INTO svDoiTuongHocPhi (Ten_doi_tuong_hoc_phi) VALUES (@t)", DBHelper.P("@t", "Đối tượng " & Tag))
    End Function
    Private Shared Sub Dung_khoan_thu(ByVal ID_thu_chi As Integer, ByVal ID_he As Integer, ByVal ID_nganh As Integer)
        DBHelper.ExecuteNonQuery("INSERT INTO svKhoanThuNhapHoc (Nam_hoc, ID_he, ID_nganh, ID_thu_chi, So_tien) VALUES ('2030-2031', @h, @n, @t, 500000)",
            DBHelper.P("@h", ID_he), DBHelper.P("@n", ID_nganh), DBHelper.P("@t", ID_thu_chi))
    End Sub

    ''' <summary>Makes the grid row whose column col holds id the current one.</summary>
    Private Shared Sub Chon_dong(ByVal grd As DataGridView, ByVal col As String, ByVal id As Integer)
        Dim i As Integer = grd.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(CType(r.DataBoundItem, DataRowView)(col)) = id).Index
        grd.CurrentCell = grd.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
    End Sub

    <Fact>
    Public Sub frmDMLoaiThuChi_AddsEditsDeletes_RefusesEmptyName_NonAdministrator_AndUsedItem()
        TestLogin.SignInAdmin(541)
        Dim ten As String = "Lệ phí thi lại " & Tag, id As Integer
        Using frm As New frmDMLoaiThuChi, box As New MsgBoxCloser()
            frm.Show()
            Dim dv As DataView = frm.grdViewLoaiThuChi.DataSource
            If dv.Count > 0 Then Assert.Equal(dv(0)("Ten_thu_chi").ToString, frm.txtTen_thu_chi.Text)
            frm.cmdAdd.PerformClick()
            frm.cmdSave.PerformClick()
            Assert.Contains("dấu đỏ", box.LastText)
            frm.txtTen_thu_chi.Text = ten : frm.txtSo_tien.Text = "25000" : frm.chkThi_lai.Checked = True
            frm.cmdSave.PerformClick()
            id = CInt(Gia_tri("SELECT ID_thu_chi FROM svLoaiThuChi WHERE Ten_thu_chi=@t AND Thi_lai=1 AND Thu_chi=1", DBHelper.P("@t", ten)))
            Chon_dong(frm.grdViewLoaiThuChi, "ID_thu_chi", id)
            Assert.Equal(ten, frm.txtTen_thu_chi.Text)
            frm.cmdEdit.PerformClick()
            frm.txtSo_tien.Text = "30000"
            frm.cmdSave.PerformClick()
            Assert.Equal(30000D, CDec(Gia_tri("SELECT So_tien FROM svLoaiThuChi WHERE ID_thu_chi=@i", DBHelper.P("@i", id))))

            mdlCommon.gobjUser.UserGroup = 0
            frm.cmdDelete.PerformClick()
            Assert.Contains("Quản trị hệ thống", box.LastText)
            mdlCommon.gobjUser.UserGroup = -1
            Dim h As Integer = He(), n As Integer = Nganh()
            Dung_khoan_thu(id, h, n)
            Chon_dong(frm.grdViewLoaiThuChi, "ID_thu_chi", id)
            frm.cmdDelete.PerformClick()
            Assert.Contains("đã được sử dụng", box.LastText)
            DBHelper.ExecuteNonQuery("DELETE FROM svKhoanThuNhapHoc WHERE ID_thu_chi=@i", DBHelper.P("@i", id))
            frm.cmdDelete.PerformClick()
            Assert.Contains("xóa thành công", box.LastText)
        End Using
        Assert.Null(Gia_tri("SELECT 1 FROM svLoaiThuChi WHERE ID_thu_chi=@i", DBHelper.P("@i", id)))
    End Sub

    <Fact>
    Public Sub frmDMLoaiThuChiSyn_MergesTheTickedItemIntoTheMainOne()
        TestLogin.SignInAdmin(541)
        Dim chinh As Integer = KhoanThu("Học phí "), phu As Integer = KhoanThu("Học phí cũ ")
        Dim h As Integer = He(), n As Integer = Nganh()
        Dung_khoan_thu(phu, h, n)
        Using frm As New frmDMLoaiThuChi, box As New MsgBoxCloser()
            box.OnDialog = Sub(f)
                               Dim syn As frmDMLoaiThuChiSyn = CType(f, frmDMLoaiThuChiSyn)
                               Assert.Equal(chinh, CInt(syn.cmbKhoanThu.SelectedValue))
                               For Each r As DataRowView In CType(syn.grdViewLoaiThuChi.DataSource, DataView)
                                   If CInt(r("ID_thu_chi")) = phu Then r("Chon") = True
                               Next
                               syn.cmdSave.PerformClick()
                           End Sub
            frm.Show()
            Chon_dong(frm.grdViewLoaiThuChi, "ID_thu_chi", chinh)
            frm.cmdSyn.PerformClick()
            Assert.Contains("đồng bộ thành công", box.AllText)
        End Using
        Assert.Null(Gia_tri("SELECT 1 FROM svLoaiThuChi WHERE ID_thu_chi=@i", DBHelper.P("@i", phu)))
        Assert.Equal(chinh, CInt(Gia_tri("SELECT ID_thu_chi FROM svKhoanThuNhapHoc WHERE ID_he=@h", DBHelper.P("@h", h))))
    End Sub

    <Fact>
    Public Sub frmDMMucHocPhiTinChi_SavesARate_AndCopiesItToTheNextTerm()
        TestLogin.SignInAdmin(542)
        Dim h As Integer = He(), dt As Integer = DoiTuong()
        Using frm As New frmDMMucHocPhiTinChi, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbNam_hoc.SelectedIndex = 0
            frm.cmbDot.SelectedIndex = 2
            frm.cmbID_he.SelectedValue = h
            frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt
            Dim dv As DataView = frm.grdDonGiaTinChi.DataSource
            Assert.Equal(4, dv.Count)
            Dim r As DataRowView = dv.Cast(Of DataRowView).Single(Function(x) CBool(x("Hoc_lai")) AndAlso Not CBool(x("Nganh2")))
            r("So_tien") = 350000 : r("Mien_giam") = True
            frm.cmdSave.PerformClick()
            Assert.Contains("thành công", box.LastText)
            frm.cmdCopy.PerformClick()
            Assert.Contains("kỳ 2", box.LastText)
        End Using
        Dim rows As DataTable = DBHelper.ExecuteDataTable("SELECT Hoc_ky, So_tien, Mien_giam FROM svMucHocPhiTinChi WHERE ID_he=@h AND Dot=3 AND Hoc_lai=1 AND Nganh2=0 ORDER BY Hoc_ky", DBHelper.P("@h", h))
        Assert.Equal({1, 2}, rows.Rows.Cast(Of DataRow).Select(Function(x) CInt(x("Hoc_ky"))).ToArray())
        Assert.True(rows.Rows.Cast(Of DataRow).All(Function(x) CDec(x("So_tien")) = 350000D AndAlso CBool(x("Mien_giam"))))
    End Sub

    <Fact>
    Public Sub frmDMKhoanThuNhapHoc_SavesAnAdmissionFee_AndCopiesItToTheNextYear()
        TestLogin.SignInAdmin(545)
        Dim h As Integer = He(), n As Integer = Nganh(), tc As Integer = KhoanThu("Phí nhập học ")
        Dim nam As String
        Using frm As New frmDMKhoanThuNhapHoc, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbNam_hoc.SelectedIndex = 0
            nam = frm.cmbNam_hoc.Text
            frm.cmbID_he.SelectedValue = h
            frm.cmbID_nganh.SelectedValue = n
            Dim dv As DataView = frm.grdKhoanThuNhapHoc.DataSource
            Dim r As DataRowView = dv.Cast(Of DataRowView).Single(Function(x) CInt(x("ID_thu_chi")) = tc)
            r("So_tien") = 1200000 : r("Chon_mac_dinh") = True
            frm.cmdSave.PerformClick()
            Assert.Contains("thành công", box.LastText)
            frm.cmdCopy.PerformClick()
            Assert.Contains("thành công", box.LastText)
        End Using
        Dim nam2 As String = (CInt(nam.Substring(0, 4)) + 1) & "-" & (CInt(nam.Substring(0, 4)) + 2)
        Dim rows As DataTable = DBHelper.ExecuteDataTable("SELECT Nam_hoc, So_tien, Chon_mac_dinh FROM svKhoanThuNhapHoc WHERE ID_he=@h AND ID_nganh=@n AND ID_thu_chi=@t ORDER BY Nam_hoc",
            DBHelper.P("@h", h), DBHelper.P("@n", n), DBHelper.P("@t", tc))
        Assert.Equal({nam, nam2}, rows.Rows.Cast(Of DataRow).Select(Function(x) x("Nam_hoc").ToString).ToArray())
        Assert.True(rows.Rows.Cast(Of DataRow).All(Function(x) CDec(x("So_tien")) = 1200000D AndAlso CBool(x("Chon_mac_dinh"))))
    End Sub

    <Fact>
    Public Sub frmDMKhoanThuNhapHoc_AnAmountEmptiedInTheGridDeletesTheAdmissionFee()
        TestLogin.SignInAdmin(545)
        Dim h As Integer = He(), n As Integer = Nganh(), tc As Integer = KhoanThu("Phí nhập học ")
        Using frm As New frmDMKhoanThuNhapHoc, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbID_he.SelectedValue = h
            frm.cmbID_nganh.SelectedValue = n
            Dim grd As DataGridView = frm.grdKhoanThuNhapHoc
            CType(grd.DataSource, DataView).Cast(Of DataRowView).Single(Function(x) CInt(x("ID_thu_chi")) = tc)("So_tien") = 1200000
            frm.cmdSave.PerformClick()
            Chon_dong(grd, "ID_thu_chi", tc)
            grd.CurrentCell = grd.CurrentRow.Cells("So_tien")
            grd.BeginEdit(True)
            grd.EditingControl.Text = ""
            grd.CurrentCell = grd.CurrentRow.Cells("Ten_thu_chi")
            frm.cmdSave.PerformClick()
            Assert.Equal({"Đã cập nhật thành công !", "Đã cập nhật thành công !"}, box.Texts)
        End Using
        Assert.Null(Gia_tri("SELECT 1 FROM svKhoanThuNhapHoc WHERE ID_he=@h AND ID_nganh=@n AND ID_thu_chi=@t", DBHelper.P("@h", h), DBHelper.P("@n", n), DBHelper.P("@t", tc)))
    End Sub

    <Fact>
    Public Sub frmBienLaiHoaDon_SavesASeries_AndItsUsageReportCountsTheCancelledNumbers()
        TestLogin.SignInAdmin(544)
        Dim kh As String = "KH" & Tag
        Dim bao_cao As DataView = Nothing
        Using frm As New frmBienLaiHoaDon, box As New MsgBoxCloser()
            frm.Show()
            Dim nam As Integer = CInt(frm.cmbNam.Text)
            frm.cmdAdd.PerformClick()
            Dim dv As DataView = frm.grdViewBienLai.DataSource
            Dim r As DataRowView = dv(dv.Count - 1)
            r("Ky_hieu_bien_lai") = kh : r("Ten_loai_bien_lai") = "Biên lai thu học phí" : r("So_hoa_don_phat_hanh_tu") = 1 : r("So_hoa_don_phat_hanh_den") = 100
            frm.cmdSave.PerformClick()
            Assert.Contains("thành công", box.LastText)
            r("Ky_hieu_bien_lai") = kh & "X"
            frm.cmdSave.PerformClick()
            r("Ky_hieu_bien_lai") = kh
            frm.cmdSave.PerformClick()
            Assert.Equal(1L, CLng(Gia_tri("SELECT COUNT(*) FROM svBienLaiHoaDon WHERE Ky_hieu_bien_lai LIKE @k", DBHelper.P("@k", kh & "%"))))
            Assert.True(New BienLaiHoaDon_BLL().CheckExist_svBienLaiHoaDon(nam, kh))
            For so As Integer = 1 To 3
                DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThu (ID_sv, Ngay_thu, So_phieu_header, So_phieu, Huy_phieu) VALUES (0, @d, @h, @s, @huy)",
                    DBHelper.P("@d", New Date(nam, 3, so)), DBHelper.P("@h", kh), DBHelper.P("@s", so), DBHelper.P("@huy", so > 1))
            Next
            box.OnDialog = Sub(f) bao_cao = CType(f, frmReportView).Reports(0).DataSource.Recordset
            frm.cmdPrint.PerformClick()
        End Using
        Dim dong As DataRowView = bao_cao.Cast(Of DataRowView).Single(Function(x) x("Ky_hieu_bien_lai").ToString = kh)
        Assert.Equal(2, CInt(dong("So_hoa_don_huy")))
        Assert.Equal("2,3", dong("Hoa_don_huy"))
        Assert.Equal(3, CInt(dong("So_da_su_dung")))
    End Sub

    <Fact>
    Public Sub frmDMMucBienLaiThuSoPhieu_SavesTheUsersStartNumbersPerKind()
        Dim user As String = TestUsers.CreateUser("UniFees@2026", "546:TS")
        Assert.True(mdlLogin.DangNhap(user, "UniFees@2026"))
        mdlCommon.gFunctionID = 546
        Using frm As New frmDMMucBienLaiThuSoPhieu, box As New MsgBoxCloser()
            frm.Show()
            ' The screen names its buttons and modes, and its grid lies below the modes.
            Assert.Equal({"Lưu", "Đóng", "Trực thu", "Gián thu"}, {frm.cmdSave.Text, frm.cmdClose.Text, frm.radTruc_thu.Text, frm.radGian_thu.Text})
            Assert.True(frm.grdViewSoPhieu.Top > frm.radTruc_thu.Bottom AndAlso frm.grdViewSoPhieu.Height > 300, frm.grdViewSoPhieu.Bounds.ToString())
            frm.radGian_thu.Checked = True
            Dim dv As DataView = frm.grdViewSoPhieu.DataSource
            Assert.Equal(9, dv.Count)
            For Each so As Integer In {500, 600}
                dv(1)("So_phieu_header") = "HP" & Tag : dv(1)("So_phieu_bat_dau") = so
                frm.cmdSave.PerformClick()
                Assert.Contains("thành công", box.LastText)
            Next
            frm.radTruc_thu.Checked = True
            Assert.True(CType(frm.grdViewSoPhieu.DataSource, DataView).Cast(Of DataRowView).All(Function(x) IsDBNull(x("So_phieu_bat_dau"))))
        End Using
        Dim rows As DataTable = DBHelper.ExecuteDataTable("SELECT Loai_thu, Gian_thu, So_phieu_header, So_phieu_bat_dau FROM svBienLaiThuSoPhieu WHERE UserName=@u", DBHelper.P("@u", user))
        Assert.Equal(1, rows.Rows.Count)
        Assert.Equal({1, 1, 600}, {CInt(rows.Rows(0)("Loai_thu")), CInt(rows.Rows(0)("Gian_thu")), CInt(rows.Rows(0)("So_phieu_bat_dau"))})
        Assert.Equal(CObj("HP" & Tag), rows.Rows(0)("So_phieu_header"))
    End Sub

    ''' <summary>Adds a row named ten through the screen, edits it to ten2, and returns its id.</summary>
    Private Shared Function Them_sua(ByVal frm As frmDanhMucDon, ByVal box As MsgBoxCloser, ByVal ten_box As TextBox, ByVal cot As String, ByVal ten As String, ByVal ten2 As String) As Integer
        frm.cmdAdd.PerformClick()
        frm.cmdSave.PerformClick()
        Assert.Contains("dấu đỏ", box.LastText)
        ten_box.Text = ten
        frm.cmdSave.PerformClick()
        Dim id As Integer = CInt(CType(frm.grdDanhMuc.DataSource, DataView).Cast(Of DataRowView).Single(Function(r) r(1).ToString = ten OrElse r(2).ToString = ten)(cot))
        Chon_dong(frm.grdDanhMuc, cot, id)
        frm.cmdEdit.PerformClick()
        ten_box.Text = ten2
        frm.cmdSave.PerformClick()
        Assert.Contains("thành công", box.LastText)
        Chon_dong(frm.grdDanhMuc, cot, id)
        Assert.Equal(ten2, ten_box.Text)
        Return id
    End Function

    <Fact>
    Public Sub frmDMDoiTuongHocPhi_AddsEditsDeletes_AndKeepsACategoryInUse()
        TestLogin.SignInAdmin(543)
        ' Other tests assign literal category ids (4, 7, 9) without a category row: keep the new id clear of them.
        DBHelper.ExecuteNonQuery("ALTER TABLE svDoiTuongHocPhi AUTO_INCREMENT = 100000")
        Dim id As Integer
        Using frm As New GarviLin.Catalogue.frmDMDoiTuongHocPhi, box As New MsgBoxCloser()
            frm.Show()
            id = Them_sua(frm, box, frm.txtTen_doi_tuong_hoc_phi, "ID_doi_tuong_hoc_phi", "Chính quy " & Tag, "Chính quy đại trà " & Tag)
            DBHelper.ExecuteNonQuery("INSERT INTO svMucHocPhiTinChi (Hoc_ky, Nam_hoc, ID_he, Dot, ID_doi_tuong_hoc_phi) VALUES (1, '2030-2031', 0, 1, @d)", DBHelper.P("@d", id))
            frm.cmdDelete.PerformClick()
            Assert.Contains("đã được sử dụng", box.LastText)
            DBHelper.ExecuteNonQuery("DELETE FROM svMucHocPhiTinChi WHERE ID_doi_tuong_hoc_phi=@d", DBHelper.P("@d", id))
            frm.cmdDelete.PerformClick()
            Assert.Contains("xóa thành công", box.LastText)
        End Using
        Assert.Null(Gia_tri("SELECT 1 FROM svDoiTuongHocPhi WHERE ID_doi_tuong_hoc_phi=@i", DBHelper.P("@i", id)))
    End Sub

    <Fact>
    Public Sub frmDMNganHangThanhToanOnline_AddsEditsAndDeletesABank()
        TestLogin.SignInAdmin(548)
        Dim id As Integer
        Using frm As New frmDMNganHangThanhToanOnline, box As New MsgBoxCloser()
            frm.Show()
            id = Them_sua(frm, box, frm.txtTen_ngan_hang, "ID_ngan_hang", "Ngân hàng A " & Tag, "Ngân hàng B " & Tag)
            frm.cmdDelete.PerformClick()
            Assert.Contains("xóa thành công", box.LastText)
        End Using
        Assert.Null(Gia_tri("SELECT 1 FROM svNganHangThanhToanOnline WHERE ID_ngan_hang=@i", DBHelper.P("@i", id)))
    End Sub
    <Fact>
    Public Sub frmDMMucHocPhiTinChiHocPhan_SavesCourseRates_DeletesABlankOne_AndCopiesToTheNextTerm()
        TestLogin.SignInAdmin(547)
        Dim h As Integer = He(), dt As Integer = DoiTuong()
        Dim mon As Integer = Them("INSERT INTO svMonHoc (Ky_hieu, Ten_mon, So_tin_chi) VALUES (@k, 'Giải tích', 3)", DBHelper.P("@k", "GT" & Tag))
        Dim Dem As Func(Of Integer, Integer) = Function(hk) CInt(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svMucHocPhiTinChiHocPhan WHERE ID_he=@h AND ID_mon=@m AND Hoc_ky=@hk AND So_tien=420000",
                                                    DBHelper.P("@h", h), DBHelper.P("@m", mon), DBHelper.P("@hk", hk)))
        Using frm As New frmDMMucHocPhiTinChiHocPhan, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbID_he.SelectedValue = h
            frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt
            Dim r As DataRowView = CType(frm.grdDonGiaHocPhan.DataSource, DataView).Cast(Of DataRowView).Single(Function(x) CInt(x("ID_mon")) = mon)
            r("So_tien") = 420000
            frm.cmdSave.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Assert.Equal(1, Dem(1))
            frm.cmdCopy.PerformClick()
            Assert.Equal(1, Dem(2))
            r = CType(frm.grdDonGiaHocPhan.DataSource, DataView).Cast(Of DataRowView).Single(Function(x) CInt(x("ID_mon")) = mon)
            r("So_tien") = DBNull.Value
            frm.cmdSave.PerformClick()
            Assert.Equal(0, Dem(1))
        End Using
    End Sub
End Class
