' Shows one student's finances in five grids: fee items, receipts, a summary with totals, and two
' support lists. Everything comes from one BienLaiThu_BLL instance. The student ID in mID_sv is
' the shared state. It is set by the ShowDialog overload, the search button or the student-code
' box. Each of those then calls LoadThongTinTaiChinhSinhVien, which refills every grid and total
' label. Printing and Excel export read back the DataViews bound to the grids, so they output
' exactly the rows currently displayed, including any unit-specific row filter.
Imports GarviLin.BLL.Business

Public Class frmThongTinTaiChinhSinhVien

    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mDot_thu As Integer = 0
    Private mLan_thu As Integer = 0
    Private Loader As Boolean = False
    ''' <summary>
    ''' Current student ID. Zero means no student is loaded, and the Load event then leaves the
    ''' grids unbound. The support-info button passes this value on as it stands.
    ''' </summary>
    Private mID_sv As Integer = 0
    ''' <summary>
    ''' Filled from the loaded student's ID_lop column. It keeps its previous value when that column
    ''' is blank.
    ''' </summary>
    Private mID_lop As Integer = 0
    Private mID_bien_lai As Integer = -1
    Private mEdit As Boolean = False
    ''' <summary>
    ''' Replaced with a fresh instance each time a student code is looked up from the text box.
    ''' </summary>
    Private mclsBL As BienLaiThu_BLL = New BienLaiThu_BLL

    ''' <summary>
    ''' Only the "PELVILIO" unit shows the support button and uses a height of 777. Other units keep
    ''' the designer layout.
    ''' </summary>
    Private Sub TuyBienTheoDonViSudung()
        Select Case gDon_vi_su_dung
            Case "PELVILIO"
                Me.cmdThongTinHoTro.Visible = True
                Me.Height = 777
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Fills the header labels from the student row, then binds each grid to a freshly loaded
    ''' table. Every call rebinds all five grids and recomputes all seven totals, so loading another
    ''' student fully replaces the previous one's data.
    ''' </summary>
    Private Sub LoadThongTinTaiChinhSinhVien(ByVal ID_sv As Integer)
        Dim tbThongTin As DataTable = mclsBL.Load_ThongTin_SinhVien(ID_sv)

        If (tbThongTin.Rows.Count > 0) Then
            Me.labHo_ten.Text = tbThongTin.Rows(0)("Ho_ten")
            Me.labTen_lop.Text = tbThongTin.Rows(0)("Ten_lop").ToString
            Me.txtMa_sv.Text = tbThongTin.Rows(0)("Ma_sv").ToString
            ' A blank ID_lop (DBNull gives "") is skipped, because converting "" to Integer would
            ' throw. A value such as "42" becomes 42.
            If tbThongTin.Rows(0)("ID_lop").ToString <> "" Then
                mID_lop = CType(tbThongTin.Rows(0)("ID_lop").ToString, Integer)
            End If
        End If

        'Doan lay du lieu tai chinh

        Dim tbThongTinKhoanThu As DataTable = mclsBL.Load_DanhsachKhoanThu_All(mID_sv)
        If gDon_vi_su_dung = "PELVILIO" Then
            ' The filter is set on DefaultView and the grid is bound to that view. The hidden rows
            ' stay in the table but are neither shown nor exported.
            tbThongTinKhoanThu.DefaultView.RowFilter = "Khoan_thu_ktx=0"
        End If
        Me.grdViewKhoanThu.DataSource = tbThongTinKhoanThu.DefaultView

        Dim tbBienLai As DataTable = mclsBL.Load_BienLaiThu_SinhVien_List(mID_sv)
        If gDon_vi_su_dung = "PELVILIO" Then
            tbBienLai.DefaultView.RowFilter = "Khoan_thu_ktx=0"
        End If
        Me.grdViewBienLai.DataSource = tbBienLai.DefaultView

        ' Only the view is kept. It is both summed below and bound to the summary grid, so the
        ' totals and the visible rows come from the same filtered set.
        Dim tbTongHopThuNop As DataView = mclsBL.Load_TongHopKhoanThuNop(mID_sv).DefaultView
        If gDon_vi_su_dung = "PELVILIO" Then
            tbTongHopThuNop.RowFilter = "Khoan_thu_ktx=0"
        End If

        ' Decimal totals (Integer would round and overflow past Integer.MaxValue).
        Dim TongPhaiNop, TongMienGiam, TongHoTroHP, TongConPhaiNop, TongDaNop, TongHoanTra, TongThuaThieu As Decimal
        ' Totals are summed over the filtered view, so for "PELVILIO" only rows with
        ' Khoan_thu_ktx=0 count, matching what the grids show. Blank cells (DBNull gives "" from
        ' ToString) are skipped rather than added.
        For i As Integer = 0 To tbTongHopThuNop.Count - 1
            If tbTongHopThuNop(i)("So_tien_phai_nop").ToString <> "" Then
                TongPhaiNop = TongPhaiNop + tbTongHopThuNop(i)("So_tien_phai_nop")
            End If
            If tbTongHopThuNop(i)("So_tien_mien_giam").ToString <> "" Then
                TongMienGiam = TongMienGiam + tbTongHopThuNop(i)("So_tien_mien_giam")
            End If
            If tbTongHopThuNop(i)("So_tien_bu_kinh_phi").ToString <> "" Then
                TongHoTroHP = TongHoTroHP + tbTongHopThuNop(i)("So_tien_bu_kinh_phi")
            End If
            If tbTongHopThuNop(i)("So_tien_con_nop").ToString <> "" Then
                TongConPhaiNop = TongConPhaiNop + tbTongHopThuNop(i)("So_tien_con_nop")
            End If
            If tbTongHopThuNop(i)("So_tien_da_nop").ToString <> "" Then
                TongDaNop = TongDaNop + tbTongHopThuNop(i)("So_tien_da_nop")
            End If
            If tbTongHopThuNop(i)("So_tien_hoan_tra").ToString <> "" Then
                TongHoanTra = TongHoanTra + tbTongHopThuNop(i)("So_tien_hoan_tra")
            End If
            If tbTongHopThuNop(i)("So_tien_thieu_thua").ToString <> "" Then
                TongThuaThieu = TongThuaThieu + tbTongHopThuNop(i)("So_tien_thieu_thua")
            End If
        Next

        ' "###,###0" groups thousands and shows no decimals. A total of 1234567 appears as
        ' "1,234,567", and a total of zero still prints "0" because of the final 0 placeholder.
        lblTong_phai_nop.Text = Format(TongPhaiNop, "###,###0")
        lblTong_mien_giam.Text = Format(TongMienGiam, "###,###0")
        lblTong_ho_tro_hoc_phi.Text = Format(TongHoTroHP, "###,###0")
        lblTong_con_phai_nop.Text = Format(TongConPhaiNop, "###,###0")
        lblTong_da_nop.Text = Format(TongDaNop, "###,###0")
        lblTong_hoan_tra.Text = Format(TongHoanTra, "###,###0")
        lblTong_thua_thieu.Text = Format(TongThuaThieu, "###,###0")
        Me.grdViewTongHop.DataSource = tbTongHopThuNop

        Dim tb As DataTable
        tb = mclsBL.Load_HoTroHP_SinhVien(mID_sv)
        Me.grdViewHoTroHP.DataSource = tb.DefaultView

        Dim tb2 As DataTable
        tb2 = mclsBL.Load_HoTroSHP_SinhVien(mID_sv)
        Me.grdViewHoTroSHP.DataSource = tb2.DefaultView


    End Sub

    ''' <summary>
    ''' Grid setup runs before any data is bound. The unit-specific layout is applied before the
    ''' first load. A form opened with plain ShowDialog has mID_sv = 0 and starts empty until a
    ''' student is found.
    ''' </summary>
    Private Sub frmThongTinTaiChinhSinhVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdViewTongHop)
        SetUpDataGridView(grdViewKhoanThu)
        SetUpDataGridView(grdViewBienLai)
        SetUpDataGridView(grdViewHoTroHP)
        SetUpDataGridView(grdViewHoTroSHP)

        TuyBienTheoDonViSudung()
        If mID_sv > 0 Then LoadThongTinTaiChinhSinhVien(mID_sv)
    End Sub

    Private Sub frmThongTinTaiChinhSinhVien_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim brush As Drawing.Brush
        ' At 90 degrees the gradient runs vertically across the full client size, blending
        ' gBgColor1 into gBgColor2. The brush is disposed straight after filling because it holds
        ' a GDI+ resource.
        brush = New Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(brush, 0, 0, Me.Width, Me.Height)        'Vẽ một hình chữ nhật đặc và đổ bóng
        brush.Dispose()
    End Sub

    ''' <summary>
    ''' The ID must be stored before the base ShowDialog runs. The Load event raised inside that
    ''' call reads mID_sv to decide whether to load data.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ID_sv As Integer)
        mID_sv = ID_sv
        Me.ShowDialog()
    End Sub

    Private Sub btnLoc_sv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoc_sv.Click
        Dim frm As frmSearchSinhVien = New frmSearchSinhVien()
        frm.ShowDialog()
        ' The search form signals a chosen student by setting its Tag to 1. Any other Tag leaves
        ' the current student and grids untouched.
        If frm.Tag = 1 Then
            mID_sv = frm.mID_sv
            If mID_sv > 0 Then
                LoadThongTinTaiChinhSinhVien(mID_sv)
            Else
                ' A pick that returns no positive ID clears the current student. The grids keep
                ' showing the last loaded data.
                mID_sv = 0
                Thongbao("Không tìm thấy học sinh viên , nhập lại mã khác", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                                  "Thông báo", ContentAlignment.MiddleCenter)
            End If
        End If
        frm.Dispose()
    End Sub

    Private Sub txtMa_sv_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMa_sv.KeyDown
        ' Both Enter and Tab trigger the same lookup that the Leave handler performs.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Dim ID_sv As Integer = 0
            ' A blank code never queries the database and just moves focus to the search button.
            If txtMa_sv.Text.Trim <> "" Then
                mclsBL = New BienLaiThu_BLL
                ID_sv = mclsBL.getID_sv(txtMa_sv.Text)
                ' getID_sv returns a positive ID when the code matches. Anything else is treated
                ' as not found, mID_sv is reset to 0 and a message is shown.
                If ID_sv > 0 Then
                    mID_sv = ID_sv
                    LoadThongTinTaiChinhSinhVien(ID_sv)
                Else
                    mID_sv = 0
                    Thongbao("Không tìm thấy học sinh này, nhập lại mã khác", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                                      "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                btnLoc_sv.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repeats the KeyDown lookup when focus leaves the code box, so typing a code and clicking
    ''' elsewhere also loads the student.
    ''' </summary>
    Private Sub txtMa_sv_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa_sv.Leave
        Dim ID_sv As Integer = 0
        If txtMa_sv.Text.Trim <> "" Then
            mclsBL = New BienLaiThu_BLL
            ID_sv = mclsBL.getID_sv(txtMa_sv.Text)
            If ID_sv > 0 Then
                mID_sv = ID_sv
                LoadThongTinTaiChinhSinhVien(ID_sv)
            Else
                mID_sv = 0
                Thongbao("Không tìm thấy học sinh này, nhập lại mã khác", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                                  "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Else
            btnLoc_sv.Focus()
        End If
    End Sub

    Private Sub cmdThongTinHoTro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThongTinHoTro.Click
        Dim frmThongTinTaiChinhHp As frmThongTinTaiChinhSinhVienHoTroHP = New frmThongTinTaiChinhSinhVienHoTroHP
        ' Opens the support form modally for the current mID_sv. It is disposed once that form
        ' closes.
        frmThongTinTaiChinhHp.ShowDialog(mID_sv)
        frmThongTinTaiChinhHp.Dispose()
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try


            Dim Noi_dung As String = ""
            Dim Tu_ngay As String = ""
            Dim Den_ngay As String = ""
            Dim Ma_sv As String = "" 'Mã sinh viên 
            Noi_dung = "BÁO CÁO TỔNG HỢP TÀI CHÍNH SINH VIÊN"
            'Lấy dữ liệu để in báo cáo

            ' Before any student is loaded the grids have no data (said plainly, not as a NullReference).
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim frmRpPreview As frmReportView = New frmReportView
            ' The three grids were all bound to DataViews in LoadThongTinTaiChinhSinhVien, so
            ' these casts rely on a student having been loaded.
            Dim tbChiTiet As DataView = CType(grdViewKhoanThu.DataSource, DataView)
            Dim tbBienLai As DataView = CType(grdViewBienLai.DataSource, DataView)
            Dim tbTongHop As DataView = CType(grdViewTongHop.DataSource, DataView)

            ' The marker columns are added to the underlying table only once. Printing again for
            ' the same loaded data would otherwise throw on a duplicate column name. Loading
            ' another student creates new tables, so the columns are added again.
            If tbBienLai.Table.Columns.Contains("ThuCheck") = False Then
                tbBienLai.Table.Columns.Add("ThuCheck")
                tbBienLai.Table.Columns.Add("ChiCheck")
            End If

            ' The identity columns are added the same way, once per loaded table.
            If tbTongHop.Table.Columns.Contains("Ma_sv") = False Then
                tbTongHop.Table.Columns.Add("Ma_sv")
                tbTongHop.Table.Columns.Add("Ho_ten")
                tbTongHop.Table.Columns.Add("Ten_lop")
            End If

            ' Each visible receipt gets an "x" in exactly one of the two marker columns: ThuCheck
            ' when the Thu flag is true, ChiCheck otherwise. Rows hidden by the view filter are
            ' left unmarked.
            For i As Integer = 0 To tbBienLai.Count - 1
                If CType(tbBienLai(i)("Thu"), Boolean) = True Then
                    tbBienLai(i)("ThuCheck") = "x"
                    tbBienLai(i)("ChiCheck") = ""
                Else
                    tbBienLai(i)("ThuCheck") = ""
                    tbBienLai(i)("ChiCheck") = "x"
                End If
            Next

            ' Copies the student's code, name and class from the form onto every summary row, so
            ' the report can show them from its data source.
            For i As Integer = 0 To tbTongHop.Count - 1
                tbTongHop(i)("Ma_sv") = txtMa_sv.Text
                tbTongHop(i)("Ho_ten") = labHo_ten.Text
                tbTongHop(i)("Ten_lop") = labTen_lop.Text
            Next

            ' Passes three named data sources (summary, fee items, receipts) with the report
            ' title. The date-range arguments are empty strings.
            frmRpPreview.ShowDialog("ThongTinTaiChinhSinhVien", tbTongHop, "ThongTinTaiChinhSinhVienPhaiNop", _
                                    tbChiTiet, "ThongTinTaiChinhSinhVienBienLai", tbBienLai, Noi_dung, Tu_ngay, Den_ngay, "", False)
            frmRpPreview.Dispose()

        Catch ex As Exception
            ' Any failure while preparing or showing the report is reported with its message
            ' instead of propagating.
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                               "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcelThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelThu.Click
        Try
            ' Before a student is loaded the grid has no DataSource, so the export is refused with
            ' a message.
            If grdViewKhoanThu.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim ObjExcel As GarviLin.UniLibrary.ExportToExcel = New GarviLin.UniLibrary.ExportToExcel
            ' Exports from the grid itself, so only rows that pass the view filter reach the
            ' spreadsheet.
            ObjExcel.ExportFromDataGridViewToExcel(grdViewKhoanThu, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcelBienLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelBienLai.Click
        Try
            If grdViewBienLai.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim ObjExcel As GarviLin.UniLibrary.ExportToExcel = New GarviLin.UniLibrary.ExportToExcel
            ' Same export as the fee grid, applied to the receipt grid with the same arguments.
            ObjExcel.ExportFromDataGridViewToExcel(grdViewBienLai, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                                                "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
