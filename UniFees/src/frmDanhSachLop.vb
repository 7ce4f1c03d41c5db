' This form lists the students of the classes picked in the trvLop tree, lets the user filter,
' sort, tick and move them, and passes the list to reports and Excel exports. trvLop_Select is the
' only loading path. It stores the selected class ids, loads one of two lists through clsDS
' depending on cmbHien_thi, binds a sorted DataView to grdDanhSachSinhVien and fills the count
' boxes. Most other handlers read or change that bound DataView, so they see whatever the last
' load, filter and sort left there. The add and move dialogs are modal and call trvLop_Select
' again once they close.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Business
Imports GarviLin.UniLibrary
Public Class frmDanhSachLop
    ''' <summary>
    ''' Stays False until the end of Load, so the SelectedIndex set on cmbHien_thi during Load does
    ''' not start a load before a class has been selected.
    ''' </summary>
    Private Loader As Boolean = False
    Private mQuy_che As Integer = 25
    ''' <summary>
    ''' True when the last accepted selection held more than one class id; each print handler uses
    ''' it to pick the multi-class report name.
    ''' </summary>
    Private mIn_nhieu As Boolean = False
    Private clsDS As New DanhSachSinhVien_BLL
    Private mdtSv As DataTable
    ''' <summary>
    ''' trvLop_Select overwrites these three on each accepted selection, and mID_dt is reset to 0
    ''' there.
    ''' </summary>
    Public mID_he As Integer = 0
    Public mID_dt As Integer = 0
    Public mID_lops As String = ""
    Private Sub frmDanhSachLop_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        trvLop.Load_TreeView()
        SetUpDataGridView(grdDanhSachSinhVien)
        SetQuyenTruyCap(Nothing, cmdAdd, cmdRemove, cmdDel)
        SetUpDataGridView(DataGridView2)
        SetUpDataGridView(DataGridView1)
        ' Index 1 matches the Hoten_order sort that trvLop_Select applies. The cmbOrder handler
        ' fires here while the grid is still unbound, so it sorts nothing.
        cmbOrder.SelectedIndex = 1
        cmbHien_thi.SelectedIndex = 0
        ' cmdUpdate is shown only for "SOLLALIO". The Chuc_vu_don_vi_cong_tac column is shown only
        ' for "ZENNONIX".
        If gDon_vi_su_dung = "SOLLALIO" Then
            cmdUpdate.Visible = True
        ElseIf gDon_vi_su_dung = "ZENNONIX" Then
            grdDanhSachSinhVien.Columns("Chuc_vu_don_vi_cong_tac").Visible = True
        End If
        Loader = True
    End Sub
    Private Sub DownLoad_PictureServer(ByVal Ma_sv As String)

    End Sub
    Private Sub trvLop_Select() Handles trvLop.TreeNodeSelected_
        ' Reload only when the tree gives a non-empty id list other than "0"; otherwise the
        ' fields, grid and counts keep their previous values.
        If Not trvLop.ID_lop_list Is Nothing _
           AndAlso trvLop.ID_lop_list <> "" _
           AndAlso trvLop.ID_lop_list <> "0" Then
            mID_lops = trvLop.ID_lop_list
            mID_he = trvLop.ID_he
            mID_dt = 0
            'kiểm tra xem có bao nhiều lớp được chọn
            If mID_lops.Contains(",") Then
                mIn_nhieu = True
            Else
                mIn_nhieu = False
            End If
            Dim dv As DataView
            ' Index 0 loads Load_DanhSachSinhVien_List; any other index loads
            ' Danh_sach_sinh_vien_ngung_thoi_hoc for the same ids.
            If cmbHien_thi.SelectedIndex = 0 Then
                dv = clsDS.Load_DanhSachSinhVien_List(mID_lops).DefaultView
            Else
                dv = clsDS.Danh_sach_sinh_vien_ngung_thoi_hoc(mID_lops).DefaultView
            End If

            ' The total shown is the sum of these two calls, so a row that neither gender code
            ' counts is not included in txtSo_sv.
            Dim so_sv_nam As Integer = clsDS.So_sv_gioi_tinh(dv, 0)
            Dim so_sv_nu As Integer = clsDS.So_sv_gioi_tinh(dv, 1)
            ' Clearing RowFilter and forcing Hoten_order means a fresh load ignores the text in
            ' txtHo_ten and the cmbOrder choice until one of those controls changes again.
            dv.RowFilter = ""
            dv.Sort = "Hoten_order"
            grdDanhSachSinhVien.DataSource = dv
            ' Integer addition happens before the conversion to text, so counts of 12 and 15 show
            ' "27".
            txtSo_sv.Text = so_sv_nam + so_sv_nu
            txtNam.Text = so_sv_nam
            txtNu.Text = so_sv_nu
        End If
    End Sub

    Private Sub frmDanhSachLop_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim r1 As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim b As Brush = New Drawing2D.LinearGradientBrush(r1, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        b.Dispose()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' The tree's id list is passed unchecked here and may hold several comma-separated ids,
        ' unlike in trvLop_Select, which checks it first.
        Dim ID_lop As String = trvLop.ID_lop_list
        Dim frm As New frmDanhsach_lop_add(ID_lop)
        ' Modal (it was Show()), so the reload below shows the students just added.
        frm.ShowDialog()
        frm.Dispose()
        trvLop_Select()
    End Sub

    Private Sub cmdUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdUpdate.Click
        Try
            ' Runs only when the grid is bound and has a Ma_so_thue column.
            ' Update_ThongTinSinhVien is called once per row visible in the view, so rows hidden
            ' by the name filter are not written.
            If Not grdDanhSachSinhVien.DataSource Is Nothing Then
                If grdDanhSachSinhVien.Columns.Contains("Ma_so_thue") Then
                    Dim dv As DataView = grdDanhSachSinhVien.DataSource
                    For i As Integer = 0 To dv.Count - 1
                        ' If CInt or the update fails, the loop stops and the Catch shows the
                        ' message. Rows already sent before the failure stay updated, and the
                        ' success message is skipped.
                        clsDS.Update_ThongTinSinhVien(CInt(dv(i)("ID_sv").ToString), dv(i)("Ma_so_thue").ToString, dv(i)("Dia_chi_co_quan").ToString, dv(i)("Ten_co_quan").ToString)
                    Next
                    Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        txtNu.Focus()
        'trả sinh viên về lớp cũ
        'xác định trong list có học sinh nào được chọn không
        Dim dtWave As DataView = CType(grdDanhSachSinhVien.DataSource, DataView)
        ' An unbound grid or an empty underlying table does nothing. The loop below still works
        ' only on rows visible in the view.
        If dtWave Is Nothing OrElse dtWave.Table.Rows.Count <= 0 Then

        Else
            Dim khoa_hoc As Integer = 0
            khoa_hoc = trvLop.Khoa_hoc

            Dim ID_svs As String = ""
            Dim ID_he As Integer = 0
            'lay tu form left category
            ID_he = trvLop.ID_he
            Dim i As Integer
            For i = 0 To dtWave.Count - 1
                ' Builds a comma-separated list of ticked ID_sv values; for example, ticked ids 5
                ' and 9 give "5,9,", and the trailing comma is cut below to give "5,9".
                If CBool(dtWave(i)("Chon")) Then
                    ID_svs = ID_svs & dtWave.Item(i)("ID_sv").ToString & ","
                End If
            Next

            If ID_svs.Length > 0 Then
                ID_svs = ID_svs.Substring(0, ID_svs.Length - 1)
                ' The course value and ID_he are read from the tree at click time, not from
                ' mID_he.
                Dim frm As New frmChuyenLopHoc(khoa_hoc, ID_svs, ID_he)
                frm.ShowDialog()
                frm.Dispose()
                trvLop_Select()
            Else
                Thongbao("Bạn hãy chọn sinh viên chuyển lớp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
        End If
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The four print handlers share one flow: read the bound DataView, stop when no row is
    ''' visible, choose the single- or multi-class report by mIn_nhieu, and show frmReportView
    ''' modally.
    ''' </summary>
    Private Sub cmdPrint_DanhSach_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_DanhSach.Click
        Try
            Dim dt As New DataView
            dt = grdDanhSachSinhVien.DataSource
            ' When the grid has no DataSource, dt is Nothing and this line throws; the Catch then
            ' resets the cursor and shows the message.
            If dt.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim mTitle As String = "DANH SÁCH SINH VIÊN"
            Dim mNote As String = ""
            Dim mContact As String = " "
            ' The tree's title becomes the note line, and mContact is a single space.
            mNote = trvLop.Tieu_de
            Dim frm As New frmReportView
            Dim mReportName As String = "Danhsachsinhviennoisinh"
            If mIn_nhieu = True Then
                mReportName = "DanhsachsinhviennoisinhNhieuLop"
            End If

            ' dt.Table is the underlying table, so the report receives all of its rows, not only
            ' the rows and order the view currently shows.
            frm.ShowDialog(mReportName, dt.Table, mTitle, mNote, mContact, "", chkPrint.Checked)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as cmdPrint_DanhSach_Click, using DanhsachSinhVienSBD or its multi-class name.
    ''' </summary>
    Private Sub DanhSachTheoSốBáoDanhToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DanhSachTheoSốBáoDanhToolStripMenuItem.Click
        Try
            Dim dt As New DataView
            dt = grdDanhSachSinhVien.DataSource
            If dt.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim mTitle As String = "DANH SÁCH SINH VIÊN"
            Dim mNote As String = ""
            Dim mContact As String = " "
            mNote = trvLop.Tieu_de
            Dim frm As New frmReportView
            Dim mReportName As String = "DanhsachSinhVienSBD"
            If mIn_nhieu = True Then
                mReportName = "DanhsachsinhvienSBDNhieuLop"
            End If

            frm.ShowDialog(mReportName, dt.Table, mTitle, mNote, mContact, "", chkPrint.Checked)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as cmdPrint_DanhSach_Click, using DanhSachSinhVien or its multi-class name.
    ''' </summary>
    Private Sub cmdPrint_DSSV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint_DSSV.Click
        Try
            Dim dt As New DataView
            dt = grdDanhSachSinhVien.DataSource
            If dt.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim mTitle As String = "DANH SÁCH SINH VIÊN"
            Dim mNote As String = ""
            Dim mContact As String = " "
            mNote = trvLop.Tieu_de
            Dim frm As New frmReportView
            Dim mReportName As String = "DanhSachSinhVien"
            If mIn_nhieu = True Then
                mReportName = "DanhSachSinhVienNhieuLop"
            End If

            frm.ShowDialog(mReportName, dt.Table, mTitle, mNote, mContact, "", chkPrint.Checked)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as cmdPrint_DanhSach_Click, using DanhsachSinhVienTongDiem or its multi-class
    ''' name.
    ''' </summary>
    Private Sub cmdPrint_TongDiem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DanhSáchTheoTổngĐiểmToolStripMenuItem.Click
        Try
            Dim dt As New DataView
            dt = grdDanhSachSinhVien.DataSource
            If dt.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Dim mTitle As String = "DANH SÁCH SINH VIÊN"
            Dim mNote As String = ""
            Dim mContact As String = " "
            mNote = trvLop.Tieu_de
            Dim frm As New frmReportView
            Dim mReportName As String = "DanhsachSinhVienTongDiem"
            If mIn_nhieu = True Then
                mReportName = "DanhsachSinhVienTongDiemNhieuLop"
            End If

            frm.ShowDialog(mReportName, dt.Table, mTitle, mNote, mContact, "", chkPrint.Checked)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdPrint_DSThi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim dt As New DataView
            dt = grdDanhSachSinhVien.DataSource
            If dt.Count = 0 Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' Works on a copy, so the added Tieu_de_Ten_truong column never appears in the grid's
            ' own table.
            Dim dtNew As DataTable = dt.Table.Copy
            dtNew.Columns.Add("Tieu_de_Ten_truong")
            Dim clsTieuDe As New BaoCaoTieuDe_BLL(gobjUser.ID_dv, gobjUser.UserID)
            ' The school title from BaoCaoTieuDe_BLL is written only into the first row of the
            ' copy.
            dtNew.Rows(0)("Tieu_de_Ten_truong") = clsTieuDe.get_BaoCaoTieuDe(0).Tieu_de_Ten_truong
            Dim frm As New frmReportView
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_ds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel_ds.Click
        Try
            ' Only an unbound grid is refused; a bound but empty view is still passed to the
            ' export.
            If grdDanhSachSinhVien.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim clsExcel As New ExportToExcel
            ' Exports the grid itself with no title list, so the columns and rows follow what
            ' grdDanhSachSinhVien currently shows.
            clsExcel.ExportFromDataGridViewToExcel(Me.grdDanhSachSinhVien, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdDuyet_tuyen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDuyet_tuyen.Click
        Try
            If Not grdDanhSachSinhVien.DataSource Is Nothing Then
                Dim clsExcel As New ExportToExcel
                Dim arr As New ArrayList
                ' Two title ranges are added: a fixed heading across B1:F1 and the tree's title,
                ' in upper case, across B2:F2.
                Dim tieu_de_ten_truong As New Xls_title("B1", "F1", "DANH SÁCH SINH VIÊN DUYỆT TUYỂN ", New System.Drawing.Font("Arial", 14, FontStyle.Regular), System.Drawing.Color.Black)
                arr.Add(tieu_de_ten_truong)
                Dim Tieu_de_day_du As New Xls_title("B2", "F2", trvLop.Tieu_de.ToUpper, New System.Drawing.Font("Arial", 14, FontStyle.Regular), System.Drawing.Color.Black)
                arr.Add(Tieu_de_day_du)
                ' DataGridView2 is bound to the same DataView, so it keeps the current filter and
                ' sort but exports its own column set.
                DataGridView2.DataSource = grdDanhSachSinhVien.DataSource
                clsExcel.ExportFromDataGridViewToExcel(Me.DataGridView2, arr, 4, 1, "Times New Roman", 12)
            Else
                Thongbao("Chưa có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub chkAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAll.CheckedChanged
        Try
            ' With no DataSource, dv is Nothing and dv.Count throws; the Catch turns that into a
            ' message.
            Dim dv As DataView = grdDanhSachSinhVien.DataSource
            If dv.Count <= 0 Then
                Exit Sub
            End If
            ' Only rows visible under the current name filter are ticked or unticked; hidden rows
            ' keep their Chon value.
            For i As Integer = 0 To dv.Count - 1
                dv(i)("Chon") = chkAll.Checked
            Next
            grdDanhSachSinhVien.DataSource = dv
            grdDanhSachSinhVien.ClearSelection()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub txtHo_ten_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged
        Try
            Dim dv As DataView = grdDanhSachSinhVien.DataSource
            ' Starting from "1=1" lets each condition be appended with " and ". Typing An gives
            ' 1=1 and Ho_ten like '%…%', with the text passed through LikeText.
            Dim filter As String = "1=1"
            If txtHo_ten.Text <> "" Then
                filter &= " and Ho_ten like '%" & LikeText(txtHo_ten.Text) & "%' "
            End If
            dv.RowFilter = filter
            ' The gender counts run on a copy of the table so that the grid's view filter is not
            ' changed. They compare Gioi_tinh with the literal texts Nam and Nữ, not with the
            ' codes used in trvLop_Select.
            Dim dt As DataTable = grdDanhSachSinhVien.DataSource.table.copy
            dt.DefaultView.RowFilter = filter & " and Gioi_tinh= 'Nam'"
            Dim count As Integer = dt.DefaultView.Count
            dt.DefaultView.RowFilter = filter & " and Gioi_tinh= 'Nữ'"
            Dim count1 As Integer = dt.DefaultView.Count
            ' Reapplies the cmbOrder choice; any index other than 0 or 1 leaves the current sort
            ' as it is.
            Select Case cmbOrder.SelectedIndex
                Case 0
                    dv.Sort = "Ma_sv"
                Case 1
                    dv.Sort = "Hoten_order"
            End Select

            grdDanhSachSinhVien.DataSource = dv
            txtSo_sv.Text = count + count1
            txtNam.Text = count
            txtNu.Text = count1
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmbOrder_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOrder.SelectedIndexChanged
        Try
            Dim dv As DataView = grdDanhSachSinhVien.DataSource
            ' With no bound view, nothing is sorted, and the grid is set back to Nothing below.
            If Not dv Is Nothing Then
                Select Case cmbOrder.SelectedIndex
                    Case 0
                        dv.Sort = "Ma_sv"
                    Case 1
                        dv.Sort = "Hoten_order"
                End Select
            End If
            grdDanhSachSinhVien.DataSource = dv
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmbHien_thi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHien_thi.SelectedIndexChanged
        Try
            ' Ignores the change made during Load; after that, switching the list type reloads the
            ' current tree selection.
            If Loader = True Then
                trvLop_Select()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

End Class
