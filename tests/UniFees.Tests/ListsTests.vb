Imports System.IO
Imports System.Reflection
Imports ClosedXML.Excel
Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
Imports GarviLin.UniLibrary
Imports UniFees

''' <summary>Fee categories of students per term and exemptions per term and fee item.</summary>
Public Class ListsTests
    Private Const Nam_hoc As String = "2025-2026"

    ''' <summary>A new class with the given students (unique codes); returns the class id, the students' ids in sv and their codes in ma.</summary>
    Friend Shared Function Lop_moi(ByVal so_sv As Integer, ByRef sv As List(Of Integer), ByRef ma As List(Of String), Optional ByVal ID_dt As Object = Nothing) As Integer
        Dim tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim he As Integer = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "He" & tag))
        Dim khoa As Integer = DBHelper.ExecuteInsert("INSERT INTO svKhoa (Ten_khoa) VALUES (@t)", DBHelper.P("@t", "Khoa" & tag))
        Dim nganh As Integer = DBHelper.ExecuteInsert("INSERT INTO svNganh (Ten_nganh) VALUES (@t)", DBHelper.P("@t", "N" & tag))
        Dim cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, @n)", DBHelper.P("@t", "CN" & tag), DBHelper.P("@n", nganh))
        Dim lop As Integer = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, ID_dt) VALUES (@t, @h, @k, 15, @cn, @dt)",
            DBHelper.P("@t", "L" & tag), DBHelper.P("@h", he), DBHelper.P("@k", khoa), DBHelper.P("@cn", cn), DBHelper.P("@dt", ID_dt))
        sv = New List(Of Integer) : ma = New List(Of String)
        For i As Integer = 1 To so_sv
            ma.Add("M" & tag & i)
            sv.Add(DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, Ngay_sinh, ID_lop) VALUES (@m, @t, '2005-03-15', @l)",
                DBHelper.P("@m", ma(i - 1)), DBHelper.P("@t", "Sinh viên " & i), DBHelper.P("@l", lop)))
        Next
        Return lop
    End Function

    ''' <summary>Signs in the administrator; the class pickers start with no programme, faculty, intake or class chosen.</summary>
    Private Shared Sub Dang_nhap(ByVal FunctionID As Integer)
        TestLogin.SignInAdmin(FunctionID)
        mdlCommon.gID_he = 0 : mdlCommon.gID_khoa = 0 : mdlCommon.gKhoa_hoc = 0 : mdlCommon.gID_chuyen_nganh = 0 : mdlCommon.gID_lop = 0
    End Sub

    ''' <summary>A new fee item that is collected; returns its id.</summary>
    Friend Shared Function Khoan_thu_moi() As Integer
        Return DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi) VALUES (@t, 1)", DBHelper.P("@t", "Học phí " & Guid.NewGuid().ToString("N").Substring(0, 8)))
    End Function

    ''' <summary>An .xlsx with one sheet: the header row, then the rows (Nothing = blank cell).</summary>
    Friend Shared Function Tep_excel(ByVal header() As String, ByVal ParamArray rows()() As Object) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".xlsx")
        Using wb As New XLWorkbook()
            Dim ws = wb.AddWorksheet("DanhSach")
            For c As Integer = 0 To header.Length - 1
                ws.Cell(1, c + 1).Value = header(c)
            Next
            For r As Integer = 0 To rows.Length - 1
                For c As Integer = 0 To rows(r).Length - 1
                    If rows(r)(c) IsNot Nothing Then ws.Cell(r + 2, c + 1).Value = XLCellValue.FromObject(rows(r)(c))
                Next
            Next
            wb.SaveAs(path)
        End Using
        Return path
    End Function

    ''' <summary>What cmdOpen does after its file dialog: the file's sheets into cmbChonFile, the first one read into the grid.</summary>
    Friend Shared Sub Mo_tep(ByVal frm As Form, ByVal path As String, ByVal cmbChonFile As ComboBox)
        frm.GetType().GetField("xlsFileName", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(frm, path)
        FillCombo(cmbChonFile, New ExportToExcel().GetSheetNameTable(path).DefaultView, "SheetName", "SheetName1")
        cmbChonFile.SelectedIndex = 0
    End Sub

    ''' <summary>The column's values as integers, in row order.</summary>
    Friend Shared Function Cot(ByVal dt As DataTable, Optional ByVal col As String = "ID_sv") As List(Of Integer)
        Return dt.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(col))).ToList()
    End Function

    <Fact>
    Public Sub DoiTuongHocPhi_AssignTwoReadBackRemoveOneAndCopyToTheNextTerm()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As String = "-1," & Lop_moi(3, sv, ma)
        Dim bll As New DanhSachDoiTuongHocPhi_BLL
        For Each id As Integer In {sv(0), sv(1)}
            Assert.False(bll.CheckExist_svDanhSachDoiTuongHocPhi(id, 1, Nam_hoc))
            bll.Insert_DanhSachDoiTuongHocPhi(New DanhSachDoiTuongHocPhi With {.ID_sv = id, .ID_lop = 0, .Hoc_ky = 1, .Nam_hoc = Nam_hoc, .ID_doi_tuong_hoc_phi = 4})
        Next
        bll.Update_DanhSachDoiTuongHocPhi(New DanhSachDoiTuongHocPhi With {.ID_doi_tuong_hoc_phi = 7}, sv(1), 1, Nam_hoc)

        Dim co As DataTable = bll.Load_DanhSachDoiTuongHocPhi_List(1, Nam_hoc, lop)
        Assert.Equal({sv(0), sv(1)}, Cot(co))
        Assert.Equal({4, 7}, Cot(co, "ID_doi_tuong_hoc_phi"))
        Assert.Equal(ma(0), co.Rows(0)("Ma_sv"))
        Assert.Equal({sv(2)}, Cot(bll.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(1, Nam_hoc, lop)))

        bll.Delete_DanhSachDoiTuongHocPhi(sv(0), 1, Nam_hoc)
        Assert.Equal({sv(1)}, Cot(bll.Load_DanhSachDoiTuongHocPhi_List(1, Nam_hoc, lop)))
        Assert.Equal({sv(0), sv(2)}, Cot(bll.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(1, Nam_hoc, lop)))

        ' A copy keeps what the target term already has.
        bll.Insert_DanhSachDoiTuongHocPhi(New DanhSachDoiTuongHocPhi With {.ID_sv = sv(2), .Hoc_ky = 2, .Nam_hoc = Nam_hoc, .ID_doi_tuong_hoc_phi = 9})
        bll.Coppy_DanhSachDoiTuongHocPhi(1, Nam_hoc, 2, Nam_hoc)
        Dim hk2 As DataTable = bll.Load_DanhSachDoiTuongHocPhi_List(2, Nam_hoc, lop)
        Assert.Equal({sv(1), sv(2)}, Cot(hk2))
        Assert.Equal({7, 9}, Cot(hk2, "ID_doi_tuong_hoc_phi"))
    End Sub

    <Fact>
    Public Sub MienGiam_ByAmountAndByPercentageAreListedAndRemoved()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As String = Lop_moi(3, sv, ma).ToString()
        Dim thu_chi As Integer = New Random().Next(100000, 999999)
        Dim bll As New DanhSachMienGiamHocPhi_BLL
        bll.Insert_DanhSachMienGiamHocPhi(New DanhSachMienGiamHocPhi With {.ID_sv = sv(0), .Hoc_ky = 1, .Nam_hoc = Nam_hoc, .ID_thu_chi = thu_chi, .So_tien_mien_giam = 1500000, .Ghi_chu_mien_giam = "Hộ nghèo"})
        bll.Insert_DanhSachMienGiamHocPhi(New DanhSachMienGiamHocPhi With {.ID_sv = sv(1), .Hoc_ky = 1, .Nam_hoc = Nam_hoc, .ID_thu_chi = thu_chi, .Phan_tram_mien_giam = 50})
        Assert.True(bll.CheckExist_svDanhSachMienGiamHocPhi(sv(1), 1, Nam_hoc, thu_chi))
        Assert.False(bll.CheckExist_svDanhSachMienGiamHocPhi(sv(1), 2, Nam_hoc, thu_chi))

        Dim dt As DataTable = bll.Load_DanhSachMienGiamHocPhi_List(1, Nam_hoc, thu_chi, lop)
        Assert.Equal({sv(0), sv(1)}, Cot(dt))
        Assert.Equal(1500000, CDbl(dt.Rows(0)("So_tien_mien_giam")))
        Assert.Equal(0, CDbl(dt.Rows(0)("Phan_tram_mien_giam")))
        Assert.Equal("Hộ nghèo", dt.Rows(0)("Ghi_chu_mien_giam"))
        Assert.Equal(50, CDbl(dt.Rows(1)("Phan_tram_mien_giam")))
        For Each c As String In {"Chon", "Ho_ten", "Ma_sv", "ID_doi_tuong_TS", "ID_doi_tuong_hoc_phi", "Ten_dt"}
            Assert.True(dt.Columns.Contains(c), c)
        Next
        Assert.Equal({sv(2)}, Cot(bll.Load_DanhSachMienGiamHocPhiChuaXacDinh_List(1, Nam_hoc, thu_chi, lop)))
        Assert.Empty(bll.Load_DanhSachMienGiamHocPhi_List(1, Nam_hoc, thu_chi + 1, lop).Rows)

        bll.Update_DanhSachMienGiamHocPhi(New DanhSachMienGiamHocPhi With {.Phan_tram_mien_giam = 100}, sv(1), 1, Nam_hoc, thu_chi)
        bll.Coppy_DanhSachMienGiamHocPhi(1, Nam_hoc, 2, Nam_hoc, thu_chi)
        bll.Delete_DanhSachMienGiamHocPhi(sv(0), 1, Nam_hoc, thu_chi)
        Assert.Equal({sv(1)}, Cot(bll.Load_DanhSachMienGiamHocPhi_List(1, Nam_hoc, thu_chi, lop)))
        Dim hk2 As DataTable = bll.Load_DanhSachMienGiamHocPhi_List(2, Nam_hoc, thu_chi, lop)
        Assert.Equal({sv(0), sv(1)}, Cot(hk2))
        Assert.Equal(100, CDbl(hk2.Rows(1)("Phan_tram_mien_giam")))
    End Sub

    <Fact>
    Public Sub NhapMienGiamExcel_SavesAmountsAndPercentagesAndReportsUnknownCodes()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(2, sv, ma)
        Dim thu_chi As Integer = Khoan_thu_moi()
        Dim path As String = Tep_excel({"STT", "Ma_sv", "So_tien", "Phan_tram"},
            {1, ma(0), 1500000, Nothing}, {2, ma(1), Nothing, 30}, {3, "X" & ma(0), 200000, Nothing}, {4, Nothing, Nothing, Nothing})
        Dim nam As String
        Dang_nhap(522)
        Try
            Using frm As New frmNhapMienGiamExcel, box As New MsgBoxCloser()
                frm.Show()
                ' A stored exemption keeps what the sheet does not give (its amount and note).
                Call New DanhSachMienGiamHocPhi_BLL().Insert_DanhSachMienGiamHocPhi(New DanhSachMienGiamHocPhi With {.ID_sv = sv(1), .ID_lop = lop, .Hoc_ky = 1,
                    .Nam_hoc = frm.cmbNam_hoc.Text, .ID_thu_chi = thu_chi, .So_tien_mien_giam = 200000, .Phan_tram_mien_giam = 10, .Ghi_chu_mien_giam = "Giữ"})
                Mo_tep(frm, path, frm.cmbChonFile)
                Assert.Equal("4", frm.txtSo_sv.Text)
                frm.cmbCot_ma.SelectedIndex = 1 : frm.cmbCot_sotien.SelectedIndex = 2 : frm.cmbCot_phantram.SelectedIndex = 3
                frm.cmbHoc_ky.SelectedIndex = 0
                frm.cmbKhoan_thu.SelectedValue = thu_chi
                nam = frm.cmbNam_hoc.Text
                frm.cmdSave.PerformClick()
                Assert.Contains("thành công", box.LastText)
                Assert.Contains("X" & ma(0), box.LastText)
            End Using
        Finally
            File.Delete(path)
        End Try
        Dim dt As DataTable = New DanhSachMienGiamHocPhi_BLL().Load_DanhSachMienGiamHocPhi_List(1, nam, thu_chi, lop.ToString)
        Assert.Equal({sv(0), sv(1)}, Cot(dt))
        Assert.Equal({1500000, 200000}, Cot(dt, "So_tien_mien_giam"))
        Assert.Equal({0, 30}, Cot(dt, "Phan_tram_mien_giam"))
        Assert.Equal("Giữ", dt.Rows(1)("Ghi_chu_mien_giam"))
        Assert.Equal(0L, CLng(DBHelper.ExecuteScalar("SELECT COUNT(*) FROM svDanhSachMienGiamHocPhi WHERE ID_sv=0 AND ID_thu_chi=@t", DBHelper.P("@t", thu_chi))))
    End Sub

    ''' <summary>A new fee category; returns its id.</summary>
    Friend Shared Function Doi_tuong_moi() As Integer
        Return DBHelper.ExecuteInsert("INSERT INTO svDoiTuongHocPhi (Ten_doi_tuong_hoc_phi) VALUES (@t)", DBHelper.P("@t", "Đối tượng " & Guid.NewGuid().ToString("N").Substring(0, 8)))
    End Function

    ''' <summary>Ticks the rows of the students in the grid's view.</summary>
    Private Shared Sub Chon(ByVal grid As DataGridView, ByVal ParamArray ids() As Integer)
        For Each r As DataRowView In CType(grid.DataSource, DataView)
            If ids.Contains(CInt(r("ID_sv"))) Then r("Chon") = 1
        Next
    End Sub

    Private Shared Function Trong_luoi(ByVal grid As DataGridView) As List(Of Integer)
        Return Cot(CType(grid.DataSource, DataView).ToTable())
    End Function

    ''' <summary>Clicks a print item and returns the rows the report viewer was given.</summary>
    Private Shared Function In_bao_cao(ByVal item As ToolStripItem) As DataTable
        Dim data As DataTable = Nothing
        Using box As New MsgBoxCloser()
            box.OnDialog = Sub(f)
                               Dim rs As Object = CType(f, frmReportView).Reports(0).DataSource.Recordset
                               data = If(TypeOf rs Is DataView, CType(rs, DataView).ToTable(), CType(rs, DataTable))
                           End Sub
            item.PerformClick()
            Assert.Contains("frmReportView", box.Dialogs)
        End Using
        Return data
    End Function

    <Fact>
    Public Sub DanhSachDoiTuongNopHocPhi_AssignsTwoRemovesOneAndPrintsTheRowsOnScreen()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(3, sv, ma)
        Dim dt_hp As Integer = Doi_tuong_moi()
        Dang_nhap(521)
        Using frm As New frmDanhSachDoiTuongNopHocPhi
            frm.Show()
            frm.HeKhoaKhoaLop1.cmbID_lop.SelectedValue = lop
            frm.cmbHoc_ky.SelectedValue = 2
            frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt_hp
            frm.cmdList.PerformClick()
            Assert.Equal(sv, Trong_luoi(frm.grdDanhSachSinhVien))
            Chon(frm.grdDanhSachSinhVien, sv(0), sv(1))
            Using box As New MsgBoxCloser()
                frm.cmdAdd.PerformClick()
                Assert.Contains("thành công", box.LastText)
            End Using
            Assert.Equal({sv(0), sv(1)}, Trong_luoi(frm.grdViewDanhSachDoiTuongHP))
            Assert.Equal({sv(2)}, Trong_luoi(frm.grdDanhSachSinhVien))
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            Assert.Equal({dt_hp, dt_hp}, Cot(bll.Load_DanhSachDoiTuongHocPhi_List(2, frm.cmbNam_hoc.Text, lop.ToString), "ID_doi_tuong_hoc_phi"))

            Chon(frm.grdViewDanhSachDoiTuongHP, sv(0))
            Using box As New MsgBoxCloser()
                frm.cmdRemove.PerformClick()
            End Using
            Assert.Equal({sv(1)}, Trong_luoi(frm.grdViewDanhSachDoiTuongHP))
            Assert.Equal({sv(0), sv(2)}, Trong_luoi(frm.grdDanhSachSinhVien))

            Assert.Equal({sv(1)}, Cot(In_bao_cao(frm.cmdPrintChiTiet)))
            Assert.Equal({sv(1)}, Cot(In_bao_cao(frm.cmdPrintTongHop)))
        End Using
    End Sub

    <Fact>
    Public Sub DanhSachDoiTuongNopHocPhi_ATickedRowShowsCheckedAfterTheRowIsLeft()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(2, sv, ma)
        Dang_nhap(521)
        Using frm As New frmDanhSachDoiTuongNopHocPhi
            frm.Show()
            frm.HeKhoaKhoaLop1.cmbID_lop.SelectedValue = lop
            frm.cmdList.PerformClick()
            Dim grd As DataGridView = frm.grdDanhSachSinhVien
            grd.CurrentCell = grd(0, 0)
            GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grd, {New DataGridViewCellEventArgs(0, 0)})
            grd.CurrentCell = grd(0, 1)
            Assert.Equal(1, CInt(CType(grd.DataSource, DataView)(0)("Chon")))
            Assert.Equal({True, False}, {grd(0, 0).FormattedValue, grd(0, 1).FormattedValue})
            frm.chkAllSV.Checked = True
            Assert.Equal({True, True}, {grd(0, 0).FormattedValue, grd(0, 1).FormattedValue})
        End Using
    End Sub

    <Fact>
    Public Sub DanhSachMienGiamHocPhi_SavesByAmountAndByPercentageListsAndPrintsThem()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(3, sv, ma)
        Dim thu_chi As Integer = Khoan_thu_moi()
        Dang_nhap(522)
        Using frm As New frmDanhSachMienGiamHocPhi
            frm.Show()
            frm.HeKhoaKhoaLop1.cmbID_lop.SelectedValue = lop
            frm.cmbDoi_tuong.SelectedIndex = -1
            frm.cmbDoi_tuong_hoc_phi.SelectedIndex = -1
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbKhoan_thu.SelectedValue = thu_chi
            frm.cmdList.PerformClick()
            Assert.Equal(sv, Trong_luoi(frm.grdDanhSachSinhVien))
            Using box As New MsgBoxCloser()
                Chon(frm.grdDanhSachSinhVien, sv(0))
                frm.txtSo_tien_mien_giam.Text = "1500000"
                frm.txtGhi_chu_mien_giam.Text = "Hộ nghèo"
                frm.cmdAdd.PerformClick()
                Chon(frm.grdDanhSachSinhVien, sv(1))
                frm.txtSo_tien_mien_giam.Text = ""
                frm.txtPhan_tram_mien_giam.Text = "50"
                frm.txtGhi_chu_mien_giam.Text = ""
                frm.cmdAdd.PerformClick()
                Assert.Equal(2, box.Texts.Where(Function(t) t.Contains("thành công")).Count())
            End Using
            Dim dv As DataTable = CType(frm.grdDanhSachMienGiam.DataSource, DataView).ToTable()
            Assert.Equal({sv(0), sv(1)}, Cot(dv))
            Assert.Equal({1500000, 0}, Cot(dv, "So_tien_mien_giam"))
            Assert.Equal({0, 50}, Cot(dv, "Phan_tram_mien_giam"))
            Assert.Equal("Hộ nghèo", dv.Rows(0)("Ghi_chu_mien_giam"))
            Assert.Equal({sv(2)}, Trong_luoi(frm.grdDanhSachSinhVien))

            Assert.Equal({sv(0), sv(1)}, Cot(In_bao_cao(frm.cmdPrintChiTiet)))
            frm.txtHo_ten.Text = ma(1)
            Assert.Equal({sv(1)}, Cot(In_bao_cao(frm.cmdPrintTongHop)))
        End Using
    End Sub

    <Fact>
    Public Sub NhapDoiTuongHocPhiExcel_AssignsTheCategoryAndReportsUnknownCodes()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(2, sv, ma)
        Dim dt_hp As Integer = Doi_tuong_moi()
        Dim path As String = Tep_excel({"Ho_ten", "Ma_sv"}, {"Sinh viên 1", ma(0)}, {"Không có", "X" & ma(0)}, {"Sinh viên 2", ma(1)})
        Dim nam As String
        Dang_nhap(521)
        Try
            Using frm As New frmNhapDoiTuongHocPhiExcel, box As New MsgBoxCloser()
                frm.Show()
                Mo_tep(frm, path, frm.cmbChonFile)
                Assert.Equal("3", frm.txtSo_sv.Text)
                frm.cmbCot_ma.SelectedIndex = 1
                frm.cmbHoc_ky.SelectedValue = 3
                frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt_hp
                nam = frm.cmbNam_hoc.Text
                frm.cmdSave.PerformClick()
                Assert.Contains("thành công", box.LastText)
                Assert.Contains("X" & ma(0), box.LastText)
            End Using
        Finally
            File.Delete(path)
        End Try
        Dim dt As DataTable = New DanhSachDoiTuongHocPhi_BLL().Load_DanhSachDoiTuongHocPhi_List(3, nam, lop.ToString)
        Assert.Equal({sv(0), sv(1)}, Cot(dt))
        Assert.Equal({dt_hp, dt_hp}, Cot(dt, "ID_doi_tuong_hoc_phi"))
    End Sub

    <Fact>
    Public Sub DanhSachDoiTuongNopHocPhiNganh2_SetsAndClearsTheSecondMajorCategoryOnly()
        Dim sv As List(Of Integer) = Nothing, ma As List(Of String) = Nothing
        Dim lop As Integer = Lop_moi(2, sv, ma, New Random().Next(100000, 999999))
        Dim dt_hp As Integer = Doi_tuong_moi()
        Dim bll As New DanhSachDoiTuongHocPhi_BLL
        Dang_nhap(5214)
        Using frm As New frmDanhSachDoiTuongNopHocPhiNganh2, box As New MsgBoxCloser()
            frm.Show()
            frm.cmbHoc_ky.SelectedValue = 1
            frm.cmbDoi_tuong_hoc_phi.SelectedValue = dt_hp
            frm.cmdList.PerformClick()
            Assert.Equal(sv, Trong_luoi(frm.grdDanhSachSinhVien).Intersect(sv))
            Chon(frm.grdDanhSachSinhVien, sv(0), sv(1))
            frm.cmdAdd.PerformClick()
            Assert.Contains("thành công", box.LastText)
            Assert.Equal({sv(0), sv(1)}, Trong_luoi(frm.grdViewDanhSachDoiTuongHP))
            Assert.Empty(Trong_luoi(frm.grdDanhSachSinhVien).Intersect(sv))
            ' The first major still has no category.
            Assert.Equal(sv, Cot(bll.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(1, frm.cmbNam_hoc.Text, lop.ToString)))

            Chon(frm.grdViewDanhSachDoiTuongHP, sv(0))
            frm.cmdRemove.PerformClick()
            Assert.Equal({sv(1)}, Trong_luoi(frm.grdViewDanhSachDoiTuongHP))
            Assert.Equal({sv(0)}, Trong_luoi(frm.grdDanhSachSinhVien).Intersect(sv))
        End Using
    End Sub
End Class
