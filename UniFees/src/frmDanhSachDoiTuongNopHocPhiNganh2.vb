Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary

''' <summary>
''' Fee category of the second major per term (frmMain Case 5214), the job of frmDanhSachDoiTuongNopHocPhi
''' for second-major students: those of the classes of the training programmes chosen in HeKhoaKhoaNganh2.
''' Left, the students with no second-major category for the term; right, those with one (filtered by the
''' chosen category). The category is the record's ID_doi_tuong_hoc_phi_nganh2 (the _Nganh2 members of
''' DanhSachDoiTuongHocPhi_BLL); the first major's category is left as it is. Built in code, plain.
''' </summary>
Public Class frmDanhSachDoiTuongNopHocPhiNganh2
    Inherits Form
    Private Loader As Boolean = False
    Friend WithEvents HeKhoaKhoaNganh21 As New HeKhoaKhoaNganh2
    Friend WithEvents cmbHoc_ky, cmbNam_hoc, cmbDoi_tuong_hoc_phi As ComboBox
    Friend WithEvents grdDanhSachSinhVien, grdViewDanhSachDoiTuongHP As DataGridView
    Friend WithEvents cmdList, cmdAdd, cmdRemove, cmdExcel, cmdClose As ToolStripButton
    Friend txtSo_sv, txtSo_sv_dt_hp As Label

    Public Sub New()
        Name = "frmDanhSachDoiTuongNopHocPhiNganh2"
        Text = "Danh sách đối tượng nộp học phí ngành 2"
        ClientSize = New Size(1120, 640)
        KeyPreview = True
        Dim ts As New ToolStrip
        cmdList = New ToolStripButton("Liệt kê") : cmdAdd = New ToolStripButton("Gán đối tượng")
        cmdRemove = New ToolStripButton("Bỏ đối tượng") : cmdExcel = New ToolStripButton("Xuất Excel")
        cmdClose = New ToolStripButton("Đóng")
        ts.Items.AddRange({cmdList, cmdAdd, cmdRemove, cmdExcel, cmdClose})
        cmbHoc_ky = Combo("Học kỳ:", 8, 70)
        cmbNam_hoc = Combo("Năm học:", 150, 100)
        cmbDoi_tuong_hoc_phi = Combo("Đối tượng học phí:", 330, 280)
        HeKhoaKhoaNganh21.Location = New Point(8, 58)
        grdViewDanhSachDoiTuongHP = Luoi(94, 250, True)
        txtSo_sv_dt_hp = Dem("Số SV đã có đối tượng:", 348)
        grdDanhSachSinhVien = Luoi(372, 240, False)
        txtSo_sv = Dem("Số SV chưa có đối tượng:", 616)
        Controls.AddRange({HeKhoaKhoaNganh21, ts})
    End Sub

    Private Function Combo(ByVal text As String, ByVal x As Integer, ByVal width As Integer) As ComboBox
        Dim lbl As New Label With {.Text = text, .AutoSize = True, .Location = New Point(x, 34)}
        Controls.Add(lbl)
        Dim cmb As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(x + lbl.PreferredWidth + 2, 31), .Width = width}
        Controls.Add(cmb)
        Return cmb
    End Function

    ''' <summary>A student grid with its designer-like columns; the right one also shows the category.</summary>
    Private Function Luoi(ByVal y As Integer, ByVal height As Integer, ByVal doi_tuong As Boolean) As DataGridView
        Dim grd As New DataGridView With {.Location = New Point(8, y), .Size = New Size(1104, height)}
        grd.Columns.Add(New DataGridViewCheckBoxColumn With {.DataPropertyName = "Chon", .HeaderText = "Chọn", .Name = "Chon", .TrueValue = "1", .FalseValue = "0", .Width = 45})
        For Each c In {({"Ma_sv", "Mã SV"}), ({"Ho_ten", "Họ và tên"}), ({"Ngay_sinh", "Ngày sinh"}), ({"Gioi_tinh", "Giới tính"}), ({"Ten_lop", "Lớp"})}
            grd.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = c(0), .HeaderText = c(1), .Name = c(0), .ReadOnly = True})
        Next
        grd.Columns("Ngay_sinh").DefaultCellStyle.Format = "dd/MM/yyyy"
        grd.Columns("Ho_ten").Width = 200
        If doi_tuong Then grd.Columns.Add(New DataGridViewTextBoxColumn With {.DataPropertyName = "Ten_doi_tuong_hoc_phi", .HeaderText = "Đối tượng học phí ngành 2", .Name = "Ten_doi_tuong_hoc_phi", .ReadOnly = True, .Width = 220})
        Controls.Add(grd)
        Return grd
    End Function

    Private Function Dem(ByVal text As String, ByVal y As Integer) As Label
        Controls.Add(New Label With {.Text = text, .AutoSize = True, .Location = New Point(8, y)})
        Dim lbl As New Label With {.Text = "0", .AutoSize = True, .Location = New Point(170, y)}
        Controls.Add(lbl)
        Return lbl
    End Function

    Private Sub frmDanhSachDoiTuongNopHocPhiNganh2_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        HeKhoaKhoaNganh21.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        FillCombo(cmbDoi_tuong_hoc_phi, New DanhSachDoiTuongHocPhi_BLL().Load_DanhMucDoiTuongHocPhi_List())
        SetUpDataGridView(grdDanhSachSinhVien)
        SetUpDataGridView(grdViewDanhSachDoiTuongHP)
        SetQuyenTruyCap(Nothing, cmdAdd, cmdRemove, Nothing)
        Loader = True
    End Sub

    Private Sub frmDanhSachDoiTuongNopHocPhiNganh2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>Both lists of the term for the chosen programmes; the category filter is applied again.</summary>
    Private Sub Load_danh_sach()
        Dim bll As New DanhSachDoiTuongHocPhi_BLL
        Dim dsID_dt As String = HeKhoaKhoaNganh21.ID_dt_list
        Dim dv As DataView = bll.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_Nganh2_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, dsID_dt).DefaultView
        grdDanhSachSinhVien.DataSource = dv
        txtSo_sv.Text = dv.Count
        grdViewDanhSachDoiTuongHP.DataSource = bll.Load_DanhSachDoiTuongHocPhi_Nganh2_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, dsID_dt).DefaultView
        cmbDoi_tuong_hoc_phi_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub HeKhoaKhoaNganh21_Selected() Handles HeKhoaKhoaNganh21.HeKhoaKhoaChuyenNganhLop_Selected_
        cmbHoc_ky_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmdList.Click
        Try
            If Loader Then Load_danh_sach()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbDoi_tuong_hoc_phi_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbDoi_tuong_hoc_phi.SelectedIndexChanged
        If Not Loader OrElse grdViewDanhSachDoiTuongHP.DataSource Is Nothing Then Return
        Dim dv As DataView = grdViewDanhSachDoiTuongHP.DataSource
        dv.RowFilter = If(cmbDoi_tuong_hoc_phi.SelectedIndex >= 0, "ID_doi_tuong_hoc_phi=" & CInt(cmbDoi_tuong_hoc_phi.SelectedValue), "")
        txtSo_sv_dt_hp.Text = dv.Count
    End Sub

    ''' <summary>Gives the ticked students of the left list the chosen category for their second major.</summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        Try
            If Not (cmbHoc_ky.SelectedIndex >= 0 AndAlso cmbNam_hoc.Text <> "" AndAlso cmbDoi_tuong_hoc_phi.SelectedIndex >= 0) Then
                Thongbao("Bạn phải chọn học kỳ, năm học, đối tượng học phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Return
            End If
            grdDanhSachSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            Dim sLog As String = "Thêm đối tượng học phí ngành 2 học kỳ " & cmbHoc_ky.SelectedValue.ToString & " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "
            For Each r As DataRowView In CType(grdDanhSachSinhVien.DataSource, DataView)
                If CInt(r("Chon")) = 0 Then Continue For
                Dim obj As New GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi With {.ID_sv = r("ID_sv"), .ID_lop = If(IsDBNull(r("ID_lop")), 0, r("ID_lop")), .Hoc_ky = cmbHoc_ky.SelectedValue, .Nam_hoc = cmbNam_hoc.Text}
                ' A new record has no first-major category (0) until frmDanhSachDoiTuongNopHocPhi gives one.
                If Not bll.CheckExist_svDanhSachDoiTuongHocPhi(obj.ID_sv, obj.Hoc_ky, obj.Nam_hoc) Then bll.Insert_DanhSachDoiTuongHocPhi(obj)
                obj.ID_doi_tuong_hoc_phi = cmbDoi_tuong_hoc_phi.SelectedValue
                bll.Update_DanhSachDoiTuongHocPhi_Nganh2(obj, obj.ID_sv, obj.Hoc_ky, obj.Nam_hoc)
                sLog &= r("Ma_sv").ToString & "; "
            Next
            SaveLog(LoaiSuKien.Them, sLog)
            Load_danh_sach()
            Thongbao("Đã thêm danh sách đối tượng học phí ngành 2 thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Clears the second-major category of the ticked students of the right list.</summary>
    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemove.Click
        Try
            If grdViewDanhSachDoiTuongHP.DataSource Is Nothing Then Return
            grdViewDanhSachDoiTuongHP.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim bll As New DanhSachDoiTuongHocPhi_BLL
            Dim sLog As String = "Xóa đối tượng học phí ngành 2 học kỳ " & cmbHoc_ky.SelectedValue.ToString & " năm học " & cmbNam_hoc.Text & " gồm những sinh viên sau: "
            For Each r As DataRowView In CType(grdViewDanhSachDoiTuongHP.DataSource, DataView)
                If CInt(r("Chon")) = 0 Then Continue For
                Dim obj As New GarviLin.Entity.Entity.DanhSachDoiTuongHocPhi With {.ID_lop = If(IsDBNull(r("ID_lop")), 0, r("ID_lop"))}
                bll.Update_DanhSachDoiTuongHocPhi_Nganh2(obj, r("ID_sv"), cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
                sLog &= r("Ma_sv").ToString & "; "
            Next
            SaveLog(LoaiSuKien.Xoa, sLog)
            Load_danh_sach()
            Thongbao("Đã xóa danh sách đối tượng học phí ngành 2 thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcel.Click
        Try
            If grdViewDanhSachDoiTuongHP.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Call New ExportToExcel().ExportFromDataGridViewToExcel(grdViewDanhSachDoiTuongHP, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
