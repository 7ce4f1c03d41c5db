Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

''' <summary>
''' Per-credit rates of single courses (frmMain 547), in the manner of frmDMMucHocPhiTinChi: list the courses
''' of a term, year, round, programme and fee category, type the rates, save (a blank rate deletes the
''' stored one), copy the term's rates to the next term.
''' </summary>
Public Class frmDMMucHocPhiTinChiHocPhan
    Inherits Form

    Friend WithEvents ToolStrip As New ToolStrip With {.Dock = DockStyle.Top, .GripStyle = ToolStripGripStyle.Hidden}
    Friend WithEvents cmdSave As New ToolStripButton("Lưu")
    Friend WithEvents cmdCopy As New ToolStripButton("Sao chép")
    Friend WithEvents cmdClose As New ToolStripButton("Đóng")
    Friend WithEvents cmbHoc_ky As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
    Friend WithEvents cmbNam_hoc As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 90}
    Friend WithEvents cmbDot As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 50}
    Friend WithEvents cmbID_he As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
    Friend WithEvents cmbDoi_tuong_hoc_phi As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 200}
    Friend WithEvents grdDonGiaHocPhan As New DataGridView With {.Dock = DockStyle.Fill, .AutoGenerateColumns = False}
    Private Loader As Boolean

    Public Sub New()
        Name = "frmDMMucHocPhiTinChiHocPhan"
        Text = "Mức học phí tín chỉ theo học phần"
        ClientSize = New Size(900, 560)
        ToolStrip.Items.AddRange({cmdSave, cmdCopy, cmdClose})
        Dim pnl As New FlowLayoutPanel With {.Dock = DockStyle.Top, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .Padding = New Padding(6)}
        For Each p As Object() In {New Object() {"Học kỳ", cmbHoc_ky}, New Object() {"Năm học", cmbNam_hoc}, New Object() {"Đợt", cmbDot}, New Object() {"Hệ", cmbID_he}, New Object() {"Đối tượng học phí", cmbDoi_tuong_hoc_phi}}
            pnl.Controls.Add(New Label With {.Text = CStr(p(0)), .AutoSize = True, .Margin = New Padding(3, 6, 3, 3)})
            pnl.Controls.Add(CType(p(1), Control))
        Next
        For i As Integer = 1 To 20
            cmbDot.Items.Add(i.ToString())
        Next
        For Each c As String() In {New String() {"Ky_hieu", "Ký hiệu"}, New String() {"Ten_mon", "Tên học phần"}, New String() {"So_tin_chi", "Số tín chỉ"}, New String() {"So_tien", "Số tiền"}, New String() {"So_tien_thuc_hanh", "Số tiền thực hành"}}
            Dim col As New DataGridViewTextBoxColumn With {.Name = c(0), .DataPropertyName = c(0), .HeaderText = c(1), .Width = If(c(0) = "Ten_mon", 280, 110)}
            col.ReadOnly = Not c(0).StartsWith("So_tien")
            If col.ReadOnly = False Then col.DefaultCellStyle.Format = "N0"
            grdDonGiaHocPhan.Columns.Add(col)
        Next
        Controls.Add(grdDonGiaHocPhan)
        Controls.Add(pnl)
        Controls.Add(ToolStrip)
    End Sub

    Private Sub frmDMMucHocPhiTinChiHocPhan_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            cmbDot.SelectedIndex = 0
            FillCombo(cmbID_he, New MucHocPhiTinChiHocPhan_BLL().Load_DanhMucHeDaoTao_List(), "ID_he", "Ten_he")
            FillCombo(cmbDoi_tuong_hoc_phi, New DanhSachDoiTuongHocPhi_BLL().Load_DanhMucDoiTuongHocPhi_List())
            SetUpDataGridView(grdDonGiaHocPhan)
            SetQuyenTruyCap(cmdSave, cmdCopy, Nothing, Nothing)
            Loader = True
            Load_DonGia_HocPhan()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmDMMucHocPhiTinChiHocPhan_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Dim br As Brush = New Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Width, Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(br, 0, 0, Width, Height)
        br.Dispose()
    End Sub

    Private Function Da_chon() As Boolean
        Return cmbHoc_ky.SelectedIndex >= 0 AndAlso cmbNam_hoc.Text <> "" AndAlso cmbDot.SelectedIndex >= 0 AndAlso cmbID_he.SelectedIndex >= 0 AndAlso cmbDoi_tuong_hoc_phi.SelectedIndex >= 0
    End Function

    Private Sub Load_DonGia_HocPhan()
        If Not Da_chon() Then
            grdDonGiaHocPhan.DataSource = Nothing
            Exit Sub
        End If
        grdDonGiaHocPhan.DataSource = New MucHocPhiTinChiHocPhan_BLL().Load_MucHocPhiTinChiHocPhan_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1,
            cmbID_he.SelectedValue, cmbDoi_tuong_hoc_phi.SelectedValue).DefaultView
    End Sub

    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged,
            cmbDot.SelectedIndexChanged, cmbID_he.SelectedIndexChanged, cmbDoi_tuong_hoc_phi.SelectedIndexChanged
        Try
            If Loader Then Load_DonGia_HocPhan()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdSave.Click
        Try
            If Not Da_chon() OrElse grdDonGiaHocPhan.DataSource Is Nothing Then
                Thongbao("Bạn phải chọn học kỳ, năm học, đợt, hệ đào tạo, đối tượng học phí !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            grdDonGiaHocPhan.EndEdit()
            Dim bll As New MucHocPhiTinChiHocPhan_BLL
            Dim hk As Integer = cmbHoc_ky.SelectedValue, nh As String = cmbNam_hoc.Text, dot As Integer = cmbDot.SelectedIndex + 1
            Dim he As Integer = cmbID_he.SelectedValue, dt As Integer = cmbDoi_tuong_hoc_phi.SelectedValue
            Dim noidung As String = "Cập nhật đơn giá tín chỉ học phần hệ " & cmbID_he.Text & ", đối tượng " & cmbDoi_tuong_hoc_phi.Text & ", học kỳ " & hk & " năm học " & nh & ", gồm: "
            For Each r As DataRowView In CType(grdDonGiaHocPhan.DataSource, DataView)
                Dim mon As Integer = r("ID_mon")
                If r("So_tien").ToString <> "" Then
                    Dim o As New MucHocPhiTinChiHocPhan With {.Hoc_ky = hk, .Nam_hoc = nh, .Dot = dot, .ID_he = he, .ID_doi_tuong_hoc_phi = dt, .ID_mon = mon, .So_tien = r("So_tien")}
                    If r("So_tien_thuc_hanh").ToString <> "" Then o.So_tien_thuc_hanh = r("So_tien_thuc_hanh")
                    If bll.CheckExist_svMucHocPhiTinChiHocPhan(hk, nh, he, dot, dt, mon) Then
                        bll.Update_MucHocPhiTinChiHocPhan(o, hk, nh, he, dot, dt, mon)
                    Else
                        bll.Insert_MucHocPhiTinChiHocPhan(o)
                    End If
                    noidung &= r("Ky_hieu").ToString & ", "
                ElseIf bll.CheckExist_svMucHocPhiTinChiHocPhan(hk, nh, he, dot, dt, mon) Then
                    bll.Delete_MucHocPhiTinChiHocPhan(hk, nh, he, dot, dt, mon)
                End If
            Next
            SaveLog(LoaiSuKien.Them, noidung)
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Semester 1 copies to semester 2 of the same year; another semester to semester 1 of the next year (and, if wished, to semester 3 of its own year, unless it is 3).</summary>
    Private Sub cmdCopy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCopy.Click
        Try
            If cmbHoc_ky.SelectedIndex < 0 OrElse cmbNam_hoc.Text = "" Then
                Thongbao("Bạn phải chọn học kỳ, năm học để sao chép !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim hk As Integer = cmbHoc_ky.SelectedValue, nh As String = cmbNam_hoc.Text
            Dim dich As New List(Of KeyValuePair(Of Integer, String))
            If hk = 1 Then
                dich.Add(New KeyValuePair(Of Integer, String)(2, nh))
            Else
                Dim y As Integer = CInt(nh.Substring(0, 4))
                dich.Add(New KeyValuePair(Of Integer, String)(1, (y + 1) & "-" & (y + 2)))
                If hk = 2 AndAlso Thongbao("Bạn có sao chép sang học kỳ 3 không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                    dich.Add(New KeyValuePair(Of Integer, String)(3, nh))
                End If
            End If
            Dim bll As New MucHocPhiTinChiHocPhan_BLL
            For Each d As KeyValuePair(Of Integer, String) In dich
                bll.Coppy_MucHocPhiTinChiHocPhan(hk, nh, d.Key, d.Value)
                SaveLog(LoaiSuKien.Them, "Sao chép đơn giá tín chỉ học phần từ học kỳ " & hk & " năm học " & nh & " sang học kỳ " & d.Key & " năm học " & d.Value)
                Thongbao("Đã sao chép đơn giá học phần sang kỳ " & d.Key & " năm học " & d.Value & " thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
