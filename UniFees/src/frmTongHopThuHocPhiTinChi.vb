' Builds a per-student summary of credit-based tuition owed and paid for a chosen term, school
' year and round, then lets the user filter, total, inspect, report and export it. Load fills the
' selectors and only then sets Loader. The summarize button fetches a DataTable from
' BienLaiThu_BLL, binds its DefaultView to grdViewTongHop and calls LocSinhVien. LocSinhVien sets
' that view's RowFilter from cmbHienThi and radTheo_ky, then writes the total labels, and it
' reruns whenever the display choice or the major and retake boxes change. The detail, report, SMS
' and Excel actions all read the grid's current DataView, so they see the rows the last filter
' left.
Imports GarviLin.BLL
Imports GarviLin.Entity
Imports GarviLin.BLL.Common
Imports GarviLin.BLL.Common.General
Imports GarviLin.BLL.Business
Public Class frmTongHopThuHocPhiTinChi
    ''' <summary>
    ''' Stays False until the end of the Load handler, so LocSinhVien ignores the
    ''' SelectedIndexChanged events raised while Load sets the combo defaults.
    ''' </summary>
    Dim Loader As Boolean = False
#Region "Private Methods"
    ''' <summary>
    ''' Any failure while filling the term and year combos is shown as a message, so the form still
    ''' loads.
    ''' </summary>
    Private Sub Fill_Combo()
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the bound view in place and recomputes every total from the rows that remain, so the
    ''' labels match what the grid shows.
    ''' </summary>
    Private Sub LocSinhVien()
        Try
            Dim dvTongHop As DataView
            Dim sFilter As String
            If Loader And Not grdViewTongHop.DataSource Is Nothing Then
                dvTongHop = CType(grdViewTongHop.DataSource(), DataView)
                ' The base filter keeps only rows where at least one of the five money columns is
                ' non-zero, so a student with all of them at zero is hidden in the first three
                ' display modes.
                sFilter = "(So_tien_nop<>0 OR So_tien_mien_giam<>0 OR So_tien_da_nop<>0 OR So_tien_tra_lai<>0 OR Thieu_thua<>0) "
                ' Index 0 keeps students with no Thoi_hoc value. Indexes 1 and 2 split those
                ' students by balance (Thieu_thua <= 0 versus > 0), but only while radTheo_ky is
                ' checked; otherwise they keep just the base filter. Any other index clears the
                ' filter and shows every row.
                If cmbHienThi.SelectedIndex = 0 Then
                    sFilter &= " AND Thoi_hoc Is Null"
                ElseIf cmbHienThi.SelectedIndex = 1 Then
                    If radTheo_ky.Checked Then sFilter &= " AND Thoi_hoc Is Null AND (Thieu_thua<=0)"
                ElseIf cmbHienThi.SelectedIndex = 2 Then
                    If radTheo_ky.Checked Then sFilter &= " AND Thoi_hoc Is Null AND Thieu_thua>0"
                Else
                    sFilter = ""
                End If
                dvTongHop.RowFilter = sFilter
                Dim sumThieu_thua_ky As Double = 0, sumThieu_thua As Double = 0
                Dim sumSo_tien_mien_giam As Double = 0
                Dim sumSo_tien_da_nop As Double = 0
                Dim sumSo_tien_phai_thu As Double = 0
                Dim sumSo_tien_tra_lai As Double = 0
                ' IIf evaluates both of its arguments, and a DBNull cell turns into "", so empty
                ' cells count as 0. Each row's Thieu_thua goes into one total by its sign:
                ' positive into sumThieu_thua, zero or negative into sumSo_tien_tra_lai. For
                ' balances 200000, -50000 and 0, this gives 200000 and -50000.
                For i As Integer = 0 To dvTongHop.Count - 1
                    sumSo_tien_phai_thu += IIf(dvTongHop(i)("so_tien_nop").ToString = "", 0, dvTongHop(i)("so_tien_nop"))
                    sumSo_tien_da_nop += IIf(dvTongHop(i)("So_tien_da_nop").ToString = "", 0, dvTongHop(i)("So_tien_da_nop"))
                    If IIf(dvTongHop(i)("Thieu_thua").ToString = "", 0, dvTongHop(i)("Thieu_thua")) > 0 Then
                        sumThieu_thua += IIf(dvTongHop(i)("Thieu_thua").ToString = "", 0, dvTongHop(i)("Thieu_thua"))
                    Else
                        sumSo_tien_tra_lai += IIf(dvTongHop(i)("Thieu_thua").ToString = "", 0, dvTongHop(i)("Thieu_thua"))
                    End If
                Next
                ' The pattern has only # placeholders, so a total of zero shows as an empty label,
                ' and a negative total keeps its minus sign: -50000 shows as -50,000.
                lblSo_tien_phai_thu.Text = Format(sumSo_tien_phai_thu, "###,###")
                lblSo_tien_da_thu.Text = Format(sumSo_tien_da_nop, "###,###")
                lblSo_tien_hoan_tra.Text = Format(sumSo_tien_tra_lai, "###,###")
                lblSo_tien_con_lai.Text = Format(sumThieu_thua, "###,###")
                ' Counts the rows of the filtered view, which are the rows visible in the grid.
                lblSo_SV.Text = dvTongHop.Count
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

