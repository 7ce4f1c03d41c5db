' Summarizes tuition collected for credit-course lines over a chosen term, school year and batch,
' and lets the user filter, print and export the result. Loading fills the selectors and only then
' sets Loader, so selection-change events raised during setup do not try to filter an empty grid.
' The summarize button asks BienLaiThu_BLL for a table, binds its default view to grdViewTongHop
' and calls LocSinhVien. Every filter control also calls LocSinhVien, which rebuilds the RowFilter
' and the totals labels. The detail, report and Excel actions all read that bound view; the report
' actions fall into the error message box when nothing has been summarized, while Excel checks for
' that case first.
Imports System.Drawing
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Common
Imports GarviLin.UniLibrary
Imports GarviLin.Catalogue
Imports System.Data.SqlClient
Imports System.Data
Imports System.Math

Imports C1.Win.C1FlexGrid


Public Class frmTongHopThuHocPhiMonTinChi
    ''' <summary>
    ''' Stays False until the Load handler finishes; LocSinhVien does nothing while it is False,
    ''' since setting cmbHienThi.SelectedIndex during load raises the filter event before any data
    ''' is bound.
    ''' </summary>
    Dim Loader As Boolean = False

    ''' <summary>
    ''' Fills the term and school-year selectors through shared helpers; any failure is shown in a
    ''' message box rather than stopping the form's load.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            'Học kỳ
            Add_Hocky(cmbHoc_ky)
            'Năm học
            Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    ''' <summary>
    ''' Rebuilds the grid's RowFilter from the current filter controls, then totals the rows that
    ''' remain visible into the summary labels. It does nothing until loading is done and a summary
    ''' has been bound.
    ''' </summary>
    Private Sub LocSinhVien()
        Try
            If Loader = True And Not grdViewTongHop.DataSource Is Nothing Then
                Dim dv As DataView = grdViewTongHop.DataSource
                ' Starting from "1=1" lets each condition be appended as " AND ..." without
                ' tracking whether it is the first.
                Dim Where As String = "1=1"

                ' Index 0 adds no condition. The three balance filters below apply only when
                ' radTheo_ky is checked; with it cleared, options 1 to 3 behave like index 0.
                If cmbHienThi.SelectedIndex = 0 Then 'Hiển thị tất cả

                ElseIf cmbHienThi.SelectedIndex = 1 Then 'Chỉ hiển thị thu đủ hoặc thừa
                    If radTheo_ky.Checked Then
                        Where &= " AND Thieu_thua<=0"
                    End If
                ElseIf cmbHienThi.SelectedIndex = 2 Then 'Chỉ hiển thị thu thiếu
                    If radTheo_ky.Checked Then
                        Where &= " AND Thieu_thua>0"
                    End If
                ElseIf cmbHienThi.SelectedIndex = 3 Then 'Chỉ hiển thị thu thừa
                    If radTheo_ky.Checked Then
                        Where &= " AND Thieu_thua<0"
                    End If
                End If

                ' Each check box only narrows the view: checked keeps rows whose flag is 1,
                ' unchecked adds nothing, so clearing a box never shows the opposite set.
                If chkHoc_lai.Checked Then
                    Where &= " AND Hoc_lai=1"
                End If

                If chkNganh2.Checked Then
                    Where &= " AND Nganh2=1"
                End If

                If chkNgoai_gio.Checked Then
                    Where &= " AND Ngoai_gio=1"
                End If


                ' A keyword matches either an exact course code, with single quotes doubled for
                ' the filter syntax, or any course name containing it through LikeText.
                If txtTen_mon.Text.Trim <> "" Then
                    Dim Tu_khoa As String = txtTen_mon.Text.Trim.Replace("'", "''")
                    Where &= " AND (Ky_hieu='" & Tu_khoa & "' OR Ten_mon LIKE '%" & LikeText(txtTen_mon.Text.Trim) & "%')"
                End If

                ' An expression the view cannot parse throws here and lands in the catch below,
                ' which shows the message instead of recomputing the totals.
                dv.RowFilter = Where

                Dim Phai_thu As Double = 0, Da_thu As Double = 0, Hoan_tra As Double = 0, Con_no As Double = 0, so_sv As Double = 0, So_tien_phai_nop_column As Double = 0

                ' Walks the filtered view, not the whole table, so the totals match what the grid
                ' shows. Empty cells count as 0.
                For i As Integer = 0 To dv.Count - 1
                    Phai_thu += IIf(dv.Item(i)("So_tien_con_nop").ToString = "", 0, dv.Item(i)("So_tien_con_nop"))
                    Da_thu += IIf(dv.Item(i)("So_tien_da_nop").ToString = "", 0, dv.Item(i)("So_tien_da_nop"))
                    ' Positive Thieu_thua is still owed and goes to Con_no; zero or negative goes
                    ' to Hoan_tra, which therefore holds a non-positive sum. Example: rows with
                    ' 200, -50 and 0 give Con_no 200 and Hoan_tra -50.
                    If IIf(dv.Item(i)("Thieu_thua").ToString = "", 0, dv.Item(i)("Thieu_thua")) > 0 Then
                        Con_no += IIf(dv.Item(i)("Thieu_thua").ToString = "", 0, dv.Item(i)("Thieu_thua"))
                    Else
                        Hoan_tra += IIf(dv.Item(i)("Thieu_thua").ToString = "", 0, dv.Item(i)("Thieu_thua"))
                    End If


                Next
                lblSo_tien_phai_thu.Text = Format(Phai_thu, "###,###")
                lblSo_tien_da_thu.Text = Format(Da_thu, "###,###")
                lblSo_tien_hoan_tra.Text = Format(Hoan_tra, "###,###")
                lblSo_tien_con_lai.Text = Format(Con_no, "###,###")
                ' Counts rows of the filtered view, not distinct ID_sv values.
                lblSo_SV.Text = dv.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: the selectors and combo indexes are set before Loader becomes True, so the
    ''' change events they raise are ignored by LocSinhVien.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Fill_Combo()

        ' Index 0 here becomes batch 1 in the summarize handler.
        cmbDot.SelectedIndex = 0
        cmbTongHop.SelectedIndex = 0
        cmbHienThi.SelectedIndex = 0
        SetUpDataGridView(Me.grdViewTongHop)
        ThietLapHienThiBaoCao(cmdPrint, Nothing)

        Loader = True
    End Sub

    ''' <summary>
    ''' Paints a vertical gradient (angle 90) from gBgColor1 to gBgColor2 across the whole form,
    ''' disposing the brush after each paint.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint

        Dim gRegion As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim gBrush As Brush = New Drawing2D.LinearGradientBrush(gRegion, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(gBrush, 0, 0, Me.Width, Me.Height)
        gBrush.Dispose()

    End Sub

    ''' <summary>
    ''' The Delete key is handed to HandleCombo_Delkey together with the whole form.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub cmdSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim frm As New frmSendSMS
            Dim dv As DataView = grdViewTongHop.DataSource
            If Not dv Is Nothing Then
                Dim cloneDT As DataTable = dv.Table.Copy
                cloneDT.DefaultView.RowFilter = dv.RowFilter
                frm.ShowDialog(cloneDT.DefaultView)
                frm.Dispose()
            Else
                Thongbao("Không có sinh viên này để gửi tin nhắn, bạn hãy tổng hợp dữ liệu trước khi gửi !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the financial details of the student on the grid's current row. Because the grid is
    ''' bound to the view, the grid row index is also the view index used to read ID_sv. If there is
    ''' no current row, reading its index throws and the catch shows the message.
    ''' </summary>
    Private Sub cmdViewChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewChiTiet.Click
        Try

            Dim dv As DataView = grdViewTongHop.DataSource
            Dim i As Integer

            i = grdViewTongHop.CurrentRow.Index
            If i >= 0 Then
                Dim frm As New frmThongTinTaiChinhSinhVien
                frm.ShowDialog(dv(i).Item("ID_sv"))
                frm.Dispose()
            Else
                Thongbao("Bạn phải chọn sinh viên để xem", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by the display selector, the three check boxes and the course text box, so any filter
    ''' change reruns LocSinhVien; typing refilters on every keystroke.
    ''' </summary>
    Private Sub cmbHienThi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHienThi.SelectedIndexChanged, chkNganh2.CheckedChanged, chkNgoai_gio.CheckedChanged, chkHoc_lai.CheckedChanged, txtTen_mon.TextChanged
        Try
            LocSinhVien()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Collects the selections, turns unchecked date pickers into open bounds, calls the BLL
    ''' summary and binds the result.
    ''' </summary>
    Private Sub cmdTongHop_LopTinChi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop_LopTinChi.Click
        Try

            Dim HocPhi_Bo As New BienLaiThu_BLL

            'Lấy hệ
            Dim fID_he As Integer = Me.HeKhoaKhoaLop1.ID_he
            Dim fID_Lop As String = Me.HeKhoaKhoaLop1.ID_lop_list
            Dim ID_Hoc_ky As Integer = Me.cmbHoc_ky.SelectedValue
            Dim Nam_hoc As String = Me.cmbNam_hoc.Text
            ' Batch combo indexes are zero-based, while the batch passed on is one-based.
            Dim Dot As Integer = Me.cmbDot.SelectedIndex + 1
            Dim Tu_ngay As DateTime, Den_ngay As DateTime
            Dim Tu_ngay_hoc As DateTime, Den_ngay_hoc As DateTime

            Me.Cursor = Cursors.WaitCursor

            ' An unchecked picker means no bound: the start falls back to 1/1/1990 and the end to
            ' 1/1/9999, for both the payment range and the study range.
            If dtpTu_ngay.Checked Then
                Tu_ngay = dtpTu_ngay.Value
            Else
                Tu_ngay = CDate("1/1/1990")
            End If

            If dtpDen_ngay.Checked Then
                Den_ngay = dtpDen_ngay.Value
            Else
                Den_ngay = CDate("1/1/9999")
            End If

            If dtpTu_ngay_hoc.Checked Then
                Tu_ngay_hoc = dtpTu_ngay_hoc.Value
            Else
                Tu_ngay_hoc = CDate("1/1/1990")
            End If

            If dtpDen_ngay_hoc.Checked Then
                Den_ngay_hoc = dtpDen_ngay_hoc.Value
            Else
                Den_ngay_hoc = CDate("1/1/9999")
            End If


            ' With no class selected, "-1" is passed as the class list instead of an empty string.
            If fID_Lop = "" Then
                fID_Lop = "-1"
            End If

            Dim dtTongHop As DataTable = HocPhi_Bo.TongHop_No_HocPhi_MonTinChi_TrongKy(fID_Lop, ID_Hoc_ky, Nam_hoc, Dot, 1, 2, Tu_ngay, Den_ngay, Tu_ngay_hoc, Den_ngay_hoc)

            ' Each course line carries its own flags Hoc_lai, Nganh2 and Ngoai_gio, which LocSinhVien filters on.
            ' Binding a new view drops the previous RowFilter, so LocSinhVien runs again to
            ' reapply the current filter settings and recompute the totals.
            grdViewTongHop.DataSource = dtTongHop.DefaultView
            LocSinhVien()

            Me.Cursor = Cursors.Default
            Thongbao("Đã tổng hợp xong !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        Catch ex As Exception
            ' The cursor is reset here too, since an exception skips the reset above.
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Prints the filtered rows as a per-student detail list. The table is copied and given the
    ''' grid's RowFilter, so sorting for print leaves the grid's own view untouched; sorting by
    ''' Ma_sv, Ten_lop and Chuyen_nganh2 keeps each student's lines together. With no summary bound,
    ''' dv.Table throws and the catch shows the message.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVien.Click
        Try

            Me.Cursor = Cursors.WaitCursor
            Dim tieu_de As String = ""
            Dim ten_bao_cao As String = ""
            Dim ngay_thang As String = ""

            Dim nguorilap As String = ""

            tieu_de = "DANH SÁCH SINH VIÊN NỘP TIỀN HỌC PHÍ"
            ' Built from the texts the selectors show at print time, which may differ from the
            ' selections used for the last summary.
            ten_bao_cao = "Học lại, học cải thiện , học bù đợt " & cmbDot.Text & " kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
            ngay_thang = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView

            Dim dv As DataView = grdViewTongHop.DataSource
            Dim dv_in As DataView = dv.Table.Copy.DefaultView
            dv_in.RowFilter = dv.RowFilter
            dv_in.Sort = "Ma_sv, Ten_lop, Chuyen_nganh2"

            frm.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVienMonTinChi", dv_in, tieu_de, ten_bao_cao, ngay_thang, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Same steps, title and sort as cmdBaoCaoChiTietSinhVien_Click; only the report name passed to
    ''' frmReportView differs.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVienChuyenNganh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVienChuyenNganh.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim tieu_de As String = ""
            Dim ten_bao_cao As String = ""
            Dim ngay_thang As String = ""

            Dim nguorilap As String = ""

            tieu_de = "DANH SÁCH SINH VIÊN NỘP TIỀN HỌC PHÍ"
            ten_bao_cao = "Học lại, học cải thiện , học bù đợt " & cmbDot.Text & " kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
            ngay_thang = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView

            Dim dv As DataView = grdViewTongHop.DataSource
            Dim dv_in As DataView = dv.Table.Copy.DefaultView
            dv_in.RowFilter = dv.RowFilter
            dv_in.Sort = "Ma_sv, Ten_lop, Chuyen_nganh2"

            frm.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVienMonTinChiChuyenNganh", dv_in, tieu_de, ten_bao_cao, ngay_thang, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Handles cmdBaoCaoTongHopTheoMon; prints the filtered rows with the per-course report under
    ''' its own title and sets no sort, so rows keep the copied view's default order.
    ''' </summary>
    Private Sub cmdBaoCaoTongHopTheoLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoTongHopTheoMon.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim tieu_de As String = ""
            Dim ten_bao_cao As String = ""
            Dim ngay_thang As String = ""

            Dim nguorilap As String = ""

            tieu_de = "BÁO CÁO TỔNG HỢP DANH SÁCH MÔN HỌC NỘP TIỀN HỌC PHÍ"
            ten_bao_cao = "Học lại, học cải thiện , học bù đợt " & cmbDot.Text & " kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text
            ngay_thang = HeKhoaKhoaLop1.Tieu_de
            Dim frm As New frmReportView

            Dim dv As DataView = grdViewTongHop.DataSource
            Dim dv_in As DataView = dv.Table.Copy.DefaultView
            dv_in.RowFilter = dv.RowFilter

            frm.ShowDialog("DanhSachTongHopTheoMonTinChi", dv_in, tieu_de, ten_bao_cao, ngay_thang, "", False)
            frm.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Exports grdViewTongHop itself, so the file holds only the rows the current filter leaves
    ''' visible; the Nothing check covers the case where no summary has run yet.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim ExportToExcel1 As ExportToExcel = New ExportToExcel
                ExportToExcel1.ExportFromDataGridViewToExcel(Me.grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub
End Class
