''' <summary>
''' Tuition collection summary of the annual system (Show_form 526): per student of the chosen classes, the
''' tuition items of a term: balance brought forward, due, exempt, to pay, paid, refunded, balance of the term
''' and final balance; a display filter with the totals, a print by class and an Excel export.
''' frmTongHopDoiTruHocPhi shows the offsets of the same summary.
''' </summary>
Public Class frmTongHopThuHocPhi
    Inherits Form

    Friend WithEvents HeKhoaKhoaLop1 As New HeKhoaKhoaLop With {.Location = New Point(4, 30), .Size = New Size(1100, 28)}
    Friend WithEvents cmbHoc_ky As New ComboBox With {.Location = New Point(70, 62), .Width = 80, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmbNam_hoc As New ComboBox With {.Location = New Point(230, 62), .Width = 110, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents cmbHienThi As New ComboBox With {.Location = New Point(420, 62), .Width = 200, .DropDownStyle = ComboBoxStyle.DropDownList}
    Friend WithEvents grdViewTongHop As New DataGridView With {.Location = New Point(8, 92), .Size = New Size(1094, 510), .ReadOnly = True,
        .AllowUserToAddRows = False, .AllowUserToDeleteRows = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right}
    Friend WithEvents lblTong As New Label With {.Location = New Point(8, 610), .Size = New Size(1094, 20), .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left}
    Friend WithEvents cmdTongHop As New ToolStripButton("Tổng hợp", My.Resources.Resources.ThongKe)
    Friend WithEvents cmdPrint As New ToolStripButton("In báo cáo", My.Resources.Resources.Print)
    Friend WithEvents cmdExcel As New ToolStripButton("Xuất Excel", My.Resources.Resources.Excel)
    Friend WithEvents cmdClose As New ToolStripButton("Đóng", My.Resources.Resources.Close)
    Protected TieuDe As String = "BÁO CÁO TỔNG HỢP HỌC PHÍ "
    Protected BaoCao As String = "DanhSachTongHopTheoLop"

    ''' <summary>Columns of the grid: data column and header.</summary>
    Protected Overridable ReadOnly Property Cot As String(,)
        Get
            Return {{"Ma_sv", "Mã SV"}, {"Ho_ten", "Họ tên"}, {"Ten_lop", "Lớp"}, {"Thieu_thua_ky_truoc", "Thiếu/thừa kỳ trước"}, {"So_tien_phai_nop", "Phải nộp"},
                    {"So_tien_mien_giam", "Miễn giảm"}, {"so_tien_nop", "Phải nộp trong kỳ"}, {"So_tien_da_nop", "Đã nộp"}, {"So_tien_tra_lai", "Trả lại"},
                    {"Thieu_thua", "Thiếu/thừa trong kỳ"}, {"Thieu_thua_cuoi_cung", "Thiếu/thừa cuối cùng"}}
        End Get
    End Property

    Public Sub New()
        Name = "frmTongHopThuHocPhi"
        Text = "Tổng hợp thu học phí"
        ClientSize = New Size(1110, 640)
        KeyPreview = True
        Dim ts As New ToolStrip
        ts.Items.AddRange({cmdTongHop, cmdPrint, cmdExcel, cmdClose})
        Controls.Add(New Label With {.Text = "Học kỳ", .Location = New Point(8, 65), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Năm học", .Location = New Point(165, 65), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Hiển thị", .Location = New Point(360, 65), .AutoSize = True})
        Controls.AddRange({grdViewTongHop, HeKhoaKhoaLop1, cmbHoc_ky, cmbNam_hoc, cmbHienThi, lblTong, ts})
        cmbHienThi.Items.AddRange({"Tất cả", "Còn nợ", "Đã nộp đủ hoặc thừa"})
        For i As Integer = 0 To Cot.GetLength(0) - 1
            Dim c As New DataGridViewTextBoxColumn With {.Name = Cot(i, 0), .DataPropertyName = Cot(i, 0), .HeaderText = Cot(i, 1)}
            If i > 2 Then c.DefaultCellStyle.Format = "N0" : c.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            grdViewTongHop.Columns.Add(c)
        Next
    End Sub

    Private Sub frmTongHopThuHocPhi_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        SetUpDataGridView(grdViewTongHop)
        cmbHienThi.SelectedIndex = 0
    End Sub

    Private Sub frmTongHopThuHocPhi_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>The summary of the chosen term and classes.</summary>
    Protected Overridable Function TongHop() As DataTable
        Return New GarviLin.BLL.Business.BienLaiThu_BLL().TongHop_No_HocPhi_TrongKy(HeKhoaKhoaLop1.ID_he, HeKhoaKhoaLop1.ID_lop_list, cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
    End Function

    Private Sub cmdTongHop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdTongHop.Click
        Try
            Cursor = Cursors.WaitCursor
            grdViewTongHop.DataSource = TongHop().DefaultView
            Loc()
            Cursor = Cursors.Default
            Thongbao("Đã tổng hợp xong !")
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmbHienThi_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbHienThi.SelectedIndexChanged
        Loc()
    End Sub

    ''' <summary>Filters by cmbHienThi (on the final balance) and shows the count and totals of the rows left.</summary>
    Private Sub Loc()
        Dim dv As DataView = TryCast(grdViewTongHop.DataSource, DataView)
        If dv Is Nothing Then Return
        dv.RowFilter = {"", "Thieu_thua_cuoi_cung > 0", "Thieu_thua_cuoi_cung <= 0"}(Math.Max(0, cmbHienThi.SelectedIndex))
        Dim tong = Function(c As String) dv.Cast(Of DataRowView).Sum(Function(r) If(IsDBNull(r(c)), 0D, CDec(r(c))))
        lblTong.Text = "Số SV: " & dv.Count & "   Phải nộp: " & Format(tong("so_tien_nop"), "#,##0") & "   Đã nộp: " & Format(tong("So_tien_da_nop"), "#,##0") &
            "   Thiếu/thừa cuối cùng: " & Format(tong("Thieu_thua_cuoi_cung"), "#,##0")
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdPrint.Click
        Dim dv As DataView = TryCast(grdViewTongHop.DataSource, DataView)
        If dv Is Nothing Then
            Thongbao("Bạn hãy tổng hợp dữ liệu trước khi in !")
            Return
        End If
        Dim rpt As New DataView(dv.Table, dv.RowFilter, "Ten_lop, Ma_sv", DataViewRowState.CurrentRows)
        Call New frmReportView().ShowDialog(BaoCao, rpt, TieuDe & cmbHienThi.Text.ToUpper,
            "HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text, HeKhoaKhoaLop1.Tieu_de, "", False)
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdExcel.Click
        Try
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !")
                Exit Sub
            End If
            Call New GarviLin.UniLibrary.ExportToExcel().ExportFromDataGridViewToExcel(grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClose.Click
        Close()
    End Sub
End Class
