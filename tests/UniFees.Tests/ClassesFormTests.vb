Imports GarviLin.DAL.DBManager
Imports UniFees

''' <summary>The class and student screens through form, BLL, DAL and MariaDB.</summary>
Partial Public Class ClassesTests
    ''' <summary>Chooses the node of a class tree reached by the texts below the root ("all classes").</summary>
    Private Sub Chon_nut(ByVal ctl As TreeViewLop, ByVal ParamArray path() As String)
        Dim tv As TreeView = CType(ctl.Controls(0), TreeView)
        Dim nut As TreeNode = tv.Nodes(0)
        For Each t As String In path
            nut = nut.Nodes.Cast(Of TreeNode)().First(Function(n) n.Text = t)
        Next
        tv.SelectedNode = nut
    End Sub

    Private Function Cot(ByVal sql As String, ByVal id As Integer) As Object
        Return DBHelper.ExecuteScalar(sql, DBHelper.P("@id", id))
    End Function

    <Fact>
    Public Sub frmLopList_AddsEditsAClassAndSavesTheDecisionOfTheListedClasses()
        Dim d As Du_lieu = Lop_mau()
        d.SinhVien("Nguyễn Văn An", "L1")
        TestLogin.SignInAdmin(511)
        Using frm As New frmLopList
            frm.Show()
            Chon_nut(frm.TreeViewChuyenNganh, "H1" & d.Tag)
            Dim dv As DataView = CType(frm.grdViewLop.DataSource, DataView)
            Assert.Equal("3", frm.labSo_lop.Text)
            Assert.Equal(1, CInt(dv.Table.Select("ID_lop=" & d.Id("L1"))(0)("So_sv")))

            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fl As frmLop = CType(f, frmLop)
                                   fl.txtTen_lop.Text = "L6" & d.Tag
                                   fl.cmbID_he.SelectedValue = d.Id("H1")
                                   fl.cmbID_khoa.SelectedValue = d.Id("K2")
                                   fl.nudKhoa_hoc.Value = 17
                                   fl.cmbID_nganh.SelectedValue = d.Id("N2")
                                   fl.cmbID_chuyen_nganh.SelectedValue = d.Id("CN3")
                                   fl.txtNien_khoa.Text = "2026-2030"
                                   fl.cmdSave.PerformClick()
                               End Sub
                frm.cmdAdd.PerformClick()
                Assert.Equal("Đã lưu thành công !", box.LastText)
            End Using
            Dim moi As Integer = CInt(DBHelper.ExecuteScalar("SELECT ID_lop FROM svLop WHERE Ten_lop=@t", DBHelper.P("@t", "L6" & d.Tag)))
            Assert.Equal(17, CInt(Cot("SELECT Khoa_hoc FROM svLop WHERE ID_lop=@id", moi)))
            Assert.Equal("4", frm.labSo_lop.Text)

            ' Edit the new class: the form opens with its values; a new name is saved.
            dv = CType(frm.grdViewLop.DataSource, DataView)
            Dim i As Integer = Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) = moi)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(i).Cells(0)
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fl As frmLop = CType(f, frmLop)
                                   Assert.Equal(d.Id("CN3"), CInt(fl.cmbID_chuyen_nganh.SelectedValue))
                                   Assert.Equal(17D, fl.nudKhoa_hoc.Value)
                                   fl.txtTen_lop.Text = "L7" & d.Tag
                                   fl.cmdSave.PerformClick()
                               End Sub
                frm.cmdEdit.PerformClick()
            End Using
            Assert.Equal("L7" & d.Tag, Cot("SELECT Ten_lop FROM svLop WHERE ID_lop=@id", moi))

            ' The decision number goes to every listed class (the given UPDATE) and is read back per row.
            frm.txtSo_qd.Text = "123/QĐ-ĐHX ngày 01/09/2026"
            frm.cmdLuu.PerformClick()
            For Each l As Integer In {d.Id("L1"), d.Id("L2"), d.Id("L3"), moi}
                Assert.Equal("123/QĐ-ĐHX ngày 01/09/2026", Cot("SELECT Quyet_dinh FROM svLop WHERE ID_lop=@id", l))
            Next
            Assert.Equal("", Cot("SELECT Quyet_dinh FROM svLop WHERE ID_lop=@id", d.Id("L4")))
            DBHelper.ExecuteNonQuery("UPDATE svLop SET Quyet_dinh='khác' WHERE ID_lop=@id", DBHelper.P("@id", d.Id("L1")))
            dv = CType(frm.grdViewLop.DataSource, DataView)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) <> d.Id("L1"))).Cells(0)
            frm.grdViewLop.CurrentCell = frm.grdViewLop.Rows(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_lop")) = d.Id("L1"))).Cells(0)
            Assert.Equal("khác", frm.txtSo_qd.Text)

            ' The founding decision prints the listed classes.
            Using box As New MsgBoxCloser()
                Dim ten As String = ""
                box.OnDialog = Sub(f) ten = CType(f, frmReportView).Reports(0).ReportName
                frm.cmdPrint.PerformClick()
                Assert.Equal("QuyetDinhThanhLapLop", ten)
                Assert.Equal(0, box.Count)
            End Using

            ' A class with students is not deleted.
            Using box As New MsgBoxCloser()
                frm.cmdDelete.PerformClick()
                Assert.Equal("Lớp đã có sinh viên. Bạn không thể xóa !", box.LastText)
            End Using
            Assert.Equal(1L, CLng(Cot("SELECT COUNT(*) FROM svLop WHERE ID_lop=@id", d.Id("L1"))))
        End Using
    End Sub

    <Fact>
    Public Sub frmDanhSachLop_ListsTheClassTransfersAStudentAndAddsToTheClassList()
        Dim d As Du_lieu = Lop_mau()
        Dim an As Integer = d.SinhVien("Nguyễn Văn An", "L1")
        d.SinhVien("Trần Thị Bình", "L1", "Nữ")
        d.SinhVien("Lê Văn Cường", "L2")
        Dim dung As Integer = d.SinhVien("Phạm Thị Dung", Nothing, "Nữ")
        TestLogin.SignInAdmin(512)
        Using frm As New frmDanhSachLop
            frm.Show()
            Chon_nut(frm.trvLop, "H1" & d.Tag, "K1" & d.Tag, "Khóa 15", "L1" & d.Tag)
            Dim dv As DataView = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal(2, dv.Count)
            Assert.Equal({"1", "1", "2"}, {frm.txtNam.Text, frm.txtNu.Text, frm.txtSo_sv.Text})
            frm.txtHo_ten.Text = "Bình"
            Assert.Equal(1, dv.Count)
            frm.txtHo_ten.Text = ""
            ' The admission-approval list holds the listed students.
            Using box As New MsgBoxCloser()
                frm.cmdDuyet_tuyen.PerformClick()
                Using wb As New ClosedXML.Excel.XLWorkbook(box.LastText.Split({vbCrLf}, StringSplitOptions.None).Last())
                    Assert.Equal({"Nguyễn Văn An", "Trần Thị Bình"}, {wb.Worksheet(1).Cell(5, 2).GetString(), wb.Worksheet(1).Cell(6, 2).GetString()})
                End Using
            End Using

            Using box As New MsgBoxCloser()
                Dim ten As String = ""
                box.OnDialog = Sub(f) ten = CType(f, frmReportView).Reports(0).ReportName
                frm.cmdPrint_DSSV.PerformClick()
                Assert.Equal("DanhSachSinhVien", ten)
                Assert.Equal(0, box.Count)
            End Using

            ' Transfer An to L2 (the dialog offers the classes of the same programme and intake).
            dv(Enumerable.Range(0, dv.Count).First(Function(k) CInt(dv(k)("ID_sv")) = an))("Chon") = True
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fc As frmChuyenLopHoc = CType(f, frmChuyenLopHoc)
                                   Assert.Equal(2, fc.cmbID_lop.Items.Count)
                                   fc.cmbID_lop.SelectedValue = d.Id("L2")
                                   fc.cmdSave.PerformClick()
                               End Sub
                frm.cmdRemove.PerformClick()
                Assert.Equal("Đã chuyển 1 sinh viên sang lớp L2" & d.Tag & " !", box.LastText)
            End Using
            Assert.Equal(d.Id("L2"), CInt(Cot("SELECT ID_lop FROM svSinhVien WHERE ID_sv=@id", an)))
            Assert.Equal(1, CType(frm.grdDanhSachSinhVien.DataSource, DataView).Count)

            ' Add to the class list: a new student typed in, and Dung who was in no class.
            Using box As New MsgBoxCloser()
                box.OnDialog = Sub(f)
                                   Dim fa As frmDanhsach_lop_add = CType(f, frmDanhsach_lop_add)
                                   fa.txtMa_sv.Text = "SVM" & d.Tag
                                   fa.txtHo_ten.Text = "Hoàng Văn Em"
                                   fa.cmdThem.PerformClick()
                                   Dim dva As DataView = CType(fa.grdChuaPhanLop.DataSource, DataView)
                                   dva(Enumerable.Range(0, dva.Count).First(Function(k) CInt(dva(k)("ID_sv")) = dung))("Chon") = True
                                   fa.cmdVaoLop.PerformClick()
                                   fa.cmdClose.PerformClick()
                               End Sub
                frm.cmdAdd.PerformClick()
            End Using
            dv = CType(frm.grdDanhSachSinhVien.DataSource, DataView)
            Assert.Equal({"Hoàng Văn Em", "Phạm Thị Dung", "Trần Thị Bình"}, dv.Cast(Of DataRowView).Select(Function(r) r("Ho_ten").ToString).OrderBy(Function(x) x).ToArray())

            ' A faculty node lists several classes ("3,1"): that is no class to add to.
            Chon_nut(frm.trvLop, "H1" & d.Tag, "K1" & d.Tag)
            Assert.Contains(",", frm.trvLop.ID_lop_list)
            Using box As New MsgBoxCloser()
                Dim them As Boolean = True
                box.OnDialog = Sub(f)
                                   them = CType(f, frmDanhsach_lop_add).cmdThem.Enabled
                                   CType(f, frmDanhsach_lop_add).cmdClose.PerformClick()
                               End Sub
                frm.cmdAdd.PerformClick()
                Assert.False(them)
            End Using
        End Using
    End Sub
End Class
