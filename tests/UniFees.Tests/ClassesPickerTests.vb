Imports GarviLin.DAL.DBManager
Imports UniFees

Partial Public Class ClassesTests
    <Fact>
    Public Sub frmSearchSinhVien_ReturnsTheChosenStudentAndSaysWhenNothingMatches()
        Dim d As Du_lieu = Lop_mau()
        Dim an As Integer = d.SinhVien("Nguyễn Văn An", "L1")
        TestLogin.SignInAdmin()
        Using frm As New frmSearchSinhVien
            frm.Show()
            frm.radDaPhanLop.Checked = True
            frm.txtMa_sv.Text = DBHelper.ExecuteScalar("SELECT Ma_sv FROM svSinhVien WHERE ID_sv=@id", DBHelper.P("@id", an)).ToString
            frm.cmdSearch.PerformClick()
            Assert.Equal("1", frm.labSoSv.Text)
            frm.cmdChose.PerformClick()
            Assert.Equal(1, frm.Tag)
            Assert.Equal(an, frm.mID_sv)
        End Using
        ' Found by birth date too, whatever time of day the picker holds.
        Using frm As New frmSearchSinhVien, box As New MsgBoxCloser()
            frm.Show()
            frm.radDaPhanLop.Checked = True
            frm.txtMa_sv.Text = DBHelper.ExecuteScalar("SELECT Ma_sv FROM svSinhVien WHERE ID_sv=@id", DBHelper.P("@id", an)).ToString
            frm.dtpNgay_sinh.Checked = True
            frm.dtpNgay_sinh.Value = #3/15/2005 10:42:00 AM#
            frm.cmdSearch.PerformClick()
            Assert.Equal("1", frm.labSoSv.Text)
        End Using
        Assert.True(IsDBNull(Cot("SELECT ID_he_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        ' The admission picker saves the programme and major of admission of the chosen student.
        Using frm As New frmSearchSinhVienNhapHoc
            frm.Show()
            frm.radDaPhanLop.Checked = True
            frm.txtHo_ten.Text = "Nguyễn Văn An"
            frm.cmdSearch.PerformClick()
            Dim dv As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            frm.grdDanhSachSinhVien.CurrentCell = frm.grdDanhSachSinhVien.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_sv")) = an)).Cells(1)
            frm.cmbID_he_nhap_hoc.SelectedValue = d.Id("H2")
            frm.cmbID_nganh_nhap_hoc.SelectedValue = d.Id("N2")
            frm.cmdChose.PerformClick()
            Assert.Equal(an, frm.mID_sv)
        End Using
        Assert.Equal(d.Id("H2"), CInt(Cot("SELECT ID_he_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        Assert.Equal(d.Id("N2"), CInt(Cot("SELECT ID_nganh_nhap_hoc FROM svSinhVien WHERE ID_sv=@id", an)))
        ' Opened for a programme and major of admission, the picker shows them chosen.
        Using frm As New frmSearchSinhVienNhapHoc, box As New MsgBoxCloser()
            Dim chon As String = ""
            box.OnDialog = Sub(f) chon = frm.cmbID_he_nhap_hoc.SelectedValue & "," & frm.cmbID_nganh_nhap_hoc.SelectedValue
            frm.ShowDialog(d.Id("H2"), d.Id("N2"))
            Assert.Equal(d.Id("H2") & "," & d.Id("N2"), chon)
        End Using
        Using frm As New frmSearchSinhVien, box As New MsgBoxCloser()
            frm.Show()
            frm.txtHo_ten.Text = "Không có ai tên này " & d.Tag
            frm.cmdSearch.PerformClick()
            Assert.Equal("Không tìm thấy sinh viên nào !", box.LastText)
            Assert.Equal("0", frm.labSoSv.Text)
        End Using
    End Sub
End Class
