' Loads a fee summary for the chosen class selection, term, school year and optional date range
' into a grid, and totals the due, paid, refunded and outstanding columns into labels. The load
' handler fills the filter controls. The summary button assigns the result's DataView to the grid.
' The report and Excel buttons both work from that grid data, so they show whatever the last
' summary loaded.
Option Explicit On

Imports GarviLin.BLL.Business
Imports C1.Win.C1Report
Public Class frmTongHopBaoCaoThuChi
    ''' <summary>
    ''' Becomes True only at the end of the load handler, after every filter control has been
    ''' filled.
    ''' </summary>
    Private Loader As Boolean = False
    Dim mclsBL As New BienLaiThu_BLL
    Private Sub frmTongHopBaoCaoThuChi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        ' Leaves no term selected by default, so a summary run without a term choice covers all
        ' terms.
        cmbHoc_ky.SelectedIndex = -1
        cmbHoc_ky.SelectedIndex = -1
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        SetUpDataGridView(grdViewTongHop)
        Loader = True
    End Sub

    Private Sub frmTongHopBaoCaoThuChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim r As New Rectangle(0, 0, Me.Width, Me.Height)
        ' The 90-degree angle makes the gradient run vertically over the whole form. The brush is
        ' disposed after the fill because it holds GDI resources.
        Dim b As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(r, gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(b, 0, 0, Me.Width, Me.Height)
        b.Dispose()
    End Sub

    Private Sub frmTongHopBaoCaoThuChi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub cmdTongHop_LopTinChi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop_LopTinChi.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim hocky As String = ""
            ' A term with a positive value filters to that one term. Otherwise the list "1,2,3,4"
            ' requests every term of the year.
            If cmbHoc_ky.SelectedValue > 0 Then
                hocky = cmbHoc_ky.SelectedValue.ToString
            Else
                hocky = "1,2,3,4" 'nam
            End If
            Dim dt As DataTable
            ' The date-range query runs only when both pickers are checked. If just one is
            ' checked, the range is ignored.
            If dtpTu_ngay.Checked And dtpDen_ngay.Checked Then
                dt = mclsBL.Load_BaoCaoTongHopThuChiTuNgayDenNgay(HeKhoaKhoaLop1.ID_lop_list, hocky, cmbNam_hoc.Text, dtpTu_ngay.Value, dtpDen_ngay.Value)
            Else
                dt = mclsBL.Load_BaoCaoTongHopThuChi(HeKhoaKhoaLop1.ID_lop_list, hocky, cmbNam_hoc.Text)
            End If
            grdViewTongHop.DataSource = dt.DefaultView

            Dim tongdanop As Double
            Dim tongphainop As Double
            Dim tonghoantra As Double
            Dim tongthieu As Double
            ' Cells whose text is empty are skipped, so blank values add nothing. For example,
            ' 100, blank and 250 sum to 350.
            For i As Integer = 0 To dt.Rows.Count - 1
                If dt.Rows(i)("So_tien_phai_nop").ToString <> "" Then tongphainop += dt.Rows(i)("So_tien_phai_nop")
                If dt.Rows(i)("So_tien_da_nop").ToString <> "" Then tongdanop += dt.Rows(i)("So_tien_da_nop")
                If dt.Rows(i)("So_tien_hoan_tra").ToString <> "" Then tonghoantra += dt.Rows(i)("So_tien_hoan_tra")
                If dt.Rows(i)("So_tien_thieu").ToString <> "" Then tongthieu += dt.Rows(i)("So_tien_thieu")
            Next
            ' Adds thousands separators and always shows at least one digit: 1234567 becomes
            ' "1,234,567" and 0 becomes "0".
            lblTong_phai_nop.Text = Format(tongphainop, "###,###0")
            lblTong_da_nop.Text = Format(tongdanop, "###,###0")
            lblTong_hoan_tra.Text = Format(tonghoantra, "###,###0")
            lblTong_thieu.Text = Format(tongthieu, "###,###0")
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' The cursor is reset here as well, so a failed query does not leave the wait cursor
            ' showing.
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdBaoCao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBaoCao.Click
        Try
            Dim tieude As String = ""
            Dim ghichu As String = ""
            Dim tailieu As String = ""
            Dim truong As String = ""

            tieude = "BÁO CÁO TỔNG HỢP THU CHI"
            ' The subtitle is built only from the filters that are set. With no term, year or
            ' range, it stays empty.
            If cmbHoc_ky.SelectedIndex >= 0 Then ghichu = ghichu & " HỌC KỲ " & cmbHoc_ky.Text
            If cmbNam_hoc.SelectedIndex >= 0 Then ghichu = ghichu & " NĂM HỌC " & cmbNam_hoc.Text

            If dtpTu_ngay.Checked And dtpDen_ngay.Checked Then
                ghichu &= " (Từ ngày " & dtpTu_ngay.Value.ToShortDateString & " đến ngày " & dtpDen_ngay.Value.ToShortDateString & ")"
            End If

            tailieu = HeKhoaKhoaLop1.Tieu_de
            Dim frm As frmReportView = New frmReportView
            ' The report reads the grid's current view, so it reflects the last summary and any
            ' sorting applied in the grid.
            Dim dv As DataView = CType(grdViewTongHop.DataSource, DataView)
            frm.ShowDialog("DanhSachTongHopBaoCaoThuChi", dv, tieude, ghichu, tailieu, "", False)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            ' Only a missing source is rejected. An empty result table is still exported.
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim cls As GarviLin.UniLibrary.ExportToExcel = New GarviLin.UniLibrary.ExportToExcel
            cls.ExportFromDataGridViewToExcel(grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
