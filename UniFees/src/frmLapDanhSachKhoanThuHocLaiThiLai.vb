Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

''' <summary>
''' Fee list for retaken courses and re-exams (Show_form Case 5211): the approved retake / re-exam registrations of the
''' chosen classes and term, priced by a fee item flagged Hoc_lai / Thi_lai (DanhSachKhoanNopNienChe_BLL), and the
''' amounts due saved for that item: per student, the sum of the ticked courses, the course codes as the note.
''' </summary>
Public Class frmLapDanhSachKhoanThuHocLaiThiLai
    Private Loader As Boolean = False

    Private Shared Sub Cot(ByVal grd As DataGridView, ByVal name As String, ByVal header As String, ByVal width As Integer, Optional ByVal format As String = "")
        Dim c As DataGridViewColumn
        If name = "Chon" Then
            c = New DataGridViewCheckBoxColumn With {.TrueValue = 1, .FalseValue = 0}
        Else
            c = New DataGridViewTextBoxColumn With {.ReadOnly = True}
            c.DefaultCellStyle.Format = format
            If format <> "" Then c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
        c.Name = name : c.DataPropertyName = name : c.HeaderText = header : c.Width = width
        grd.Columns.Add(c)
    End Sub

    Private Sub frmLapDanhSachKhoanThuHocLaiThiLai_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            HeKhoaKhoaLop1.Load_HeKhoaKhoa()
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            cmbDot.SelectedIndex = 0
            FillCombo(cmbKhoan_thu, New DanhSachKhoanNopNienChe_BLL().Load_DanhMucLoaiThuChiHocLaiThiLai_List(), "ID_thu_chi", "Ten_thu_chi")
            SetUpDataGridView(grdDangKy)
            SetUpDataGridView(grdKhoanNop)
            Cot(grdDangKy, "Chon", "Chọn", 45)
            Cot(grdDangKy, "Ma_sv", "Mã sv", 90)
            Cot(grdDangKy, "Ho_ten", "Họ tên", 160)
            Cot(grdDangKy, "Ten_lop", "Lớp", 90)
            Cot(grdDangKy, "Ky_hieu", "Ký hiệu", 80)
            Cot(grdDangKy, "Ten_mon", "Tên môn", 150)
            Cot(grdDangKy, "So_tin_chi", "Số TC", 50, "N1")
            Cot(grdDangKy, "So_tien", "Số tiền", 90, "N0")
            Cot(grdKhoanNop, "Chon", "Chọn", 45)
            Cot(grdKhoanNop, "Ma_sv", "Mã sv", 90)
            Cot(grdKhoanNop, "Ho_ten", "Họ tên", 160)
            Cot(grdKhoanNop, "Ten_lop", "Lớp", 90)
            Cot(grdKhoanNop, "So_tien_phai_nop", "Phải nộp", 90, "N0")
            Cot(grdKhoanNop, "So_tien_mien_giam", "Miễn giảm", 80, "N0")
            Cot(grdKhoanNop, "So_tien_con_nop", "Còn nộp", 90, "N0")
            Cot(grdKhoanNop, "Ghi_chu", "Các môn", 150)
            SetQuyenTruyCap(Nothing, cmdAdd, cmdRemove, Nothing)
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmLapDanhSachKhoanThuHocLaiThiLai_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Using br As New Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(br, rect)
        End Using
    End Sub

    Private Sub frmLapDanhSachKhoanThuHocLaiThiLai_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    Private Function DaChon() As Boolean
        Return cmbHoc_ky.SelectedValue > 0 AndAlso cmbNam_hoc.Text <> "" AndAlso cmbDot.SelectedIndex >= 0 AndAlso cmbKhoan_thu.SelectedValue > 0
    End Function

    Private Sub Load_danh_sach()
        Dim bll As New DanhSachKhoanNopNienChe_BLL
        Dim dk As DataView = bll.Load_DangKyHocLaiThiLai_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbKhoan_thu.SelectedValue, HeKhoaKhoaLop1.ID_lop_list).DefaultView
        grdDangKy.DataSource = dk
        txtSo_dk.Text = dk.Count & " môn đăng ký"
        Dim kn As DataView = bll.Load_DanhSachKhoanNopNienChe_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbKhoan_thu.SelectedValue, HeKhoaKhoaLop1.ID_lop_list, 0).DefaultView
        grdKhoanNop.DataSource = kn
        txtSo_sv_nop.Text = kn.Count & " sinh viên"
    End Sub

    Private Sub cmdList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdList.Click, cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbDot.SelectedIndexChanged, cmbKhoan_thu.SelectedIndexChanged
        Try
            If Not Loader Then Exit Sub
            If DaChon() Then
                Load_danh_sach()
            ElseIf sender Is cmdList Then
                Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu học lại, thi lại !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Shared Sub ChonTatCa(ByVal grd As DataGridView, ByVal chon As Boolean)
        Dim dv As DataView = CType(grd.DataSource, DataView)
        If dv Is Nothing Then Exit Sub
        For Each r As DataRowView In dv
            r("Chon") = If(chon, 1, 0)
        Next
    End Sub

    Private Sub chkAllDK_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAllDK.CheckedChanged
        ChonTatCa(grdDangKy, chkAllDK.Checked)
    End Sub

    Private Sub chkAllKN_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAllKN.CheckedChanged
        ChonTatCa(grdKhoanNop, chkAllKN.Checked)
    End Sub

    ''' <summary>Saves, per student, the sum of the ticked courses as the amount due of the item (replacing an earlier one).</summary>
    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdAdd.Click
        Try
            If Not DaChon() Then
                Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu học lại, thi lại !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            grdDangKy.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim dv As DataView = CType(grdDangKy.DataSource, DataView)
            Dim tong As New Dictionary(Of Integer, DanhSachKhoanNopNienChe)
            Dim ma As New List(Of String)
            For Each r As DataRowView In dv
                If Not CBool(r("Chon")) Then Continue For
                Dim ID_sv As Integer = CInt(r("ID_sv"))
                If Not tong.ContainsKey(ID_sv) Then
                    tong(ID_sv) = New DanhSachKhoanNopNienChe With {.ID_sv = ID_sv, .ID_lop = CInt(r("ID_lop")), .Hoc_ky = cmbHoc_ky.SelectedValue,
                        .Nam_hoc = cmbNam_hoc.Text, .Dot = cmbDot.SelectedIndex + 1, .ID_thu_chi = cmbKhoan_thu.SelectedValue}
                    ma.Add(r("Ma_sv").ToString())
                End If
                tong(ID_sv).So_tien += CLng(r("So_tien"))
                tong(ID_sv).Ghi_chu = If(tong(ID_sv).Ghi_chu = "", "", tong(ID_sv).Ghi_chu & ", ") & r("Ky_hieu").ToString()
            Next
            If tong.Count = 0 Then
                Thongbao("Bạn phải chọn các môn học lại, thi lại cần lập khoản nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim bll As New DanhSachKhoanNopNienChe_BLL
            For Each o As DanhSachKhoanNopNienChe In tong.Values
                If bll.CheckExist_svDanhSachKhoanNopNienChe(o.Hoc_ky, o.Nam_hoc, o.Dot, o.ID_sv, o.ID_thu_chi, 0) Then
                    bll.Update_DanhSachKhoanNopNienChe(o, o.Hoc_ky, o.Nam_hoc, o.Dot, o.ID_sv, o.ID_thu_chi, 0)
                Else
                    bll.Insert_DanhSachKhoanNopNienChe(o)
                End If
            Next
            Load_danh_sach()
            SaveLog(LoaiSuKien.Them, "Thêm khoản thu học lại, thi lại " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: " & String.Join(", ", ma))
            Thongbao("Đã thêm danh sách khoản phải nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRemove.Click
        Try
            If Not DaChon() OrElse grdKhoanNop.DataSource Is Nothing Then Exit Sub
            grdKhoanNop.CommitEdit(DataGridViewDataErrorContexts.Commit)
            Dim bll As New DanhSachKhoanNopNienChe_BLL
            Dim ma As New List(Of String)
            For Each r As DataRowView In CType(grdKhoanNop.DataSource, DataView)
                If CBool(r("Chon")) Then
                    bll.Delete_DanhSachKhoanNopNienChe(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, CInt(r("ID_sv")), cmbKhoan_thu.SelectedValue, 0)
                    ma.Add(r("Ma_sv").ToString())
                End If
            Next
            Load_danh_sach()
            SaveLog(LoaiSuKien.Xoa, "Xóa khoản thu học lại, thi lại " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: " & String.Join(", ", ma))
            Thongbao("Đã xóa danh sách khoản nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