#Region "Form Method"

#End Region

    Private Sub frmTongHopThuHocPhi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Fill_Combo()
        cmbDot.SelectedIndex = 0
        cmbTongHop.SelectedIndex = 0
        cmbHienThi.SelectedIndex = 0

        Call SetUpDataGridView(grdViewTongHop)
        Call ThietLapHienThiBaoCao(cmdPrint, Nothing)
        Loader = True
    End Sub

    ''' <summary>
    ''' Repaints the whole form with a vertical gradient from gBgColor1 to gBgColor2. The brush is
    ''' created and disposed on each paint.
    ''' </summary>
    Private Sub frmTongHopThuHocPhi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rBrush As Brush
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        rBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(rBrush, 0, 0, Me.Width, Me.Height)
        rBrush.Dispose()
    End Sub

    Private Sub frmTongHopThuHocPhi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Passes the whole form to HandleCombo_Delkey whenever Delete is pressed.
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub
    ''' <summary>
    ''' Gives the SMS dialog a copy of the summary table with the grid's current RowFilter
    ''' reapplied, so the dialog sees the same rows without working on the bound table. If nothing
    ''' has been summarized yet, it asks the user to summarize first.
    ''' </summary>
    Private Sub cmdSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim frmSendSMS As New GarviLin.UniLibrary.frmSendSMS
            Dim dvTongHop As DataView = CType(grdViewTongHop.DataSource, DataView)
            If Not dvTongHop Is Nothing Then
                Dim dtview As DataTable = dvTongHop.Table.Copy
                dtview.DefaultView.RowFilter = dvTongHop.RowFilter
                frmSendSMS.ShowDialog(dtview.DefaultView)
                frmSendSMS.Dispose()
            Else
                Thongbao("Không có sinh viên này để gửi tin nhắn, bạn hãy tổng hợp dữ liệu trước khi gửi !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try
    End Sub

#Region "Menu & Toolbars Events"

#End Region

    Private Sub cmdViewChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdViewChiTiet.Click
        Dim frmThongTinTaiChinhSinhVien As frmThongTinTaiChinhSinhVien
        Try
            Dim dvTongHop As DataView = CType(grdViewTongHop.DataSource, DataView)
            ' The grid is bound to the view, so the grid row index is also the index into the
            ' filtered view, and dvTongHop(rownum) is the student shown on that row. That
            ' student's ID_sv opens the financial detail dialog.
            Dim rownum As Integer = grdViewTongHop.CurrentRow.Index
            If rownum >= 0 Then
                frmThongTinTaiChinhSinhVien = New frmThongTinTaiChinhSinhVien
                frmThongTinTaiChinhSinhVien.ShowDialog(dvTongHop(rownum)("ID_sv"))
                frmThongTinTaiChinhSinhVien.Dispose()
            Else
                Thongbao("Bạn phải chọn sinh viên để xem", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves the display combo and both checkboxes. It only re-filters the rows
    ''' already loaded; the checkbox values reach the query only on the next summarize.
    ''' </summary>
    Private Sub cmbHienThi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbHienThi.SelectedIndexChanged, chkNganh2.CheckedChanged, chkHoc_lai.CheckedChanged
        Try
            Call LocSinhVien()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub cmdTongHop_LopTinChi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop_LopTinChi.Click
        Try
            Dim tdl As New GarviLin.BLL.Business.BienLaiThu_BLL
            Dim id_he, hoc_ky, dot, hoc_lai, Nganh2, loai_sv As Integer
            Dim ID_lop_list, Nam_hoc, ChuyenNganhList, sSql As String
            'lay cac gia tri
            id_he = HeKhoaKhoaLop1.ID_he
            ID_lop_list = HeKhoaKhoaLop1.ID_lop_list
            hoc_ky = cmbHoc_ky.SelectedValue
            Nam_hoc = cmbNam_hoc.Text
            ' Rounds are 1-based for the query, so the first cmbDot entry sends 1.
            dot = cmbDot.SelectedIndex + 1
            Dim dtTu_ngay, dtDen_ngay, dtFrom, dtTo As Date
            Me.Cursor = Cursors.WaitCursor
            ''lay cac bien ngay thang
            If dtpTu_ngay.Checked Then dtTu_ngay = dtpTu_ngay.Value Else dtTu_ngay = CDate("1/1/1990")
            If dtpDen_ngay.Checked Then dtDen_ngay = dtpDen_ngay.Value Else dtDen_ngay = CDate("1/1/9999")
            ' With no class chosen, the string "-1" is sent as the class list.
            If ID_lop_list = "" Then ID_lop_list = "-1"
            ' hoc_lai is 1 when checked and -1 otherwise. loai_sv starts at 0 for the first major
            ' or -1 for neither, and the second-major box overrides it with 1, so ticking both
            ' boxes sends 1.
            hoc_lai = IIf(chkHoc_lai.Checked = True, 1, -1)
            loai_sv = IIf(chkNganh1.Checked = True, 0, -1)
            loai_sv = IIf(chkNganh2.Checked = True, 1, loai_sv)
            ' The study dates have no pickers on this screen: no bound.
            dtFrom = CDate("1/1/1990") : dtTo = CDate("1/1/9999")
            Dim dtTonghop As DataTable = tdl.TongHop_No_HocPhi_TinChi_TrongKy(ID_lop_list, _
                                                                                        hoc_ky, _
                                                                                        Nam_hoc, _
                                                                                        dot, _
                                                                                        1, 2, _
                                                                                        dtTu_ngay, dtDen_ngay, _
                                                                                        dtFrom, dtTo, hoc_lai, loai_sv)

            ' Retakes and majors are chosen in the query itself (hoc_lai, loai_sv).
            ' The new view replaces the old one, and LocSinhVien then reapplies the current
            ' display filter to it.
            grdViewTongHop.DataSource = dtTonghop.DefaultView
            Call LocSinhVien()
            ' The cursor is reset before the message and again in Catch, so a failed query does
            ' not leave the wait cursor on.
            Me.Cursor = Cursors.Default
            Thongbao("Đã tổng hợp xong !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdBaoCaoChiTietSinhVien_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoChiTietSinhVien.Click
        Try
            Dim title, subtitle, note, sKhoa_list As String
            title = "" : subtitle = "" : sKhoa_list = "" : note = ""
            ' The title ends with the current display choice in upper case, so the report header
            ' names the filter that produced its rows.
            title = "BÁO CÁO DANH SÁCH HỌC PHÍ CHI TIẾT " : subtitle = "HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text : sKhoa_list = HeKhoaKhoaLop1.Tieu_de
            title &= cmbHienThi.Text.ToUpper
            Dim frmTongHopSV As New frmReportView
            Dim dvData As DataView = CType(grdViewTongHop.DataSource, DataView)
            ' Passes the grid's own view, so the report holds exactly the currently filtered rows.
            frmTongHopSV.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVien", dvData, title, subtitle, sKhoa_list, "", False)
            frmTongHopSV.Dispose()

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Works on a copied table with the same RowFilter and sorts that copy by student code, class
    ''' and Chuyen_nganh2, leaving the grid's data and order untouched.
    ''' </summary>
    Private Sub cmdBaoCaoChiTietSinhVienChuyenNganh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim title, subtitle, note, sKhoa_list As String
            title = "" : subtitle = "" : sKhoa_list = "" : note = ""
            title = "DANH SÁCH SINH VIÊN NỘP TIỀN HỌC PHÍ" : subtitle = "Học lại, học cải thiện , học bù đợt " & cmbDot.Text & " kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text : sKhoa_list = HeKhoaKhoaLop1.Tieu_de
            Dim frmTongHopSV As New frmReportView
            Dim dvData As DataView = CType(grdViewTongHop.DataSource, DataView)
            Dim dtview As DataView = dvData.Table.Copy.DefaultView
            dtview.RowFilter = dvData.RowFilter
            dtview.Sort = "Ma_sv, Ten_lop, Chuyen_nganh2"
            frmTongHopSV.ShowDialog("DanhSachTongHopHocPhiChiTietSinhVienMonTinChiChuyenNganh", dtview, title, subtitle, sKhoa_list, "", False)
            frmTongHopSV.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Restores the cursor on the error path as well as on success.
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdBaoCaoTongHopTheoLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCaoTongHopTheoLop.Click
        Try
            Dim title, subtitle, note, sKhoa_list As String
            title = "" : subtitle = "" : sKhoa_list = "" : note = ""
            title = "BÁO CÁO TỔNG HỢP HỌC PHÍ " : subtitle = "HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text : sKhoa_list = HeKhoaKhoaLop1.Tieu_de
            title &= cmbHienThi.Text.ToUpper
            Dim frmTongHopSV As New frmReportView
            Dim dvData As DataView = CType(grdViewTongHop.DataSource, DataView)
            ' Uses the same title scheme as the detail report and the grid's current view as data.
            frmTongHopSV.ShowDialog("DanhSachTongHopTheoLop", dvData, title, subtitle, sKhoa_list, "", False)
            frmTongHopSV.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            ' The export reads the grid control itself, so it writes what the grid shows. With
            ' nothing summarized yet, it stops with a message instead.
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim exp As New GarviLin.UniLibrary.ExportToExcel
            exp.ExportFromDataGridViewToExcel(grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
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
