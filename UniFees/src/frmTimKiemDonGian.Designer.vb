<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimKiemDonGian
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
        Me.pnlDieu_kien = New System.Windows.Forms.Panel()
        Me.lblMa_sv = New System.Windows.Forms.Label()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.lblHo_ten = New System.Windows.Forms.Label()
        Me.txtHo_ten = New System.Windows.Forms.TextBox()
        Me.lblNgay_sinh = New System.Windows.Forms.Label()
        Me.dtpNgay_sinh = New System.Windows.Forms.DateTimePicker()
        Me.cmdSearch = New System.Windows.Forms.Button()
        Me.grdDanhSachSinhVien = New System.Windows.Forms.DataGridView()
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_sinh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gioi_tinh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_he = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_khoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Khoa_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.pnlLenh = New System.Windows.Forms.Panel()
        Me.lblSo_sv = New System.Windows.Forms.Label()
        Me.cmdThongTinTaiChinh = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.pnlDieu_kien.SuspendLayout()
        CType(Me.grdDanhSachSinhVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlLenh.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlDieu_kien
        '
        Me.pnlDieu_kien.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblMa_sv, Me.txtMa_sv, Me.lblHo_ten, Me.txtHo_ten, Me.lblNgay_sinh, Me.dtpNgay_sinh, Me.cmdSearch})
        Me.pnlDieu_kien.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlDieu_kien.Name = "pnlDieu_kien"
        Me.pnlDieu_kien.Size = New System.Drawing.Size(1000, 44)
        '
        Me.lblMa_sv.AutoSize = True
        Me.lblMa_sv.Location = New System.Drawing.Point(12, 15)
        Me.lblMa_sv.Name = "lblMa_sv"
        Me.lblMa_sv.Text = "Mã sinh viên"
        Me.txtMa_sv.Location = New System.Drawing.Point(95, 12)
        Me.txtMa_sv.Name = "txtMa_sv"
        Me.txtMa_sv.Size = New System.Drawing.Size(120, 20)
        Me.txtMa_sv.TabIndex = 0
        Me.lblHo_ten.AutoSize = True
        Me.lblHo_ten.Location = New System.Drawing.Point(230, 15)
        Me.lblHo_ten.Name = "lblHo_ten"
        Me.lblHo_ten.Text = "Họ tên"
        Me.txtHo_ten.Location = New System.Drawing.Point(280, 12)
        Me.txtHo_ten.Name = "txtHo_ten"
        Me.txtHo_ten.Size = New System.Drawing.Size(200, 20)
        Me.txtHo_ten.TabIndex = 1
        Me.lblNgay_sinh.AutoSize = True
        Me.lblNgay_sinh.Location = New System.Drawing.Point(495, 15)
        Me.lblNgay_sinh.Name = "lblNgay_sinh"
        Me.lblNgay_sinh.Text = "Ngày sinh"
        Me.dtpNgay_sinh.Checked = False
        Me.dtpNgay_sinh.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_sinh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_sinh.Location = New System.Drawing.Point(560, 12)
        Me.dtpNgay_sinh.Name = "dtpNgay_sinh"
        Me.dtpNgay_sinh.ShowCheckBox = True
        Me.dtpNgay_sinh.Size = New System.Drawing.Size(125, 20)
        Me.dtpNgay_sinh.TabIndex = 2
        Me.cmdSearch.Location = New System.Drawing.Point(700, 10)
        Me.cmdSearch.Name = "cmdSearch"
        Me.cmdSearch.Size = New System.Drawing.Size(90, 24)
        Me.cmdSearch.TabIndex = 3
        Me.cmdSearch.Text = "Tìm kiếm"
        '
        'grdDanhSachSinhVien
        '
        Me.grdDanhSachSinhVien.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ma_sv, Me.Ho_ten, Me.Ngay_sinh, Me.Gioi_tinh, Me.Ten_lop, Me.Ten_he, Me.Ten_khoa, Me.Khoa_hoc})
        Me.grdDanhSachSinhVien.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdDanhSachSinhVien.Name = "grdDanhSachSinhVien"
        Me.grdDanhSachSinhVien.ReadOnly = True
        Me.grdDanhSachSinhVien.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDanhSachSinhVien.TabIndex = 4
        Me.Ma_sv.DataPropertyName = "Ma_sv"
        Me.Ma_sv.HeaderText = "Mã SV"
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        Me.Ho_ten.HeaderText = "Họ tên"
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.Width = 180
        Me.Ngay_sinh.DataPropertyName = "Ngay_sinh"
        Me.Ngay_sinh.DefaultCellStyle.Format = "dd/MM/yyyy"
        Me.Ngay_sinh.HeaderText = "Ngày sinh"
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Gioi_tinh.DataPropertyName = "Gioi_tinh"
        Me.Gioi_tinh.HeaderText = "Giới tính"
        Me.Gioi_tinh.Name = "Gioi_tinh"
        Me.Gioi_tinh.Width = 70
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        Me.Ten_lop.HeaderText = "Lớp"
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_he.DataPropertyName = "Ten_he"
        Me.Ten_he.HeaderText = "Hệ"
        Me.Ten_he.Name = "Ten_he"
        Me.Ten_khoa.DataPropertyName = "Ten_khoa"
        Me.Ten_khoa.HeaderText = "Khoa"
        Me.Ten_khoa.Name = "Ten_khoa"
        Me.Ten_khoa.Width = 160
        Me.Khoa_hoc.DataPropertyName = "Khoa_hoc"
        Me.Khoa_hoc.HeaderText = "Khóa"
        Me.Khoa_hoc.Name = "Khoa_hoc"
        Me.Khoa_hoc.Width = 60
        '
        'pnlLenh
        '
        Me.pnlLenh.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblSo_sv, Me.cmdThongTinTaiChinh, Me.cmdClose})
        Me.pnlLenh.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlLenh.Name = "pnlLenh"
        Me.pnlLenh.Size = New System.Drawing.Size(1000, 40)
        Me.lblSo_sv.AutoSize = True
        Me.lblSo_sv.Location = New System.Drawing.Point(12, 13)
        Me.lblSo_sv.Name = "lblSo_sv"
        Me.cmdThongTinTaiChinh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdThongTinTaiChinh.Location = New System.Drawing.Point(760, 8)
        Me.cmdThongTinTaiChinh.Name = "cmdThongTinTaiChinh"
        Me.cmdThongTinTaiChinh.Size = New System.Drawing.Size(135, 24)
        Me.cmdThongTinTaiChinh.TabIndex = 5
        Me.cmdThongTinTaiChinh.Text = "Thông tin tài chính"
        Me.cmdClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdClose.Location = New System.Drawing.Point(905, 8)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(80, 24)
        Me.cmdClose.TabIndex = 6
        Me.cmdClose.Text = "Đóng"
        '
        'frmTimKiemDonGian
        '
        Me.AcceptButton = Me.cmdSearch
        Me.ClientSize = New System.Drawing.Size(1000, 520)
        Me.Controls.Add(Me.grdDanhSachSinhVien)
        Me.Controls.Add(Me.pnlLenh)
        Me.Controls.Add(Me.pnlDieu_kien)
        Me.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Name = "frmTimKiemDonGian"
        Me.Text = "Tìm kiếm sinh viên"
        Me.pnlDieu_kien.ResumeLayout(False)
        Me.pnlDieu_kien.PerformLayout()
        CType(Me.grdDanhSachSinhVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlLenh.ResumeLayout(False)
        Me.pnlLenh.PerformLayout()
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents pnlDieu_kien As System.Windows.Forms.Panel
    Friend WithEvents lblMa_sv As System.Windows.Forms.Label
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents lblHo_ten As System.Windows.Forms.Label
    Friend WithEvents txtHo_ten As System.Windows.Forms.TextBox
    Friend WithEvents lblNgay_sinh As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_sinh As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdSearch As System.Windows.Forms.Button
    Friend WithEvents grdDanhSachSinhVien As System.Windows.Forms.DataGridView
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_sinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gioi_tinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_he As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_khoa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Khoa_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents pnlLenh As System.Windows.Forms.Panel
    Friend WithEvents lblSo_sv As System.Windows.Forms.Label
    Friend WithEvents cmdThongTinTaiChinh As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
