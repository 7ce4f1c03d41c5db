' Maintains per-credit tuition rates for one semester, academic year, batch and training system,
' each picked from a combo box. The form loads the matching rows into a grid, narrows them in
' place with a row filter built from the filter controls, and saves the grid back row by row as an
' update or an insert. It can also copy a semester's rates to the next semester. Three system
' parameters read at load time choose the query and which columns and controls are shown. The
' Loader flag keeps the change handlers idle until loading has finished.
Imports GarviLin.Entity.Entity
Imports GarviLin.BLL.Business

Public Class frmDMMucHocPhiTinChi
    ''' <summary>
    ''' Loader stays False until the Load handler completes. The other three flags mirror system
    ''' parameters and pick which query runs and which columns stay visible.
    ''' </summary>
    Dim Loader, Hoc_phi_Khoa_hoc, Hoc_phi_Ngoai_gio, Hoc_phi_Bu_kinh_phi As Boolean
    ''' <summary>
    ''' All three feature flags start off and are only switched on by the Load handler when the
    ''' matching parameter reads "1".
    ''' </summary>
    Public Sub New()
        Hoc_phi_Khoa_hoc = False
        Hoc_phi_Ngoai_gio = False
        Hoc_phi_Bu_kinh_phi = False
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' Fetches the rate rows for the four selected values and binds them as a DataView. The batch
    ''' number sent is index plus one, so the first batch entry is batch 1.
    ''' </summary>
    Private Sub Load_DonGia_TinChi()
        Try
            Dim ngamocapbll As New GarviLin.BLL.Business.MucHocPhiTinChi_BLL
            Dim dv As DataView
            ' The plain list is used only when both course-year and out-of-hours pricing are off.
            ' Otherwise the course-year query runs, and it is told whether out-of-hours rows are
            ' wanted.
            If Hoc_phi_Khoa_hoc = False And Hoc_phi_Ngoai_gio = False Then
                dv = ngamocapbll.Load_MucHocPhiTinChi_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbID_he.SelectedValue).DefaultView
                dv.Sort = "Ten_doi_tuong_hoc_phi, Nganh2, Hoc_lai"
            Else
                dv = ngamocapbll.Load_MucHocPhiTinChi_KhoaHoc_List(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbID_he.SelectedValue, Hoc_phi_Ngoai_gio).DefaultView
                ' Higher Khoa_hoc values sort first within each fee group.
                dv.Sort = "Ten_doi_tuong_hoc_phi, Khoa_hoc DESC, Nganh2, Hoc_lai, Ngoai_gio"
            End If

            ' The grid must hold a DataView, because the filter and save handlers cast DataSource
            ' back to one.
            Me.grdDonGiaTinChi.DataSource = dv
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Load_danh_muc_he_dao_tao()
        Dim hedaotao_bll As New GarviLin.BLL.Business.MucHocPhiTinChi_BLL
        Dim dt As DataTable
        ' The training-system list comes from the same business class as the rates. The first
        ' entry is preselected so the initial grid load has a value.
        dt = hedaotao_bll.Load_DanhMucHeDaoTao_List
        FillCombo(Me.cmbID_he, dt.DefaultView, "ID_he", "Ten_he")
        If cmbID_he.Items.Count > 0 Then Me.cmbID_he.SelectedIndex = 0
    End Sub
    Private Sub Load_danh_muc_doi_tuong_hoc_phi()
        Dim doituonghocphibll As New GarviLin.BLL.Business.DanhSachDoiTuongHocPhi_BLL
        Dim dt As DataTable
        dt = doituonghocphibll.Load_DanhMucDoiTuongHocPhi_List
        FillCombo(Me.cmbDoi_tuong_hoc_phi, dt)
    End Sub
    Private Sub frmDMMucHocPhiTinChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Dim ThamSoHeThong_bll As New GarviLin.BLL.Business.ThamSoHeThong_BLL
            ' Only the exact value "1" enables a feature. Any other value leaves its flag False.
            If ThamSoHeThong_bll.Doc_tham_so("Hoc_phi_Khoa_hoc") = "1" Then Hoc_phi_Khoa_hoc = True
            If ThamSoHeThong_bll.Doc_tham_so("Hoc_phi_Bu_kinh_phi") = "1" Then Hoc_phi_Bu_kinh_phi = True
            If ThamSoHeThong_bll.Doc_tham_so("Hoc_phi_Ngoai_gio") = "1" Then Hoc_phi_Ngoai_gio = True

            Add_Hocky(Me.cmbHoc_ky)
            Add_Namhoc(Me.cmbNam_hoc)
            ' Index 0 stands for batch 1, because batches are numbered index plus one everywhere
            ' on this form.
            Me.cmbDot.SelectedIndex = 0
            Load_danh_muc_he_dao_tao()
            Load_danh_muc_doi_tuong_hoc_phi()
            SetUpDataGridView(Me.grdDonGiaTinChi)

            SetQuyenTruyCap(Me.cmdSave, Nothing, Nothing, Nothing)

            ' Features that are off have their grid columns and entry controls hidden, looked up
            ' by column name.
            If Hoc_phi_Khoa_hoc = False Then
                grdDonGiaTinChi.Columns("Khoa_hoc").Visible = False
                lblKhoa_hoc.Visible = False
                txtKhoa_hoc.Visible = False
            End If
            If Hoc_phi_Bu_kinh_phi = False Then
                grdDonGiaTinChi.Columns("Bu_kinh_phi").Visible = False
            End If
            If Hoc_phi_Ngoai_gio = False Then
                grdDonGiaTinChi.Columns("Ngoai_gio").Visible = False
                chkNgoai_gio.Visible = False
            End If

            ' The grid is loaded only when all four selectors have a value.
            If cmbHoc_ky.SelectedIndex >= 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbID_he.SelectedIndex >= 0 Then
                Load_DonGia_TinChi()
            End If
            ' Set last, so SelectedIndexChanged events raised while the combos were filled above
            ' do not trigger reloads or filters.
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Shows the form without blocking, then applies the caller's selection. The batch number maps
    ''' to an index, so Dot 2 selects index 1. The final explicit load makes the grid match these
    ''' values even if no selector actually changed.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_he As Integer)
        Try
            Me.Show()
            Me.cmbHoc_ky.SelectedValue = Hoc_ky
            Me.cmbNam_hoc.Text = Nam_hoc
            Me.cmbDot.SelectedIndex = Dot - 1

            Me.cmbID_he.SelectedValue = ID_he
            Load_DonGia_TinChi()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub frmDMMucHocPhiTinChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rectBg As New Rectangle(0, 0, Me.Width, Me.Height)
        ' Fills the form with a vertical gradient, angle 90 degrees, from gBgColor1 at the top to
        ' gBgColor2 at the bottom. The brush is disposed after each paint.
        Dim brush As Brush = New Drawing2D.LinearGradientBrush(rectBg, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)
        brush.Dispose()
    End Sub

    Private Sub frmDMMucHocPhiTinChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The whole form is handed to HandleCombo_Delkey whenever Delete is pressed.
            HandleCombo_Delkey(Me)
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all four selectors. A reload replaces the DataView, which loses the
    ''' previous RowFilter, so the filter handler is called directly to reapply the current filter
    ''' controls.
    ''' </summary>
    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbID_he.SelectedIndexChanged, cmbDot.SelectedIndexChanged
        Try
            If Loader = True Then
                If cmbHoc_ky.SelectedIndex >= 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbID_he.SelectedIndex >= 0 Then
                    Load_DonGia_TinChi()
                    cmbDoi_tuong_hoc_phi_SelectedIndexChanged(Nothing, Nothing)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the RowFilter of the bound view from every filter control. It runs on any change to
    ''' those controls and is also called directly with Nothing arguments.
    ''' </summary>
    Private Sub cmbDoi_tuong_hoc_phi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDoi_tuong_hoc_phi.SelectedIndexChanged, chkNganh2.CheckedChanged, chkHoc_lai.CheckedChanged, chkMien_giam.CheckedChanged, chkNgoai_gio.CheckedChanged, txtKhoa_hoc.TextChanged
        Try
            If Loader = True And Me.grdDonGiaTinChi.DataSource Is Nothing = False Then

                Dim dv As DataView = Me.grdDonGiaTinChi.DataSource
                '------------------------------------------
                Dim strFilter As String = "1=1"
                If cmbDoi_tuong_hoc_phi.SelectedIndex >= 0 Then
                    strFilter = strFilter & " AND ID_doi_tuong_hoc_phi=" & cmbDoi_tuong_hoc_phi.SelectedValue.ToString
                End If
                ' An unchecked box adds no condition, so rows with either value stay visible, not
                ' only rows with 0.
                If chkNganh2.Checked = True Then
                    strFilter = strFilter & " AND Nganh2=1"
                End If
                If chkHoc_lai.Checked = True Then
                    strFilter = strFilter & " AND Hoc_lai=1"
                End If
                If chkMien_giam.Checked = True Then
                    strFilter = strFilter & " AND Mien_giam=1"
                End If
                If chkNgoai_gio.Checked = True Then
                    strFilter = strFilter & " AND Ngoai_gio=1"
                End If
                ' Non-numeric text in the course-year box is ignored rather than put into the
                ' filter.
                If txtKhoa_hoc.Text <> "" AndAlso IsNumeric(txtKhoa_hoc.Text) Then
                    strFilter = strFilter & " AND Khoa_hoc=" & txtKhoa_hoc.Text
                End If
                dv.RowFilter = strFilter
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Saves only the rows visible through the current RowFilter, since dv.Count counts the
    ''' filtered view. Rows with an empty So_tien are skipped.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' Unlike the load checks, this requires the semester value to be greater than zero,
            ' not just selected.
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbID_he.SelectedIndex >= 0 Then
                Me.Cursor = Cursors.WaitCursor

                Dim mucHocPhiTinChi_bll As New MucHocPhiTinChi_BLL
                Dim dv As DataView = Me.grdDonGiaTinChi.DataSource
                Dim noidung As String = "Cập nhật đơn giá tín chỉ học hệ " & cmbID_he.Text & ", năm học " & cmbNam_hoc.Text & ", gồm các đối tượng học phí: "
                For i As Integer = 0 To dv.Count - 1
                    If dv(i).Item("So_tien").ToString <> "" Then
                        Dim mucHocPhiTinChi As New MucHocPhiTinChi
                        mucHocPhiTinChi.ID_doi_tuong_hoc_phi = dv(i).Item("ID_doi_tuong_hoc_phi")
                        mucHocPhiTinChi.Nganh2 = dv(i).Item("Nganh2")
                        mucHocPhiTinChi.Hoc_lai = dv(i).Item("Hoc_lai")
                        ' The optional columns exist only when the query that produced the view
                        ' returns them, so each one is checked before it is read.
                        If dv.Table.Columns.Contains("Ngoai_gio") Then mucHocPhiTinChi.Ngoai_gio = dv(i).Item("Ngoai_gio")
                        If dv.Table.Columns.Contains("Khoa_hoc") Then
                            If dv(i).Item("Khoa_hoc").ToString <> "" Then mucHocPhiTinChi.Khoa_hoc = dv(i).Item("Khoa_hoc")
                        End If
                        mucHocPhiTinChi.Mien_giam = dv(i).Item("Mien_giam")
                        mucHocPhiTinChi.Tinh_chat = dv(i).Item("Tinh_chat").ToString
                        If dv(i).Item("So_tien").ToString <> "" Then mucHocPhiTinChi.So_tien = dv(i).Item("So_tien")
                        If dv(i).Item("So_tien_thuc_hanh").ToString <> "" Then mucHocPhiTinChi.So_tien_thuc_hanh = dv(i).Item("So_tien_thuc_hanh")
                        If dv.Table.Columns.Contains("Bu_kinh_phi") Then
                            If dv(i).Item("Bu_kinh_phi").ToString <> "" Then mucHocPhiTinChi.Bu_kinh_phi = dv(i).Item("Bu_kinh_phi")
                        End If
                        '------------------------------------------------
                        mucHocPhiTinChi.Hoc_ky = cmbHoc_ky.SelectedValue
                        ' The header values come from the selectors, not from the row, so every
                        ' saved row takes the current semester, year, batch and training system.
                        mucHocPhiTinChi.Nam_hoc = cmbNam_hoc.Text
                        mucHocPhiTinChi.Dot = cmbDot.SelectedIndex + 1
                        mucHocPhiTinChi.ID_he = cmbID_he.SelectedValue
                        '------------------------------------------------
                        If mucHocPhiTinChi_bll.CheckExist_svMucHocPhiTinChi(mucHocPhiTinChi.Hoc_ky, mucHocPhiTinChi.Nam_hoc, mucHocPhiTinChi.ID_he, mucHocPhiTinChi.Dot, mucHocPhiTinChi.ID_doi_tuong_hoc_phi, mucHocPhiTinChi.Nganh2, mucHocPhiTinChi.Hoc_lai, mucHocPhiTinChi.Ngoai_gio, mucHocPhiTinChi.Khoa_hoc) = True Then
                            mucHocPhiTinChi_bll.Update_MucHocPhiTinChi(mucHocPhiTinChi, mucHocPhiTinChi.Hoc_ky, mucHocPhiTinChi.Nam_hoc, mucHocPhiTinChi.ID_he, mucHocPhiTinChi.Dot, mucHocPhiTinChi.ID_doi_tuong_hoc_phi, mucHocPhiTinChi.Nganh2, mucHocPhiTinChi.Hoc_lai, mucHocPhiTinChi.Ngoai_gio, mucHocPhiTinChi.Khoa_hoc)
                        Else
                            mucHocPhiTinChi_bll.Insert_MucHocPhiTinChi(mucHocPhiTinChi)
                        End If

                        ' Each saved fee group's name is appended with a trailing ", " for the log
                        ' entry.
                        noidung = noidung & dv(i).Item("Ten_doi_tuong_hoc_phi").ToString & ", "
                    End If
                Next
                ' A single log entry is written after the loop, covering all saved rows.
                SaveLog(LoaiSuKien.Them, noidung)
                Me.Cursor = Cursors.Default
                Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học, đợt, hệ đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            ' If a row fails, rows already written earlier in the loop are not undone here. Only
            ' the cursor is reset and the error message shown.
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    ''' <summary>
    ''' Semester 1 copies to semester 2 of the same year. Any other semester copies to semester 1 of
    ''' the following year. From semester 2 the user may also copy to semester 3 of the same year.
    ''' </summary>
    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click

        Try
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" Then
                Dim mucHocPhiTinChi_bll As New MucHocPhiTinChi_BLL
                Dim hoc_ky2, hoc_ky3 As Integer
                Dim hoc_ky As Object
                Dim nam_hoc2, nam_hoc3 As String
                Dim nam_hoc As Object
                hoc_ky = cmbHoc_ky.SelectedValue
                nam_hoc = cmbNam_hoc.Text
                hoc_ky3 = 0 : nam_hoc3 = ""
                If hoc_ky = 1 Then
                    hoc_ky2 = 2
                    nam_hoc2 = nam_hoc
                Else
                    hoc_ky2 = 1
                    ' Parses the first four characters of the year text as N and builds "N+1-N+2".
                    ' This expects the year text to begin with a four-digit number.
                    nam_hoc2 = CInt(Mid(nam_hoc, 1, 4)) + 1 & "-" & CInt(Mid(nam_hoc, 1, 4)) + 2

                    ' Only from semester 2: semester 3 would be copied onto itself.
                    If hoc_ky = 2 AndAlso Thongbao("Bạn có sao chép sang học kỳ 3 không?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                        hoc_ky3 = 3
                        nam_hoc3 = nam_hoc
                    End If

                End If
                ' The main copy always runs, and its log and success message come first. The
                ' optional semester-3 copy follows with its own message but no log entry.
                mucHocPhiTinChi_bll.Coppy_MucHocPhiTinChi(hoc_ky, nam_hoc, hoc_ky2, nam_hoc2)
                '-----------------------------------------
                Dim noidung As String = "Sao chép đơn giá tín chỉ từ học kỳ " + hoc_ky.ToString + " năm học " + nam_hoc + " sang học kỳ " + hoc_ky2.ToString + " năm học " + nam_hoc2
                SaveLog(LoaiSuKien.Them, noidung)
                '--------------------------------------
                Thongbao("Đã sao chép đơn giá học phí sang kỳ " & hoc_ky2.ToString & " năm hoc " & nam_hoc2 & "thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                If hoc_ky3 = 3 Then
                    mucHocPhiTinChi_bll.Coppy_MucHocPhiTinChi(hoc_ky, nam_hoc, hoc_ky3, nam_hoc3)
                    Thongbao("Đã sao chép đơn giá học phí sang kỳ " & hoc_ky3.ToString & " năm hoc " & nam_hoc3 & "thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học để sao chép !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closes the form without saving.
        Me.Close()
    End Sub
End Class
