Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.Entity
Imports GarviLin.Entity.Entity
Imports GarviLin.UniLibrary
Imports System.Windows.Forms
Imports C1.C1Report
Imports C1.Win.C1FlexGrid
''' <summary>
''' Form that assigns, removes and reports one fee item per semester, year and installment for
''' students chosen through HeKhoaKhoaLop1.
''' </summary>
Public Class frmLapDanhSachKhoanNopNienChe
    Inherits Form

    Dim Loader As Boolean = False
    ''' <summary>The sixth key part of the amounts due of this screen: 0 = first major.</summary>
    Private Const LOAI As Integer = 0
    Public mID_lops As String = ""
    Dim dtKhoanThu As DataTable
    Dim strUnicode As String = "AÁÀẢẠÃaáàảạãĂẮẰẲẶẴăắằẳặẵÂẤẨẬẪâấầậẫBbCcDdĐđEÉÈẺẼẸeéèẻẽẹÊẾỀỂỄỆêếềểễệFfGgHhIÍÌỈĨỊiíìỉĩịJjKkLlMmNnOÓÒỎÕỌoóòỏõọÔỐỒỔỖỘôốồổỗộƠỚỜỞỠỢơớờởỡợPpQqRrSsTtUÚÙỦŨỤuúùủũụƯỨỪỬỮỰưứừửựVvXxYÝỲỶỸỴyýỳỷỹỵ"
    Private Sub FormatDataViewTungKhoanNop()
        Try
            grdDanhSachKhoanNopSinhVien.Columns.Clear()

            'Chon
            Dim Chon = New DataGridViewCheckBoxColumn
            With Chon
                .Name = "Chon"
                .DataPropertyName = "Chon"
                .HeaderText = "Chọn"
                .Width = 50
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Chon)

            Dim Ma_sv As New DataGridViewTextBoxColumn
            With Ma_sv
                .Name = "Ma_sv"
                .DataPropertyName = "Ma_sv"
                .HeaderText = "Mã sinh viên"
                .Width = 113
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ma_sv)

            Dim Ho_ten As New DataGridViewTextBoxColumn
            With Ho_ten
                .Name = "Ho_ten"
                .DataPropertyName = "Ho_ten"
                .HeaderText = "Họ và tên"
                .Width = 170
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ho_ten)

            Dim Ngay_sinh As New DataGridViewTextBoxColumn
            With Ngay_sinh
                .Name = "Ngay_sinh"
                .DataPropertyName = "Ngay_sinh"
                .HeaderText = "Ngày sinh"
                .Width = 80
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ngay_sinh)

            Dim Gioi_tinh As New DataGridViewTextBoxColumn
            With Gioi_tinh
                .Name = "Gioi_tinh"
                .DataPropertyName = "Gioi_tinh"
                .HeaderText = "Giới tính"
                .Width = 60
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Gioi_tinh)

            Dim Ten_lop As New DataGridViewTextBoxColumn
            With Ten_lop
                .Name = "Ten_lop"
                .DataPropertyName = "Ten_lop"
                .HeaderText = "Tên lớp"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ten_lop)

            Dim So_tien_phai_nop = New DataGridViewTextBoxColumn
            With So_tien_phai_nop
                .Name = "So_tien_phai_nop"
                .DataPropertyName = "So_tien_phai_nop"
                .HeaderText = "Số tiền phải nộp"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(So_tien_phai_nop)

            Dim Phan_tram_mien_giam = New DataGridViewTextBoxColumn
            With Phan_tram_mien_giam
                .Name = "Phan_tram_mien_giam"
                .DataPropertyName = "Phan_tram_mien_giam"
                .HeaderText = "% MG"
                .Width = 50
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Phan_tram_mien_giam)

            Dim So_tien_mien_giam = New DataGridViewTextBoxColumn
            With So_tien_mien_giam
                .Name = "So_tien_mien_giam"
                .DataPropertyName = "So_tien_mien_giam"
                .HeaderText = "Số tiền miễn giảm"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(So_tien_mien_giam)

            Dim So_tien_con_nop = New DataGridViewTextBoxColumn
            With So_tien_con_nop
                .Name = "So_tien_con_nop"
                .DataPropertyName = "So_tien_con_nop"
                .HeaderText = "Số tiền còn nộp"
                .Width = 100
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N0"
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(So_tien_con_nop)

            Dim Ghi_chu = New DataGridViewTextBoxColumn
            With Ghi_chu
                .Name = "Ghi_chu"
                .DataPropertyName = "Ghi_chu"
                .HeaderText = "Ghi chú"
                .Width = 100
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ghi_chu)

            Dim Ngay_cap_nhat = New DataGridViewTextBoxColumn
            With Ngay_cap_nhat
                .Name = "Ngay_cap_nhat"
                .DataPropertyName = "Ngay_cap_nhat"
                .HeaderText = "Ngày cập nhật"
                .Width = 80
                .DefaultCellStyle.NullValue = ""
                .ReadOnly = True
            End With
            grdDanhSachKhoanNopSinhVien.Columns.Add(Ngay_cap_nhat)

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the Hoten_Order key used by the name sort in cmbOrder and restores the default code
    ''' order.
    ''' </summary>
    Private Sub ThemTruongSapXepTheoHoTen()
        Dim mDv = CType(grdDanhSachSinhVien.DataSource, DataView)
        Dim mDv2 = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
        ' Either list may not be loaded yet (no fee item chosen).
        If mDv IsNot Nothing AndAlso mDv.Table.Columns.Contains("Hoten_Order") = False Then
            ' Added without a type, so Hoten_Order is a string column and sorting on it compares
            ' text. The key is built only when the table lacks the column, so a table that already
            ' has it is not recomputed.
            mDv.Table.Columns.Add("Hoten_Order")
            For i As Integer = 0 To mDv.Table.Rows.Count - 1
                mDv.Table.Rows(i)("Hoten_Order") = mdlCommon.ConvertToNumber(strUnicode, mDv.Table.Rows(i)("Ho_ten").ToString())
            Next
        End If
        If mDv2 IsNot Nothing AndAlso mDv2.Table.Columns.Contains("Hoten_Order") = False Then
            mDv2.Table.Columns.Add("Hoten_Order")
            For i As Integer = 0 To mDv2.Table.Rows.Count - 1
                mDv2.Table.Rows(i)("Hoten_Order") = mdlCommon.ConvertToNumber(strUnicode, mDv2.Table.Rows(i)("Ho_ten").ToString())
            Next
        End If
        ' Ends with both views sorted by Ma_sv, whatever cmbOrder currently shows. Both grids must
        ' already be bound to DataViews. This method has no Catch of its own, so errors go to the
        ' caller's.
        ' The order chosen in cmbOrder is kept.
        cmbOrder_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub frmLapDanhSachMienGiam_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        mdlCommon.Add_Hocky(cmbHoc_ky)
        mdlCommon.Add_Namhoc(cmbNam_hoc)
        cmbDot.SelectedIndex = 0
        cmbOrder.SelectedIndex = 0
        cmbHienThi.SelectedIndex = 0
        Load_DanhMucLoaiThuChi_List()
        Load_danh_muc_doi_tuong_hoc_phi()
        mdlCommon.SetUpDataGridView(grdDanhSachSinhVien)
        mdlCommon.SetUpDataGridView(grdDanhSachKhoanNopSinhVien)
        mdlCommon.SetQuyenTruyCap(Nothing, cmdAdd, cmdRemove, Nothing)
        mdlCommon.ThietLapHienThiBaoCao(cmdPrint, Nothing)
        ' Set last, because the SelectedIndex assignments above raise SelectedIndexChanged, and
        ' the data handlers do nothing until this flag is True.
        Loader = True
    End Sub

    Private Sub frmLapDanhSachMienGiam_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim fillbrush As System.Drawing.Brush
        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 runs the gradient from top to bottom, from gBgColor1 to gBgColor2.
        fillbrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90.0!)
        e.Graphics.FillRectangle(fillbrush, 0, 0, Me.Width, Me.Height)
        fillbrush.Dispose()
    End Sub

    Private Sub frmLapDanhSachKhoanNopNienChe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' KeyPreview is on, so Delete reaches the form even when a child control has focus.
        If e.KeyCode = Keys.Delete Then
            mdlCommon.HandleCombo_Delkey(Me)
        End If
    End Sub

#Region "Load du lieu vao cac combobox"
    Private Sub Load_danh_muc_doi_tuong_hoc_phi()
        Dim objBLL = New DanhSachDoiTuongHocPhi_BLL
        Dim objData = objBLL.Load_DanhMucDoiTuongHocPhi_List
        mdlCommon.FillCombo(cmbDoi_tuong_hoc_phi, objData)
        ' No category at open, so every student is listed.
        cmbDoi_tuong_hoc_phi.SelectedIndex = -1
        cmbDoi_tuong_hoc_phi.SelectedIndex = -1
    End Sub

    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim objBLL = New DanhSachKhoanNopNienChe_BLL
            Dim dt = objBLL.Load_DanhMucLoaiThuChi_List
            dt.DefaultView.Sort = "ID_thu_chi"
            ' The sorted DefaultView is bound so that cmbLoai_khoan_thu can later narrow it with a
            ' RowFilter.
            mdlCommon.FillCombo(cmbKhoan_thu, dt.DefaultView, "ID_thu_chi", "Ten_thu_chi")
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the Integer default 0 when the call fails, since the Catch shows the error and falls
    ''' out without a Return.
    ''' </summary>
    Private Function Load_so_tien_khoan_nop(ByVal ID_thu_chi As Integer) As Integer
        Try
            Dim objBLL = New DanhSachKhoanNopNienChe_BLL
            Return objBLL.Load_so_tien_khoan_nop(ID_thu_chi)
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Function

    Private Sub Load_danh_sach_hoc_sinh_chua_xac_dinh_khoan_nop()
        Try
            Dim objBLL = New DanhSachKhoanNopNienChe_BLL
            Dim Hoc_ky = cmbHoc_ky.SelectedValue
            Dim Nam_hoc = cmbNam_hoc.Text
            ' The installment number is the 1-based position in cmbDot: the first entry gives 1,
            ' the fifth gives 5.
            Dim Dot = cmbDot.SelectedIndex + 1
            Dim ID_thu_chi = cmbKhoan_thu.SelectedValue
            Dim dsID_lop = HeKhoaKhoaLop1.ID_lop_list
            Dim dv = objBLL.Load_DanhSachKhoanNopNienCheChuaXacDinh_List(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, dsID_lop).DefaultView
            grdDanhSachSinhVien.DataSource = dv
            txtSo_sv.Text = dv.Count
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Load_danh_sach_hoc_sinh_khoan_nop()
        Try
            Dim objBLL = New DanhSachKhoanNopNienChe_BLL
            Dim Hoc_ky = cmbHoc_ky.SelectedValue
            Dim Nam_hoc = cmbNam_hoc.Text
            Dim Dot = cmbDot.SelectedIndex + 1
            Dim ID_thu_chi = cmbKhoan_thu.SelectedValue
            Dim dsID_lop = HeKhoaKhoaLop1.ID_lop_list
            Dim objData = objBLL.Load_DanhSachKhoanNopNienChe_List(Hoc_ky, Nam_hoc, Dot, ID_thu_chi, dsID_lop, LOAI)
            ' Rebuilds the columns before binding, replacing the designer columns. Their
            ' DataPropertyName values must match the fields returned above.
            FormatDataViewTungKhoanNop()
            grdDanhSachKhoanNopSinhVien.DataSource = objData.DefaultView()
            txtSo_sv_nop.Text = CStr(objData.DefaultView().Count)

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region
#Region "Bat su kien chon hoc sinh"
    Private Sub chkAllSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllSV.CheckedChanged
        Try
            Dim dv As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
            If dv.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                For i As Integer = 0 To dv.Count - 1
                    ' Touches only rows visible through the current RowFilter; hidden rows keep
                    ' their selection.
                    dv(i)("Chon") = chkAllSV.Checked
                Next
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region "Bat su kien chon hoc sinh"

    Private Sub chkAllKT_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAllKT.CheckedChanged
        Try
            Dim dv As DataView = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            If dv.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor
                For i As Integer = 0 To dv.Count - 1
                    ' Same rule as chkAllSV: only rows passing the current filter change.
                    dv(i)("Chon") = chkAllKT.Checked
                Next
                grdDanhSachKhoanNopSinhVien.DataSource = dv
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbOrder_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbOrder.SelectedIndexChanged
        Try
            Dim mDv As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
            Dim mDv2 As DataView = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            If Not mDv Is Nothing Then
                Select Case cmbOrder.SelectedIndex
                    Case 0
                        mDv.Sort = "Ma_sv"
                    Case 1
                        ' Needs Hoten_Order from ThemTruongSapXepTheoHoTen. Sorting on a missing
                        ' column throws and lands in the Catch below.
                        mDv.Sort = "Hoten_order"
                End Select
            End If
            If Not mDv2 Is Nothing Then
                Select Case cmbOrder.SelectedIndex
                    Case 0
                        mDv2.Sort = "Ma_sv"
                    Case 1
                        mDv2.Sort = "Hoten_order"
                End Select
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the name box and two combos, so every change rebuilds the whole filter from all
    ''' three instead of adding to the old one.
    ''' </summary>
    Private Sub txtHo_ten_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged, cmbDoi_tuong_hoc_phi.SelectedIndexChanged, cmbHienThi.SelectedIndexChanged
        Try
            Dim mDv As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
            Dim mDv2 As DataView = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Dim strFilter As String = "1=1"
            ' Single quotes are doubled so the typed text stays inside the quoted literals of the
            ' RowFilter expression.
            Dim strHoTen As String = txtHo_ten.Text.Replace("'", "''")
            If txtHo_ten.Text <> "" Then
                ' Matches either an exact student code or any part of the name.
                strFilter += " and (Ma_sv='" & strHoTen & "' OR Ho_ten like '%" & LikeText(txtHo_ten.Text) & "%')"
            End If
            ' A selected value of 0 or less adds no condition.
            If cmbDoi_tuong_hoc_phi.SelectedValue > 0 Then
                strFilter += " AND ID_doi_tuong_hoc_phi=" & cmbDoi_tuong_hoc_phi.SelectedValue.ToString()
            End If
            If Not mDv Is Nothing Then
                mDv.RowFilter = strFilter
                ' The Dang_hoc condition applies only to the unassigned list; the assigned list
                ' gets just the shared filter.
                If (cmbHienThi.SelectedIndex = 0) Then
                    mDv.RowFilter = mDv.RowFilter + " AND Dang_hoc=1"
                Else
                    mDv.RowFilter = mDv.RowFilter + " AND Dang_hoc=0"
                End If
                txtSo_sv.Text = mDv.Count
            End If
            If Not mDv2 Is Nothing Then
                mDv2.RowFilter = strFilter
                txtSo_sv_nop.Text = mDv2.Count
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbLoai_khoan_thu_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLoai_khoan_thu.SelectedIndexChanged
        Try
            ' Requires cmbKhoan_thu to be bound to a DataView, as Load_DanhMucLoaiThuChi_List sets
            ' up.
            Dim dv As DataView = CType(cmbKhoan_thu.DataSource, DataView)
            Dim strFilter As String = ""
            If cmbLoai_khoan_thu.SelectedIndex = 0 Then
                ' The two choices split the items into those flagged Hoc_phi or Kinh_phi_dt and
                ' those flagged with neither.
                strFilter = "Hoc_phi=1 OR Kinh_phi_dt=1"
            ElseIf cmbLoai_khoan_thu.SelectedIndex = 1 Then
                strFilter = "Hoc_phi=0 AND Kinh_phi_dt=0"
            End If
            dv.RowFilter = strFilter
            ' Clearing the choice raises cmbKhoan_thu.SelectedIndexChanged. With no item chosen,
            ' that handler skips the assigned list.
            cmbKhoan_thu.SelectedIndex = -1
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbHoc_ky_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHoc_ky.SelectedIndexChanged, cmbNam_hoc.SelectedIndexChanged, cmbKhoan_thu.SelectedIndexChanged, cmbDot.SelectedIndexChanged
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                ' When the lookup fails, Load_so_tien_khoan_nop returns 0, and "###,####" renders
                ' 0 as an empty string, which cmdAdd then rejects. A value of 1500000 shows as
                ' 1,500,000 using the current culture's group separator.
                txtSo_tien.Text = Load_so_tien_khoan_nop(cmbKhoan_thu.SelectedValue).ToString("###,####")
                ' The assigned list loads only when an item is chosen; the unassigned list always
                ' reloads.
                If cmbKhoan_thu.SelectedIndex >= 0 Then
                    Load_danh_sach_hoc_sinh_khoan_nop()
                Else
                    grdDanhSachKhoanNopSinhVien.DataSource = Nothing
                    txtSo_sv_nop.Text = "0"
                End If
                Load_danh_sach_hoc_sinh_chua_xac_dinh_khoan_nop()
                ' The name, fee-group and studying filters are applied again to the new lists.
                txtHo_ten_TextChanged(Nothing, Nothing)
                ThemTruongSapXepTheoHoTen()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            If Loader = True Then
                Me.Cursor = Cursors.WaitCursor
                Load_danh_sach_hoc_sinh_khoan_nop()
                Load_danh_sach_hoc_sinh_chua_xac_dinh_khoan_nop()
                ' Views from the reload carry no RowFilter, so the current filter is reapplied
                ' before the name key is added.
                txtHo_ten_TextChanged(Nothing, Nothing)
                ThemTruongSapXepTheoHoTen()
                Me.Cursor = Cursors.Default
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            ' Attempt to save changes.
            If (cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbKhoan_thu.SelectedValue > 0) Then
                ' The text must be non-empty, numeric and nonzero. IsNumeric and CInt accept the
                ' group separators that the formatted amount carries.
                If (txtSo_tien.Text <> "" AndAlso IsNumeric(txtSo_tien.Text) AndAlso txtSo_tien.Text <> 0) Then
                    Try
                        ' Commits a pending checkbox edit so the last ticked row is read as
                        ' selected.
                        grdDanhSachSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
                        Dim objBLL As New DanhSachKhoanNopNienChe_BLL
                        Dim objEnti As DanhSachKhoanNopNienChe
                        Dim mDv As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
                        Dim mStr As String = "Thêm mới và cập nhật khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "
                        Me.Cursor = Cursors.WaitCursor

                        ' Each student is written separately. If one write throws, earlier ones
                        ' stay saved, the inner Catch shows the error, and neither the reload nor
                        ' the log runs.
                        For i As Integer = 0 To mDv.Count - 1
                            ' Only ticked rows that pass the current filter are saved, all with
                            ' the same amount and note.
                            If CBool(mDv(i)("Chon")) Then
                                objEnti = New DanhSachKhoanNopNienChe
                                objEnti.ID_sv = mDv(i)("ID_sv")
                                objEnti.ID_lop = mDv(i)("ID_lop")
                                objEnti.Hoc_ky = cmbHoc_ky.SelectedValue
                                objEnti.Nam_hoc = cmbNam_hoc.Text
                                objEnti.Dot = cmbDot.SelectedIndex + 1
                                objEnti.ID_thu_chi = cmbKhoan_thu.SelectedValue
                                objEnti.So_tien = CInt(txtSo_tien.Text)
                                objEnti.Ghi_chu = txtGhi_chu.Text
                                objEnti.Loai_khoan_nop = LOAI
                                ' Updates when the student already has this item for the semester,
                                ' year and installment, and inserts otherwise, so pressing Add
                                ' twice does not duplicate rows.
                                If objBLL.CheckExist_svDanhSachKhoanNopNienChe(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, mDv(i)("ID_sv"), cmbKhoan_thu.SelectedValue, LOAI) Then
                                    objBLL.Update_DanhSachKhoanNopNienChe(objEnti, objEnti.Hoc_ky, objEnti.Nam_hoc, objEnti.Dot, objEnti.ID_sv, objEnti.ID_thu_chi, LOAI)
                                Else
                                    objBLL.Insert_DanhSachKhoanNopNienChe(objEnti)
                                End If
                                ' Codes are collected into the log text, which is written only
                                ' after the whole loop finishes.
                                mStr &= mDv(i)("Ma_sv").ToString & ", "
                            End If
                        Next
                        Load_danh_sach_hoc_sinh_khoan_nop()
                        Load_danh_sach_hoc_sinh_chua_xac_dinh_khoan_nop()
                        mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Them, mStr)
                        Me.Cursor = Cursors.Default
                        mdlMsg.Thongbao("Đã thêm danh sách khoản phải nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Catch ex As Exception
                        Me.Cursor = Cursors.Default
                        mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End Try
                Else
                    mdlMsg.Thongbao("Bạn phải nhập số tiền là số !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If

            Else
                mdlMsg.Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu phải nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            If (cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbKhoan_thu.SelectedValue > 0) Then
                ' Commits a pending checkbox edit so the last ticked row is read as selected.
                grdDanhSachKhoanNopSinhVien.CommitEdit(DataGridViewDataErrorContexts.Commit)
                Dim objBLL As New DanhSachKhoanNopNienChe_BLL
                Dim mDv As DataView = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
                Dim mStr As String = "Xóa khoản thu " & cmbKhoan_thu.Text & " học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "
                Me.Cursor = Cursors.WaitCursor

                ' Removes only ticked rows visible in the assigned list, using the same key that
                ' Add writes with.
                For i As Integer = 0 To mDv.Count - 1
                    If CBool(mDv(i)("Chon")) Then
                        objBLL.Delete_DanhSachKhoanNopNienChe(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, mDv(i)("ID_sv"), cmbKhoan_thu.SelectedValue, LOAI)
                        mStr &= mDv(i)("Ma_sv").ToString & ", "
                    End If
                Next
                Load_danh_sach_hoc_sinh_khoan_nop()
                Load_danh_sach_hoc_sinh_chua_xac_dinh_khoan_nop()
                mdlCommon.SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, mStr)
                Me.Cursor = Cursors.Default
                mdlMsg.Thongbao("Đã xóa danh sách khoản nộp thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                mdlMsg.Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu phải nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If


        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportExcel.Click
        If (cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" And cmbDot.SelectedIndex >= 0 And cmbKhoan_thu.SelectedValue > 0) Then
            Dim fr As New frmNhapKhoanThuExcel()
            fr.Loai_khoan_nop = LOAI
            fr.ShowDialog(cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, cmbKhoan_thu.SelectedValue)
            fr.Dispose()
            ' Only the assigned list is reloaded after the import dialog closes.
            Load_danh_sach_hoc_sinh_khoan_nop()
        Else
            mdlMsg.Thongbao("Bạn phải chọn học kỳ, năm học, đợt nộp, khoản thu phải nộp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub
#End Region

    Private Sub cmdPrintChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTiet.Click
        Try
            Dim dv_ As New DataView
            ' Passes the grid's DataView itself, so the report receives its current RowFilter and
            ' Sort.
            dv_ = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "DANH SÁCH THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim frm = New frmReportView
            Dim ReportName = "DanhSachKhoanThuChiTiet"
            frm.ShowDialog(ReportName, dv_, Tieu_de, TieuDe2, Tieu_de_truong_khoa, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintChiTietCacKhoan_Click(sender As System.Object, e As System.EventArgs) Handles cmdPrintChiTietCacKhoan.Click
        Try
            Dim mDv As DataView
            ' Every item of the term and instalment, one KT<ID_thu_chi> column each (dtKhoanThu lists the items).
            mDv = New DanhSachKhoanNopNienChe_BLL().Load_DanhSachKhoanNopNienChe_NhieuKhoan(cmbHoc_ky.SelectedValue, cmbNam_hoc.Text, cmbDot.SelectedIndex + 1, HeKhoaKhoaLop1.ID_lop_list, LOAI, dtKhoanThu).DefaultView
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "DANH SÁCH CÁC KHOẢN THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim toDate As String = ""
            Dim Tong_Thu As String = ""
            Dim c1Report As New C1.C1Report.C1Report()
            ' Works on a copy, so dropping empty items for this report leaves dtKhoanThu and the
            ' grid columns as they were.
            Dim dtKhoanThu__ = dtKhoanThu.Copy()
            Dim bXoa As Boolean = False
            ' Walks the copy backwards so deleting a row never shifts the rows still to be
            ' checked. An item is kept (bXoa True) as soon as one visible row holds a value other
            ' than blank or "0" in its KT column. For example, with three items where only one has
            ' amounts, the report gets a single item column.
            For i As Integer = dtKhoanThu__.Rows.Count - 1 To 0 Step -1
                bXoa = False
                For j As Integer = 0 To mDv.Count - 1
                    If mDv(j)("KT" & dtKhoanThu__.Rows(i)("ID_thu_chi").ToString).ToString <> "" And mDv(j)("KT" & dtKhoanThu__.Rows(i)("ID_thu_chi").ToString).ToString <> "0" Then
                        bXoa = True
                        Exit For
                    End If
                Next
                If Not bXoa Then
                    dtKhoanThu__.Rows(i).Delete()
                End If
            Next
            ' Deleted rows stay in the table until AcceptChanges, so this call makes the report
            ' builder receive only the kept items.
            dtKhoanThu__.AcceptChanges()
            mdlBaoCaoTongHop.TaoBaoCaoChiTietCacKhoanThu(c1Report, 5925, 10084, 330, 500, "DanhSachKhoanThuChiTietNhieuKhoan", mDv, Tieu_de, Tieu_de_truong_khoa, toDate, dtKhoanThu__)
            Dim fr As New frmReportView
            c1Report.ReportName = "DanhSachKhoanThuChiTietNhieuKhoan"
            fr.ShowDialog(c1Report)
            fr.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHop.Click
        Try
            Dim dv_ As New DataView
            dv_ = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "TỔNG HỢP THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim frm = New frmReportView
            Dim ReportName = "DanhSachKhoanThuTongHop"
            frm.ShowDialog(ReportName, dv_, Tieu_de, TieuDe2, Tieu_de_truong_khoa, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintTongHopNhieuKhoanTheoLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopNhieuKhoanTheoLop.Click
        Try
            Dim mDv As DataView
            mDv = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "TỔNG HỢP CÁC KHOẢN THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim toDate As String = ""
            Dim frm = New frmReportView
            Dim ReportName = "DanhSachKhoanThuTongHopNhieuKhoanTheoLop"
            frm.ShowDialog(ReportName, mDv, Tieu_de, Tieu_de_truong_khoa, toDate, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintTongHopNhieuKhoan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopNhieuKhoan.Click
        Try
            Dim mDv As DataView
            mDv = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "TỔNG HỢP CÁC KHOẢN THU HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim toDate As String = ""
            Dim frm = New frmReportView
            Dim ReportName = "DanhSachKhoanThuTongHopNhieuKhoan"
            frm.ShowDialog(ReportName, mDv, Tieu_de, Tieu_de_truong_khoa, toDate, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintChiTietMienGiam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTietMienGiam.Click
        Try
            Dim dv_ As New DataView
            dv_ = CType(grdDanhSachKhoanNopSinhVien.DataSource, DataView)
            Me.Cursor = Cursors.WaitCursor
            Dim Tieu_de As String = "DANH SÁCH MIỄN GIẢM HỌC KỲ " & cmbHoc_ky.SelectedValue.ToString & " NĂM HỌC " & cmbNam_hoc.Text
            Dim TieuDe2 As String = "Khoản thu " & cmbKhoan_thu.Text
            Dim Tieu_de_truong_khoa = HeKhoaKhoaLop1.Tieu_de
            Dim frm = New frmReportView
            Dim ReportName = "DanhSachKhoanThuChiTietMienGiam"
            frm.ShowDialog(ReportName, dv_, Tieu_de, TieuDe2, Tieu_de_truong_khoa, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        Try
            ' Only an unbound grid is refused; a bound but empty list still exports.
            If (grdDanhSachKhoanNopSinhVien.DataSource Is Nothing) Then
                mdlMsg.Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim objEx As New ExportToExcel
                objEx.ExportFromDataGridViewToExcel(grdDanhSachKhoanNopSinhVien, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
