' Builds printed reports and an Excel export from the receipt and payment list shown in
' grdViewBienLai. Each print handler reads the filter controls (receipt or payment option, fee
' type, semester, school year, date pickers and the class tree trvLop) to compose a title, a
' subtitle and a date phrase. It then passes them with a data view to frmReportView, either by
' template name or as a C1Report already filled by a TaoBaoCao helper. Some handlers print the
' grid's own view, one prints a filtered copy of it, and one loads fresh rows through
' BienLaiThu_BLL and filters them itself; the two totals reports add a So_tien_bang_chu column
' holding ChuyenChu's text for the summed amount. The print handlers reset the cursor to default
' after the report closes and in their Catch blocks, and they show any exception message through
' Thongbao.
Imports GarviLin.UniLibrary
Imports GarviLin.BLL.Business

Partial Public Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    ' Purpose	: In báo cáo danh sách chi tiết phiếu thu
    Private Sub cmdPrintChiTiet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTiet.Click
        ' Any failure in the cast, title building or report display lands in the Catch, which
        ' restores the cursor before showing the message, so the form is never left with a wait
        ' cursor.
        Try

            ' The report prints exactly the rows the grid's view currently exposes, with its
            ' RowFilter applied; a DataSource that is not a DataView makes CType throw into the
            ' Catch.
            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim vTieuDe As String = "", vTuNgayDenNgay As String = ""
            Dim vLoaiThu As String = ""
            Dim vTitle As String = ""

            Me.Cursor = Cursors.WaitCursor

            ' SelectedIndex is -1 when nothing is picked, so the fee-type name is appended only
            ' for receipts with a chosen type, upper-cased; payments always get the fixed payment
            ' title.
            If optPhieu_thu.Checked = True Then
                If cmbID_thu_chi.SelectedIndex >= 0 Then
                    vTitle = "DANH SÁCH BIÊN LAI THU " & cmbID_thu_chi.Text.ToUpper
                Else
                    vTitle = "DANH SÁCH BIÊN LAI THU"
                End If

            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI"
            End If

            ' Semester is appended before school year, so choosing semester 2 and a year gives
            ' "... HỌC KỲ 2 NĂM HỌC " followed by the year combo's text; either part is skipped
            ' when its combo has no selection.
            If cmbHoc_ky.SelectedIndex >= 0 Then
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            vTieuDe = trvLop.Tieu_de
            ' Only checked pickers contribute, using each picker's displayed Text; with only the
            ' end date checked the phrase starts with " đến ngày", and with neither checked it
            ' stays empty.
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            ' ShowDialog is modal, so Dispose below runs only after the user closes the report
            ' window; the template name chooses the layout used for the same view and titles.
            frm.ShowDialog("BienLaiThuDanhSachChiTiet", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, "", False)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo danh sách phiếu thu theo mẫu 2
    Private Sub cmdPrintChiTietMau2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTietMau2.Click
        Try

            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim vTieuDe As String = "", vTuNgayDenNgay As String = ""
            Dim vLoaiThu As String = ""
            Dim vTitle As String = ""

            Me.Cursor = Cursors.WaitCursor

            If optPhieu_thu.Checked = True Then
                If cmbID_thu_chi.SelectedIndex >= 0 Then
                    vTitle = "DANH SÁCH BIÊN LAI THU " & cmbID_thu_chi.Text.ToUpper
                Else
                    vTitle = "DANH SÁCH BIÊN LAI THU"
                End If
            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI"
            End If

            If cmbHoc_ky.SelectedIndex >= 0 Then
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            vTieuDe = trvLop.Tieu_de
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            ' Identical to the detailed list handler above except for the template name, so title
            ' or date-phrase changes must be repeated in each of these handlers.
            frm.ShowDialog("BienLaiThuDanhSachChiTietMau2", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, "", False)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub


    ' Purpose	: In báo cáo danh sách phiếu thu theo mẫu 3
    Private Sub cmdPrintChiTietMau3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTietMau3.Click
        Try

            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim vTieuDe As String = "", vTuNgayDenNgay As String = ""
            Dim vLoaiThu As String = ""
            Dim vTitle As String = ""

            Me.Cursor = Cursors.WaitCursor

            If optPhieu_thu.Checked = True Then
                If cmbID_thu_chi.SelectedIndex >= 0 Then
                    vTitle = "DANH SÁCH BIÊN LAI THU " & cmbID_thu_chi.Text.ToUpper
                Else
                    vTitle = "DANH SÁCH BIÊN LAI THU"
                End If
            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI"
            End If

            If cmbHoc_ky.SelectedIndex >= 0 Then
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            vTieuDe = trvLop.Tieu_de
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            ' Third layout of the same list; only the template name differs from the two handlers
            ' above.
            frm.ShowDialog("BienLaiThuDanhSachChiTietMau3", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, "", False)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo khoản tổng hợp số tiền thu của tất cả phiếu thu
    Private Sub cmdPrintTongHopThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopThu.Click
        Try
            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim vTieuDe As String = "", vTuNgayDenNgay As String = ""
            Dim vLoaiThu As String = ""
            Dim vTitle As String = ""

            Me.Cursor = Cursors.WaitCursor

            If optPhieu_thu.Checked = True Then
                If cmbID_thu_chi.SelectedIndex >= 0 Then
                    ' Summary titles differ from the list titles: without a fee type the receipt
                    ' title names tuition and fees, and payments get a fixed payment summary
                    ' title.
                    vTitle = "BẢNG TỔNG HỢP THU TIỀN " & cmbID_thu_chi.Text.ToUpper
                Else
                    vTitle = "BẢNG TỔNG HỢP THU TIỀN HỌC PHÍ, LỆ PHÍ"
                End If
            Else
                vTitle = "BẢNG TỔNG HỢP CHI"
            End If

            If cmbHoc_ky.SelectedIndex >= 0 Then
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            vTieuDe = trvLop.Tieu_de
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            ' The summary template receives the grid's view unchanged, so any grouping or totals
            ' come from the template itself, not from this code.
            frm.ShowDialog("BienLaiThuDanhSachTongHopTheoHe", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, "", False)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo chi tiết khoản thu của từng phiếu thu
    Private Sub cmdPrintChiTietKhoanThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintChiTietKhoanThu.Click
        Try
            ' clsBL is a form-level field, replaced with a fresh BLL instance on each click; the
            ' date pickers' Value is read whether or not they are checked.
            clsBL = New BienLaiThu_BLL
            Dim dtListBL As DataTable = clsBL.Load_BienLaiThuChiTietCacKhoanThu_List(trvLop.ID_lop_list, dtpTu_ngay.Value, dtpDen_ngay.Value)
            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            ' Two-column table of the fee items ticked in lvKhoanLePhi, taking each item's Name as
            ' ID_thu_chi and its Text as Ten_thu_chi in list order; with nothing ticked an empty
            ' table goes to the report builder.
            Dim dtKhoanThu As DataTable = New DataTable
            dtKhoanThu.Columns.Add("ID_thu_chi")
            dtKhoanThu.Columns.Add("Ten_thu_chi")
            Dim drKhoanThu As DataRow

            If lvKhoanLePhi.Items.Count > 0 Then
                For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                    If lvKhoanLePhi.Items(i).Checked = True Then
                        drKhoanThu = dtKhoanThu.NewRow
                        drKhoanThu("ID_thu_chi") = lvKhoanLePhi.Items(i).Name
                        drKhoanThu("Ten_thu_chi") = lvKhoanLePhi.Items(i).Text
                        dtKhoanThu.Rows.Add(drKhoanThu)
                        ' AcceptChanges marks the row just added as unchanged, so the table handed
                        ' on carries no pending row states.
                        dtKhoanThu.AcceptChanges()
                    End If
                Next
            End If

            Dim vTitle As String = "", vTieuDe As String = "", vTuNgayDenNgay As String = "", vLoai As String = ""

            If optPhieu_thu.Checked = True Then
                ' This title ignores the fee-type combo, since the fee columns come from the
                ' ticked list items instead.
                vTitle = "DANH SÁCH BIÊN LAI THU "
            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI"
            End If

            If cmbHoc_ky.SelectedIndex >= 0 Then
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            End If
            If cmbNam_hoc.SelectedIndex >= 0 Then
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            End If

            vTieuDe = trvLop.Tieu_de
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            ' If CheckExist_BaoCao returns False nothing is shown and no message appears; the
            ' cursor is simply reset below.
            If frm.CheckExist_BaoCao("BienLaiThuDanhSachChiTietKhoanThu") = True Then
                '3. Create the report object & pass the required parameters
                Dim c1Rpt As C1.C1Report.C1Report = New C1.C1Report.C1Report()
                ' The helper fills c1Rpt from the grid view, titles and ticked fee items using
                ' these numeric arguments, and the filled report is shown through the ShowDialog
                ' overload that takes a report object.
                TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu(c1Rpt, 5640, 9015, 0, 590, "BienLaiThuDanhSachChiTietKhoanThu", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, dtKhoanThu)
                frm.ShowDialog(c1Rpt)
                frm.Dispose()
            End If

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo tổng hợp biên lai thu chi
    Private Sub cmdPrintTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopNgay.Click
        Try
            clsBL = New BienLaiThu_BLL
            Dim dvBienLaiThu1 As DataView = CType(grdViewBienLai.DataSource, DataView)
            ' Copying the grid's table lets the date reformatting and the added column below leave
            ' the grid's data untouched; Copy does not carry the view's filter, so the next lines
            ' reapply RowFilter, while the view's sort order is not copied.
            Dim dvBienLaiThu As DataView = dvBienLaiThu1.Table.Copy.DefaultView
            Dim vTitle As String = "", vTieuDe As String = "", vTuNgayDenNgay As String = "", vLoai As String = ""
            Dim dblSo_tien As Double = 0
            dvBienLaiThu.RowFilter = dvBienLaiThu1.RowFilter

            ' Single-line If with continuations: receipt option gives the receipt summary title,
            ' otherwise the payment one.
            If optPhieu_thu.Checked = True Then _
                vTitle = "TỔNG HỢP BIÊN LAI THU" _
            Else _
                vTitle = "TỔNG HỢP BIÊN LAI CHI"

            If cmbHoc_ky.SelectedIndex >= 0 Then _
                vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text

            If cmbNam_hoc.SelectedIndex >= 0 Then _
                vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text

            vTieuDe = trvLop.Tieu_de
            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            'cập nhật lại tổng số tiền
            For i As Integer = 0 To dvBienLaiThu.Count - 1
                ' Each visible row's Ngay_thu is overwritten with dd/MM/yyyy text before printing;
                ' the loop walks the filtered copy, so hidden rows are neither reformatted nor
                ' counted.
                dvBienLaiThu.Item(i)("Ngay_thu") = Format(dvBienLaiThu.Item(i)("Ngay_thu"), "dd/MM/yyyy")
                ' Late-bound sum of So_tien over visible rows, for example 100000 and 250000 give
                ' 350000; a DBNull value would throw into the Catch.
                dblSo_tien += dvBienLaiThu.Item(i)("So_tien")
            Next

            ' The column is added, and the words filled in, only when the copied table lacks it;
            ' if the grid's table already had So_tien_bang_chu, its existing values are printed
            ' unchanged.
            If dvBienLaiThu.Table.Columns.Contains("So_tien_bang_chu") = False Then
                dvBienLaiThu.Table.Columns.Add("So_tien_bang_chu")
                ' ChuyenChu is called once on the grand total and the same string is written into
                ' every visible row, so the report can print it from any row.
                Dim vSoTienBangChu As String = ChuyenChu(dblSo_tien)
                For j As Integer = 0 To dvBienLaiThu.Count - 1
                    dvBienLaiThu.Item(j)("So_tien_bang_chu") = vSoTienBangChu
                Next

            End If
            'Hiển thị báo cáo
            Dim frm As New frmReportView
            ' The template receives the filtered copy, not the grid's own view.
            frm.ShowDialog("BienLaiThuDanhSachTongHop", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, "", False)
            frm.Dispose()
            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo khoản tổng hợp số tiền thu của tất cả phiếu thu
    Private Sub cmdPrintTongHopKhoanThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopKhoanThu.Click, cmdPrintTongHopKhoanChDALSAZO.Click
        Try
            ' A checked start date is required; otherwise only the message below is shown. The end
            ' picker's Value is used whether or not it is checked, and this handler never sets a
            ' wait cursor.
            If dtpTu_ngay.Checked = True Then
                ' Starting from "1=1" lets every later condition be appended uniformly as " AND
                ' ...".
                Dim filter As String = "1=1"
                clsBL = New BienLaiThu_BLL
                ' Unlike the grid-based reports, rows come straight from the BLL for the class
                ' list with ",0" appended, so "12,15" is sent as "12,15,0".
                Dim dvBienLaiThu As DataView = clsBL.Load_BienLaiThu_HeKhoanThuNguoiThu_List(trvLop.ID_lop_list + ",0" _
                                                                                             , dtpTu_ngay.Value _
                                                                                             , dtpDen_ngay.Value).DefaultView
                Dim vTieuDe As String = "", vTuNgayDenNgay As String = ""
                Dim dblSo_tien As Double = 0
                ' Default template for the receipt button; sender is typed Object, so its Name is
                ' resolved late at run time.
                Dim vMauBaoCao As String = "BienLaiThuDanhSachTongHopKhoanThu"
                ' One handler serves two menu items, and the template is picked by the sender's
                ' control name. Renaming cmdPrintTongHopKhoanChDALSAZO makes it print the receipt
                ' template.
                If sender.Name = "cmdPrintTongHopKhoanChDALSAZO" Then vMauBaoCao = "BienLaiThuDanhSachTongHopKhoanChi"
                ' Both dates always appear here, and the phrase starts with a capital "Từ", unlike
                ' the other handlers.
                vTuNgayDenNgay = "Từ ngày " & dtpTu_ngay.Text & " đến ngày " & dtpDen_ngay.Text

                ' Cancelled and active receipts are never mixed: the checkbox keeps only
                ' Huy_phieu=1 rows, and unchecked keeps only Huy_phieu=0.
                If chkPhieu_huy.Checked = True Then
                    filter &= " AND Huy_phieu=1"
                Else
                    filter &= " AND Huy_phieu=0"
                End If

                'Thu chi
                If optPhieu_thu.Checked Then
                    filter &= " AND Thu_chi=1"
                Else
                    filter &= " AND Thu_chi=0"
                End If

                'Hinh thuc
                If cmbHinhthucThu.SelectedIndex = 0 Then
                    filter &= " AND Gian_thu=0"
                ElseIf cmbHinhthucThu.SelectedIndex = 1 Then
                    filter &= " AND Gian_thu=1"
                ElseIf cmbHinhthucThu.SelectedIndex = 2 Then
                    filter &= " AND Gian_thu=2"
                End If

                'Loại thu
                If cmbLoai_thu.SelectedIndex >= 0 Then
                    If cmbLoai_thu.SelectedIndex = 0 Then
                        filter &= " AND Nhap_hoc=1"
                    Else
                        filter &= " AND Nhap_hoc=0"
                    End If
                End If

                'Nguoi thu
                If txtNguoi_thu.Text <> "" Then filter &= (" AND Nguoi_thu='" & txtNguoi_thu.Text.Replace("'", "''") & "'")
                dvBienLaiThu.RowFilter = filter
                'cập nhật lại tổng số tiền

                For i As Integer = 0 To dvBienLaiThu.Count - 1
                    ' This report totals So_tien1, not So_tien, and only over rows that pass the
                    ' filter.
                    dblSo_tien += dvBienLaiThu.Item(i)("So_tien1")
                Next

                ' Added to the freshly loaded table unless the BLL already returns the column; the
                ' words text is written only to rows visible through the filter.
                If dvBienLaiThu.Table.Columns.Contains("So_tien_bang_chu") = False Then
                    dvBienLaiThu.Table.Columns.Add("So_tien_bang_chu")
                    Dim vSoTienBangChu As String = ChuyenChu(dblSo_tien)
                    For j As Integer = 0 To dvBienLaiThu.Count - 1
                        dvBienLaiThu.Item(j)("So_tien_bang_chu") = vSoTienBangChu
                    Next
                End If
                'Hiển thị báo cáo
                Dim frm As frmReportView = New frmReportView
                ' The argument order differs from the other calls: the title slot receives
                ' vTieuDe, which stays empty here, the date phrase takes the next slot, and the
                ' remaining text slots are empty.
                frm.ShowDialog(vMauBaoCao, dvBienLaiThu, vTieuDe, vTuNgayDenNgay, "", "", False)
                frm.Dispose()
                ' Reset con trỏ
                Me.Cursor = Cursors.Default
            Else
                ' Shown when the start date is unchecked; no data is loaded and no report opens.
                Thongbao("Bạn phải chọn từ ngày, đến ngày để in báo cáo !", MsgBoxStyle.Information, "Thông báo")
            End If

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo tổng hợp nhập học
    Private Sub cmdPrintTongHopNhapHoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopNhapHoc.Click
        Try
            clsBL = New BienLaiThu_BLL
            ' Same loader as the detailed fee-item report, but here ",0" is appended to the class
            ' list.
            Dim dtListBL As DataTable = clsBL.Load_BienLaiThuChiTietCacKhoanThu_List(trvLop.ID_lop_list & ",0", dtpTu_ngay.Value, dtpDen_ngay.Value)
            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim dtKhoanThu As DataTable = New DataTable
            dtKhoanThu.Columns.Add("ID_thu_chi")
            dtKhoanThu.Columns.Add("Ten_thu_chi")
            Dim drKhoanThu As DataRow

            ' Same collection of ticked fee items as in the detailed fee-item handler; an empty
            ' selection yields an empty table.
            If lvKhoanLePhi.Items.Count > 0 Then
                For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                    If lvKhoanLePhi.Items(i).Checked = True Then
                        drKhoanThu = dtKhoanThu.NewRow
                        drKhoanThu("ID_thu_chi") = lvKhoanLePhi.Items(i).Name
                        drKhoanThu("Ten_thu_chi") = lvKhoanLePhi.Items(i).Text
                        dtKhoanThu.Rows.Add(drKhoanThu)
                        dtKhoanThu.AcceptChanges()
                    End If
                Next
            End If

            Dim vTitle As String = "", vTieuDe As String = "", vTuNgayDenNgay As String = "", vLoai As String = ""
            ' Enrolment titles are fixed per option and ignore the fee-type combo.
            If optPhieu_thu.Checked Then
                vTitle = "DANH SÁCH BIÊN LAI THU NHẬP HỌC"
            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI NHẬP HỌC"
            End If
            If cmbHoc_ky.SelectedIndex >= 0 Then vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            If cmbNam_hoc.SelectedIndex >= 0 Then vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            vTieuDe = trvLop.Tieu_de

            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            '3. Create the report object & pass the required parameters
            Dim c1Rpt As C1.C1Report.C1Report = New C1.C1Report.C1Report()

            ' Same helper as the detailed fee-item report with 6915 in place of 5640 and the
            ' enrolment template; no CheckExist_BaoCao test precedes it here.
            TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThu(c1Rpt, 6915, 9015, 0, 590, "BienLaiThuDanhSachChiTietKhoanThuNhapHoc", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, dtKhoanThu)

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            frm.ShowDialog(c1Rpt)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: In báo cáo tổng hợp khoản thu theo lớp
    Private Sub cmdPrintTongHopLop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrintTongHopLop.Click
        Try
            clsBL = New BienLaiThu_BLL
            Dim dtListBL As DataTable = clsBL.Load_BienLaiThuChiTietCacKhoanThu_List(trvLop.ID_lop_list & ",0", dtpTu_ngay.Value, dtpDen_ngay.Value)
            Dim dvBienLaiThu As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim dtKhoanThu As DataTable = New DataTable
            dtKhoanThu.Columns.Add("ID_thu_chi")
            dtKhoanThu.Columns.Add("Ten_thu_chi")
            Dim drKhoanThu As DataRow

            ' Ticked fee items again become the report's fee columns, in list-view order.
            If lvKhoanLePhi.Items.Count > 0 Then
                For i As Integer = 0 To lvKhoanLePhi.Items.Count - 1
                    If lvKhoanLePhi.Items(i).Checked = True Then
                        drKhoanThu = dtKhoanThu.NewRow
                        drKhoanThu("ID_thu_chi") = lvKhoanLePhi.Items(i).Name
                        drKhoanThu("Ten_thu_chi") = lvKhoanLePhi.Items(i).Text
                        dtKhoanThu.Rows.Add(drKhoanThu)
                        dtKhoanThu.AcceptChanges()
                    End If
                Next
            End If

            Dim vTitle As String = "", vTieuDe As String = "", vTuNgayDenNgay As String = "", vLoai As String = ""
            ' Receipts get the summary-by-class-system title; the payment option falls back to the
            ' plain payment list title.
            If optPhieu_thu.Checked Then
                vTitle = "BẢNG TỔNG HỢP KHOẢN THU THEO HỆ LỚP"
            Else
                vTitle = "DANH SÁCH BIÊN LAI CHI"
            End If
            If cmbHoc_ky.SelectedIndex >= 0 Then vTitle = vTitle & " HỌC KỲ " & cmbHoc_ky.Text
            If cmbNam_hoc.SelectedIndex >= 0 Then vTitle = vTitle & " NĂM HỌC " & cmbNam_hoc.Text
            vTieuDe = trvLop.Tieu_de

            If (dtpTu_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & "từ ngày " & dtpTu_ngay.Text
            If (dtpDen_ngay.Checked = True) Then vTuNgayDenNgay = vTuNgayDenNgay & " đến ngày " & dtpDen_ngay.Text

            '3. Create the report object & pass the required parameters
            Dim c1Rpt As C1.C1Report.C1Report = New C1.C1Report.C1Report()

            ' A separate TheoLop helper builds this layout with its own numeric arguments, using
            ' the grid view and ticked items like the two handlers above.
            TaoBaoCaoBienLaiThuDanhSachChiTietKhoanThuTheoLop(c1Rpt, 11880, 2850, 0, 590, "BienLaiThuDanhSachChiTietKhoanThuTheoLop", dvBienLaiThu, vTitle, vTieuDe, vTuNgayDenNgay, dtKhoanThu)

            'Hiển thị báo cáo
            Dim frm As frmReportView = New frmReportView
            frm.ShowDialog(c1Rpt)
            frm.Dispose()

            ' Reset con trỏ
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub


    ''' <summary>
    ''' Exports the grid's current contents to Excel with two title rows; this handler has no cursor
    ''' handling.
    ''' </summary>
    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            ' Only a missing DataSource is refused; a bound source with no rows is still exported.
            If grdViewBienLai.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo")
            Else
                Dim ExportToExcel As New ExportToExcel()
                Dim arrayOfTitle As New ArrayList()
                ' The first title is fixed to the receipt list wording whatever option is chosen;
                ' the second line uses the combos' Text even when empty, giving "HỌC KỲ :  NĂM HỌC
                ' : ".
                arrayOfTitle.Add(New Xls_title("A1", "A1", "DANH SÁCH BIÊN LAI THU", New Font("Times New Roman", 14, FontStyle.Bold), Color.Black))
                arrayOfTitle.Add(New Xls_title("A2", "A2", "HỌC KỲ : " & cmbHoc_ky.Text & " NĂM HỌC : " & cmbNam_hoc.Text, New Font("Times New Roman", 13, FontStyle.Regular), Color.Black))
                ' Titles occupy cells A1 and A2; the grid, the title list, 3, 1, the font name and
                ' size 12 are passed on to ExportFromDataGridViewToExcel.
                ExportToExcel.ExportFromDataGridViewToExcel(grdViewBienLai, arrayOfTitle, 3, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub

    ' Purpose	: Ðóng form
    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Each print handler disposes its own frmReportView, so closing the form needs no further
        ' cleanup here.
        Me.Close()
    End Sub
End Class
