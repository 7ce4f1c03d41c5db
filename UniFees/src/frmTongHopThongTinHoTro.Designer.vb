<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTongHopThongTinHoTro
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdTongHop = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.lblHoc_ky = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.lblNam_hoc = New System.Windows.Forms.Label()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.grdViewTongHop = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tin_chi_ho_tro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_ho_tro_hoc_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_thang_ho_tro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_ho_tro_sinh_hoat_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_ho_tro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTong = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTongHop, Me.cmdPrint, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmdTongHop.Image = Global.UniFees.My.Resources.Resources.ThongKe
        Me.cmdTongHop.Name = "cmdTongHop"
        Me.cmdTongHop.Text = "Tổng hợp"
        Me.cmdPrint.Image = Global.UniFees.My.Resources.Resources.Print
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = "In"
        Me.cmdExcel.Image = Global.UniFees.My.Resources.Resources.Excel
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.Text = "Xuất Excel"
        Me.cmdClose.Image = Global.UniFees.My.Resources.Resources.Close
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Đóng"
        '
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Location = New System.Drawing.Point(4, 28)
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1100, 28)
        '
        Me.lblHoc_ky.AutoSize = True
        Me.lblHoc_ky.BackColor = System.Drawing.Color.Transparent
        Me.lblHoc_ky.Location = New System.Drawing.Point(4, 65)
        Me.lblHoc_ky.Name = "lblHoc_ky"
        Me.lblHoc_ky.Text = "Học kỳ"
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Location = New System.Drawing.Point(54, 62)
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(60, 21)
        Me.lblNam_hoc.AutoSize = True
        Me.lblNam_hoc.BackColor = System.Drawing.Color.Transparent
        Me.lblNam_hoc.Location = New System.Drawing.Point(129, 65)
        Me.lblNam_hoc.Name = "lblNam_hoc"
        Me.lblNam_hoc.Text = "Năm học"
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(189, 62)
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(100, 21)
        '
        'grdViewTongHop
        '
        Me.grdViewTongHop.AllowUserToAddRows = False
        Me.grdViewTongHop.AllowUserToDeleteRows = False
        Me.grdViewTongHop.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdViewTongHop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.Ma_sv, Me.Ho_ten, Me.Ten_lop, Me.So_tin_chi_ho_tro, Me.So_tien_ho_tro_hoc_phi, Me.So_thang_ho_tro, Me.So_tien_ho_tro_sinh_hoat_phi, Me.So_tien_ho_tro})
        Me.grdViewTongHop.Location = New System.Drawing.Point(4, 92)
        Me.grdViewTongHop.Name = "grdViewTongHop"
        Me.grdViewTongHop.ReadOnly = True
        Me.grdViewTongHop.Size = New System.Drawing.Size(1092, 512)
        Cot(Me.STT, "STT", "STT", 40, "")
        Cot(Me.Ma_sv, "Ma_sv", "Mã SV", 90, "")
        Cot(Me.Ho_ten, "Ho_ten", "Họ tên", 160, "")
        Cot(Me.Ten_lop, "Ten_lop", "Lớp", 100, "")
        Cot(Me.So_tin_chi_ho_tro, "So_tin_chi_ho_tro", "Số TC hỗ trợ", 70, "#,##0.#")
        Cot(Me.So_tien_ho_tro_hoc_phi, "So_tien_ho_tro_hoc_phi", "Hỗ trợ học phí", 110, "#,##0")
        Cot(Me.So_thang_ho_tro, "So_thang_ho_tro", "Số tháng hỗ trợ SHP", 70, "")
        Cot(Me.So_tien_ho_tro_sinh_hoat_phi, "So_tien_ho_tro_sinh_hoat_phi", "Hỗ trợ sinh hoạt phí", 110, "#,##0")
        Cot(Me.So_tien_ho_tro, "So_tien_ho_tro", "Tổng hỗ trợ", 110, "#,##0")
        '
        Me.lblTong.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblTong.AutoSize = True
        Me.lblTong.BackColor = System.Drawing.Color.Transparent
        Me.lblTong.ForeColor = System.Drawing.Color.Maroon
        Me.lblTong.Location = New System.Drawing.Point(4, 612)
        Me.lblTong.Name = "lblTong"
        '
        'frmTongHopThongTinHoTro
        '
        Me.ClientSize = New System.Drawing.Size(1100, 640)
        Me.Controls.Add(Me.lblTong)
        Me.Controls.Add(Me.grdViewTongHop)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.lblNam_hoc)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.lblHoc_ky)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmTongHopThongTinHoTro"
        Me.Text = "Tổng hợp thông tin hỗ trợ"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Sub Cot(ByVal c As System.Windows.Forms.DataGridViewTextBoxColumn, ByVal field As String, ByVal header As String, ByVal width As Integer, ByVal fmt As String)
        c.DataPropertyName = field
        c.HeaderText = header
        c.Name = field
        c.Width = width
        If fmt <> "" Then
            c.DefaultCellStyle.Format = fmt
            c.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        End If
    End Sub

    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdTongHop As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents lblHoc_ky As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents lblNam_hoc As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents grdViewTongHop As System.Windows.Forms.DataGridView
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_ho_tro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_ho_tro_hoc_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_thang_ho_tro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_ho_tro_sinh_hoat_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_ho_tro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTong As System.Windows.Forms.Label
End Class
