Imports GarviLin

''' <summary>
''' Form listing svLop rows for the ID_lop set chosen in TreeViewChuyenNganh. Every action reads the
''' rows through the DataView bound to grdViewLop, and most actions end by calling Load_data, which
''' rebuilds that view. Actions that change rows also reload the tree, so both views stay in step.
''' </summary>
Public Class frmLopList
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' ID_he, ID_khoa, Khoa_hoc and ID_chuyen_nganh each add an equality clause to the row filter
    ''' in Load_data only when the value is greater than zero; zero leaves that column unfiltered.
    ''' </summary>
    Private ID_he As Integer = 0
    Private ID_khoa As Integer = 0
    Private Khoa_hoc As Integer = 0
    Private ID_chuyen_nganh As Integer = 0
    ''' <summary>
    ''' Comma-separated ID_lop list passed to the Lop_BLL constructor in Load_data. A tree selection
    ''' replaces it and cmdAdd_Click appends to it. An empty string makes Load_data return without
    ''' touching the grid.
    ''' </summary>
    Private ID_lops As String = "0"
    ''' <summary>
    ''' Stays False until the Load handler has finished, so grid cell events raised while the grid
    ''' is first set up do not run the Quyet_dinh lookup.
    ''' </summary>
    Private loader As Boolean = False
    ''' <summary>
    ''' Loads the tree for the current chkRa_truong state and prepares the grid before setting
    ''' loader, so the loader flag is only set once setup is done.
    ''' </summary>
    Private Sub frmLopList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TreeViewChuyenNganh.Load_TreeView(chkRa_truong.Checked)
        SetUpDataGridView(grdViewLop)
        SetQuyenTruyCap(Nothing, cmdAdd, cmdEdit, cmdDelete)
        SetQuyenTruyCap(cmdOut, cmdIn, Nothing, Nothing)
        loader = True
    End Sub

    ''' <summary>
    ''' A 90 degree angle makes the gradient run vertically from gBgColor1 to gBgColor2 across the
    ''' whole client size. The brush is disposed on every paint.
    ''' </summary>
    Private Sub frmLop_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim r As New System.Drawing.Rectangle(0, 0, Me.Width, Me.Height)
        Dim g As Drawing.Drawing2D.LinearGradientBrush
        g = New Drawing.Drawing2D.LinearGradientBrush(r, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(g, 0, 0, Me.Width, Me.Height)
        g.Dispose()
    End Sub

    ''' <summary>
    ''' Adopts the tree's ID_lop_list and reloads the grid. When the list is Nothing, the previous
    ''' list and grid contents stay as they were.
    ''' </summary>
    Private Sub TreeViewChuyenNganh_Select() Handles TreeViewChuyenNganh.TreeNodeSelected_
        If TreeViewChuyenNganh.ID_lop_list IsNot Nothing Then
            ID_lops = TreeViewChuyenNganh.ID_lop_list
            Load_data()
        End If
    End Sub

    ''' <summary>
    ''' After the dialog closes, frm.mID_lop is appended to ID_lops so the reload includes the new
    ''' row: "3,5" plus 9 gives "3,5,9". When mID_lop is "0", the tree is not reloaded, yet ",0" is
    ''' still appended.
    ''' </summary>
    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click, ToolStripButton1.Click
        Try
            Dim frm As frmLop = New frmLop
            frm.ShowDialog()
            ID_lops &= "," & frm.mID_lop
            If frm.mID_lop <> "0" Then
                TreeViewChuyenNganh.Load_TreeView(chkRa_truong.Checked)
            End If
            frm.Dispose()
            Load_data()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the current row's columns into a Lop entity and opens frmLop with it, then reloads
    ''' both grid and tree. The grid row index is used as the view index because the grid is bound
    ''' directly to this view.
    ''' </summary>
    Private Sub cmdEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEdit.Click, ToolStripButton2.Click
        Try
            Dim objLop As New Entity.Entity.Lop
            Dim dvData As New DataView
            dvData = CType(grdViewLop.DataSource, DataView)
            ' An empty view means there is no current row to read, so the handler stops here.
            If dvData.Count = 0 Then
                Return
            End If
            Dim ind As Integer = 0
            ind = grdViewLop.CurrentRow.Index
            ' xac dinh id
            objLop.ID_lop = CInt(dvData(ind)("ID_lop"))
            objLop.ID_he = CInt(dvData(ind)("ID_he"))
            objLop.ID_khoa = CInt(dvData(ind)("ID_khoa"))
            objLop.Khoa_hoc = CInt(dvData(ind)("Khoa_hoc"))
            objLop.ID_nganh = CInt(dvData(ind)("ID_nganh"))
            objLop.ID_chuyen_nganh = CInt(dvData(ind)("ID_chuyen_nganh"))
            objLop.Nien_khoa = CStr(dvData(ind)("Nien_khoa"))
            objLop.Ten_lop = CStr(dvData(ind)("Ten_lop"))
            objLop.So_sv = CInt(dvData(ind)("So_sv"))
            objLop.Ten_lop = CStr(dvData(ind)("Ten_lop"))
            Dim frm As New frmLop(objLop)
            frm.ShowDialog()
            frm.Dispose()
            Load_data()
            TreeViewChuyenNganh.Load_TreeView(chkRa_truong.Checked)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' The student-list check runs before the confirmation prompt. A row whose ID_lop returns any
    ''' rows from Load_DanhSachSinhVien_List is refused without asking. Otherwise Delete_svLop runs
    ''' on a Yes answer, and the grid and tree are reloaded.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            Dim dvData As New DataView
            dvData = CType(grdViewLop.DataSource, DataView)
            If dvData.Count = 0 Then Exit Sub
            Dim BLL As New BLL.Business.DanhSachSinhVien_BLL
            Dim dt As DataTable = BLL.Load_DanhSachSinhVien_List(CStr(dvData(grdViewLop.CurrentRow.Index)("ID_lop")))
            If dt.Rows.Count > 0 Then
                Thongbao("Lớp đã có sinh viên. Bạn không thể xóa !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Thongbao("Bạn có muốn xóa lớp không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then
                Exit Sub
            End If
            Dim objBLL As New BLL.Business.Lop_BLL
            objBLL.Delete_svLop(CInt(dvData(grdViewLop.CurrentRow.Index)("ID_lop")))
            Thongbao("Đã xóa thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Load_data()
            TreeViewChuyenNganh.Load_TreeView(chkRa_truong.Checked)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Calls Update_Lop_RaTruong for every row in the filtered view, not only the selected one.
    ''' Load_data then reapplies the Ra_truong filter for the checkbox state.
    ''' </summary>
    Private Sub cmdOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOut.Click
        Try
            Dim dvData As DataView = CType(grdViewLop.DataSource, DataView)
            If dvData Is Nothing Then Exit Sub
            Dim BLL As New BLL.Business.Lop_BLL
            For i As Integer = 0 To dvData.Count - 1
                BLL.Update_Lop_RaTruong(CInt(dvData(i)("ID_lop")))
            Next
            Load_data()
            Thongbao("Đã cho ra trường thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same loop as cmdOut_Click, but it calls Update_Lop_VaoTruong for each ID_lop currently
    ''' shown.
    ''' </summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        Try
            Dim dvData As DataView = CType(grdViewLop.DataSource, DataView)
            If dvData Is Nothing Then Exit Sub
            Dim BLL As New BLL.Business.Lop_BLL
            For i As Integer = 0 To dvData.Count - 1
                BLL.Update_Lop_VaoTruong(CInt(dvData(i)("ID_lop")))
            Next
            Load_data()
            Thongbao("Đã cho nhập trường thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the tree for the new state and binds an empty view, so the grid stays blank until a
    ''' node is selected again. ID_lops is kept as it was.
    ''' </summary>
    Private Sub chkRa_truong_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRa_truong.CheckedChanged
        Try
            TreeViewChuyenNganh.Load_TreeView(chkRa_truong.Checked)
            Dim dvData As New DataView
            grdViewLop.DataSource = dvData
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the view from Lop_BLL(ID_lops) and starts the filter with the Ra_truong term from the
    ''' checkbox. Each positive filter field then adds an And term. For example, checked with
    ''' ID_khoa=4 and Khoa_hoc=12 gives "Ra_truong=1 And ID_khoa=4 And Khoa_hoc=12". labSo_lop shows
    ''' the row count after filtering.
    ''' </summary>
    Private Sub Load_data()
        Try
            If ID_lops = "" Then Return
            Dim BLL As New BLL.Business.Lop_BLL(ID_lops)
            Dim dv As DataView = BLL.Danh_sach_lop().DefaultView
            If chkRa_truong.Checked Then
                dv.RowFilter = "Ra_truong=1"
            Else
                dv.RowFilter = "Ra_truong=0"
            End If
            ' Starting from the Ra_truong term guarantees that each appended " And ..." has a left
            ' operand.
            Dim fil As String = dv.RowFilter
            If ID_he > 0 Then
                fil &= " And ID_he=" & CStr(ID_he)
            End If
            If ID_khoa > 0 Then
                fil &= " And ID_khoa=" & CStr(ID_khoa)
            End If
            If Khoa_hoc > 0 Then
                fil &= " And Khoa_hoc=" & CStr(Khoa_hoc)
            End If
            If ID_chuyen_nganh > 0 Then
                fil &= " And ID_chuyen_nganh=" & CStr(ID_chuyen_nganh)
            End If
            dv.RowFilter = fil
            grdViewLop.DataSource = dv
            labSo_lop.Text = CStr(dv.Count)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Report headings come from the first BaoCaoTieuDe_BLL entry for "P1" and the current user.
    ''' With no entry, tieude stays empty and the headings keep only their fixed text plus txtSo_qd.
    ''' The grid's filtered view is passed unchanged, so the report rows match what is shown.
    ''' </summary>
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            ' ====================================== tieu de ======================================
            Dim tieudetruong As New BLL.Business.BaoCaoTieuDe_BLL("P1", gobjUser.UserID)
            Dim tieude As String = "", tieude1 As String = "", tieude2 As String = "", blanh_dao As String = ""
            Dim ma_bo As String = ""
            If tieudetruong.Count > 0 Then
                tieude = tieudetruong.BaoCaoTieuDe(0).Tieu_de_Ten_truong
                ma_bo = tieudetruong.BaoCaoTieuDe(0).Tieu_de_ten_bo
            End If
            blanh_dao = "HIỆU TRƯỞNG " & tieude.ToUpper
            tieude1 = txtSo_qd.Text & " của Hiệu trưởng " & tieude
            tieude2 = "Thành lập danh sách lớp "
            ' Removes the "Lớp " prefix from the tree title so it is not repeated after the fixed
            ' heading text.
            tieude2 &= TreeViewChuyenNganh.Tieu_de.Replace("Lớp ", "")
            ' ====================================== tieu de ======================================
            Dim dv As DataView = CType(grdViewLop.DataSource, DataView)
            Dim frm As New frmReportView

            frm.ShowDialog("QuyetDinhThanhLapLop", dv, blanh_dao, tieude1, tieude2, "", _
                        False)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Needs at least one row and a non-empty txtSo_qd. It then writes the same Quyet_dinh value to
    ''' every row in the view, one Execute per row.
    ''' </summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        Try
            Dim dvData As DataView = CType(grdViewLop.DataSource, DataView)
            If dvData Is Nothing OrElse dvData.Count = 0 Then Exit Sub
            If txtSo_qd.Text = "" Then
                Thongbao("Bạn phải nhập số quyết định thành lập lớp !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim BLL As New BLL.Business.DanhMuc_BLL
            Dim sql As String = ""
            For i As Integer = 0 To dvData.Count - 1
                ' Doubling single quotes keeps the text inside the N'...' literal: A'B becomes
                ' A''B.
                sql = "Update svLop set Quyet_dinh=N'" & txtSo_qd.Text.Replace("'", "''") & "'" & " where ID_lop = " & dvData(i)("ID_lop")
                BLL.Execute(sql)
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the stored Quyet_dinh of the current row in txtSo_qd. If no row is found, the text is
    ''' left unchanged; a DBNull value becomes an empty string through ToString. Any exception
    ''' clears the box instead of showing a message.
    ''' </summary>
    Private Sub grdViewLop_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdViewLop.CurrentCellChanged
        Try
            If Not loader Then Return
            Dim dvData As DataView = CType(grdViewLop.DataSource, DataView)
            If dvData Is Nothing OrElse dvData.Count = 0 Then Exit Sub
            Dim BLL As New BLL.Business.DanhMuc_BLL
            Dim sql As String = "Select Quyet_dinh from svLop where ID_lop=" & dvData(grdViewLop.CurrentRow.Index)("ID_lop")
            Dim dt As DataTable = BLL.DanhMuc_Load(sql)
            If dt.Rows.Count = 0 Then Exit Sub
            txtSo_qd.Text = dt.Rows.Item(0)("Quyet_dinh").ToString
        Catch ex As Exception
            txtSo_qd.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Only a missing DataSource is rejected. The empty view bound by chkRa_truong_CheckedChanged
    ''' passes this check, and the export reads the grid control itself.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            If grdViewLop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim Excel As New UniLibrary.ExportToExcel
            Excel.ExportFromDataGridViewToExcel(grdViewLop, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


End Class
