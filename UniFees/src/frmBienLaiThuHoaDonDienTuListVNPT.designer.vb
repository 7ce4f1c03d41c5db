Partial Class frmBienLaiThuHoaDonDienTuListVNPT
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdList = New System.Windows.Forms.ToolStripButton()
        Me.cmdCreateHoaDon = New System.Windows.Forms.ToolStripButton()
        Me.cmdHuyHoaDon = New System.Windows.Forms.ToolStripButton()
        Me.cmdDieuChinhHD = New System.Windows.Forms.ToolStripButton()
        Me.cmdThayTheHD = New System.Windows.Forms.ToolStripButton()
        Me.cmdLuuNguoidung = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.InHDDTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InHDCDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HDCDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.optPhieu_chi = New System.Windows.Forms.RadioButton()
        Me.optPhieu_thu = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmbTrangThaiHoaDon = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSo_phieu = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_chu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_ky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nam_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noi_dung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ghi_chu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TenHeThongVNPT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.idTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.invoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.invoice_date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.invocieStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.signStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtNguoi_thu = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtpNgay_phat_hanh = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDot_thu = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbLoai_thu = New System.Windows.Forms.ComboBox()
        Me.txtNgan_hang = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboHDDT = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cboHeThongHDDT = New System.Windows.Forms.ComboBox()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.cboLoaiDieuChinh = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.dtpTuNgayPH = New System.Windows.Forms.DateTimePicker()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.dtpDenNgayPH = New System.Windows.Forms.DateTimePicker()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdCreateHoaDon, Me.cmdHuyHoaDon, Me.cmdDieuChinhHD, Me.cmdThayTheHD, Me.ToolStripButton1, Me.cmdLuuNguoidung, Me.cmdClose, Me.ToolStripDropDownButton1, Me.ToolStripDropDownButton2})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1155, 27)
        Me.ToolStrip.TabIndex = 70
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdList
        '
        Me.cmdList.Image = My.Resources.Resources.search_pointer
        Me.cmdList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdList.Name = "cmdList"
        Me.cmdList.Size = New System.Drawing.Size(81, 24)
        Me.cmdList.Text = "Liệt kê"
        '
        'cmdCreateHoaDon
        '
        Me.cmdCreateHoaDon.Image = My.Resources.Resources.Edit
        Me.cmdCreateHoaDon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCreateHoaDon.Name = "cmdCreateHoaDon"
        Me.cmdCreateHoaDon.Size = New System.Drawing.Size(109, 24)
        Me.cmdCreateHoaDon.Text = "Tạo HDDT"
        '
        'cmdHuyHoaDon
        '
        Me.cmdHuyHoaDon.Image = My.Resources.Resources.Cancel
        Me.cmdHuyHoaDon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdHuyHoaDon.Name = "cmdHuyHoaDon"
        Me.cmdHuyHoaDon.Size = New System.Drawing.Size(111, 24)
        Me.cmdHuyHoaDon.Text = "Huỷ HDDT"
        '
        'cmdDieuChinhHD
        '
        Me.cmdDieuChinhHD.Image = My.Resources.Resources.contract
        Me.cmdDieuChinhHD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDieuChinhHD.Name = "cmdDieuChinhHD"
        Me.cmdDieuChinhHD.Size = New System.Drawing.Size(112, 24)
        Me.cmdDieuChinhHD.Text = "Điều chỉnh"
        Me.cmdDieuChinhHD.Visible = False
        '
        'cmdThayTheHD
        '
        Me.cmdThayTheHD.Image = My.Resources.Resources.replace
        Me.cmdThayTheHD.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdThayTheHD.Name = "cmdThayTheHD"
        Me.cmdThayTheHD.Size = New System.Drawing.Size(96, 24)
        Me.cmdThayTheHD.Text = "Thay thế"
        Me.cmdThayTheHD.Visible = False
        '
        'cmdLuuNguoidung
        '
        Me.cmdLuuNguoidung.Image = My.Resources.Resources.Save
        Me.cmdLuuNguoidung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLuuNguoidung.Name = "cmdLuuNguoidung"
        Me.cmdLuuNguoidung.Size = New System.Drawing.Size(194, 24)
        Me.cmdLuuNguoidung.Text = "Cập nhật thông tin HD"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Excel
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(110, 24)
        Me.ToolStripButton1.Text = "Xuất Excel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(73, 24)
        Me.cmdClose.Text = "Thoát"
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InHDDTToolStripMenuItem, Me.InHDCDToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.Print
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(85, 24)
        Me.ToolStripDropDownButton1.Text = "In HD"
        '
        'InHDDTToolStripMenuItem
        '
        Me.InHDDTToolStripMenuItem.Image = My.Resources.Resources.Print
        Me.InHDDTToolStripMenuItem.Name = "InHDDTToolStripMenuItem"
        Me.InHDDTToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.InHDDTToolStripMenuItem.Text = "In HDDT"
        '
        'InHDCDToolStripMenuItem
        '
        Me.InHDCDToolStripMenuItem.Image = My.Resources.Resources.Print
        Me.InHDCDToolStripMenuItem.Name = "InHDCDToolStripMenuItem"
        Me.InHDCDToolStripMenuItem.Size = New System.Drawing.Size(224, 26)
        Me.InHDCDToolStripMenuItem.Text = "In HDCD"
        Me.InHDCDToolStripMenuItem.Visible = False
        '
        'ToolStripDropDownButton2
        '
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton2, Me.HDCDToolStripMenuItem, Me.ToolStripButton3})
        Me.ToolStripDropDownButton2.Image = My.Resources.Resources.iconfinder_gmail_132837__1_
        Me.ToolStripDropDownButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Size = New System.Drawing.Size(104, 24)
        Me.ToolStripDropDownButton2.Text = "Gửi mail"
        Me.ToolStripDropDownButton2.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.Image = My.Resources.Resources.iconfinder_gmail_132837__1_
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(243, 26)
        Me.ToolStripButton2.Text = "Hóa đơn điện tử"
        '
        'HDCDToolStripMenuItem
        '
        Me.HDCDToolStripMenuItem.Image = My.Resources.Resources.iconfinder_gmail_132837__1_
        Me.HDCDToolStripMenuItem.Name = "HDCDToolStripMenuItem"
        Me.HDCDToolStripMenuItem.Size = New System.Drawing.Size(243, 26)
        Me.HDCDToolStripMenuItem.Text = "Hóa đơn chuyển đổi"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.Image = My.Resources.Resources.iconfinder_gmail_132837__1_
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(243, 26)
        Me.ToolStripButton3.Text = "Xác nhận"
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Location = New System.Drawing.Point(60, 61)
        Me.cmbHoc_ky.MaxDropDownItems = 5
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(49, 27)
        Me.cmbHoc_ky.TabIndex = 100
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(185, 61)
        Me.cmbNam_hoc.MaxDropDownItems = 5
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(102, 27)
        Me.cmbNam_hoc.TabIndex = 101
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(-5, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 24)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Học kỳ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(112, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 24)
        Me.Label5.TabIndex = 104
        Me.Label5.Text = "Năm học:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDen_ngay.Location = New System.Drawing.Point(669, 62)
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        Me.dtpDen_ngay.Size = New System.Drawing.Size(111, 27)
        Me.dtpDen_ngay.TabIndex = 107
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(583, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 24)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Đến ngày:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(397, 61)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 24)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Từ ngày:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay.Location = New System.Drawing.Point(473, 62)
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        Me.dtpTu_ngay.Size = New System.Drawing.Size(103, 27)
        Me.dtpTu_ngay.TabIndex = 106
        '
        'optPhieu_chi
        '
        Me.optPhieu_chi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optPhieu_chi.BackColor = System.Drawing.Color.Transparent
        Me.optPhieu_chi.Location = New System.Drawing.Point(1016, 316)
        Me.optPhieu_chi.Name = "optPhieu_chi"
        Me.optPhieu_chi.Size = New System.Drawing.Size(86, 23)
        Me.optPhieu_chi.TabIndex = 115
        Me.optPhieu_chi.Text = "Phiếu chi"
        Me.optPhieu_chi.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optPhieu_chi.UseVisualStyleBackColor = False
        Me.optPhieu_chi.Visible = False
        '
        'optPhieu_thu
        '
        Me.optPhieu_thu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.optPhieu_thu.BackColor = System.Drawing.Color.Transparent
        Me.optPhieu_thu.Checked = True
        Me.optPhieu_thu.Location = New System.Drawing.Point(902, 316)
        Me.optPhieu_thu.Name = "optPhieu_thu"
        Me.optPhieu_thu.Size = New System.Drawing.Size(95, 23)
        Me.optPhieu_thu.TabIndex = 114
        Me.optPhieu_thu.TabStop = True
        Me.optPhieu_thu.Text = "Phiếu thu"
        Me.optPhieu_thu.UseVisualStyleBackColor = False
        Me.optPhieu_thu.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label20.Location = New System.Drawing.Point(975, 147)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 24)
        Me.Label20.TabIndex = 132
        Me.Label20.Text = "Tổng số phiếu:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTrangThaiHoaDon
        '
        Me.cmbTrangThaiHoaDon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrangThaiHoaDon.Items.AddRange(New Object() {"Chưa tạo", "Đã tạo", "Đã hủy", "Đã điều chỉnh", "Đã thay thế"})
        Me.cmbTrangThaiHoaDon.Location = New System.Drawing.Point(335, 92)
        Me.cmbTrangThaiHoaDon.MaxDropDownItems = 5
        Me.cmbTrangThaiHoaDon.Name = "cmbTrangThaiHoaDon"
        Me.cmbTrangThaiHoaDon.Size = New System.Drawing.Size(126, 27)
        Me.cmbTrangThaiHoaDon.TabIndex = 136
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(225, 92)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 24)
        Me.Label6.TabIndex = 137
        Me.Label6.Text = "Trạng thái HĐ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSo_phieu
        '
        Me.lblSo_phieu.BackColor = System.Drawing.Color.Transparent
        Me.lblSo_phieu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblSo_phieu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_phieu.Location = New System.Drawing.Point(1089, 147)
        Me.lblSo_phieu.Name = "lblSo_phieu"
        Me.lblSo_phieu.Size = New System.Drawing.Size(54, 24)
        Me.lblSo_phieu.TabIndex = 133
        Me.lblSo_phieu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Location = New System.Drawing.Point(987, 357)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 24)
        Me.Label12.TabIndex = 142
        Me.Label12.Text = "(*)"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label12.Visible = False
        '
        'chkAll
        '
        Me.chkAll.AutoSize = True
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Location = New System.Drawing.Point(45, 152)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(115, 23)
        Me.chkAll.TabIndex = 160
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'txtMa_sv
        '
        Me.txtMa_sv.Location = New System.Drawing.Point(851, 62)
        Me.txtMa_sv.Name = "txtMa_sv"
        Me.txtMa_sv.Size = New System.Drawing.Size(99, 27)
        Me.txtMa_sv.TabIndex = 161
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(784, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 24)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "Mã SV:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdViewBienLai
        '
        Me.grdViewBienLai.AllowUserToAddRows = False
        Me.grdViewBienLai.AllowUserToDeleteRows = False
        Me.grdViewBienLai.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdViewBienLai.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewBienLai.ColumnHeadersHeight = 40
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.So_phieu_header, Me.So_phieu, Me.Ngay_thu, Me.Ma_sv, Me.Ho_ten, Me.Ten_lop, Me.So_tien, Me.So_tien_chu, Me.Hoc_ky, Me.Nam_hoc, Me.Noi_dung, Me.Ghi_chu, Me.TenHeThongVNPT, Me.idTransaction, Me.invoiceNo, Me.invoice_date, Me.invocieStatus, Me.signStatus})
        Me.grdViewBienLai.Location = New System.Drawing.Point(0, 174)
        Me.grdViewBienLai.Name = "grdViewBienLai"
        Me.grdViewBienLai.RowHeadersWidth = 30
        Me.grdViewBienLai.Size = New System.Drawing.Size(1155, 499)
        Me.grdViewBienLai.TabIndex = 164
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.FalseValue = "0"
        Me.Chon.HeaderText = "Chọn"
        Me.Chon.MinimumWidth = 6
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chon.TrueValue = "1"
        Me.Chon.Width = 45
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_header.DefaultCellStyle = DataGridViewCellStyle2
        Me.So_phieu_header.HeaderText = "Ký hiệu"
        Me.So_phieu_header.MinimumWidth = 6
        Me.So_phieu_header.Name = "So_phieu_header"
        Me.So_phieu_header.ReadOnly = True
        Me.So_phieu_header.Width = 65
        '
        'So_phieu
        '
        Me.So_phieu.DataPropertyName = "So_phieu"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu.DefaultCellStyle = DataGridViewCellStyle3
        Me.So_phieu.HeaderText = "Số phiếu"
        Me.So_phieu.MinimumWidth = 80
        Me.So_phieu.Name = "So_phieu"
        Me.So_phieu.ReadOnly = True
        Me.So_phieu.Width = 80
        '
        'Ngay_thu
        '
        Me.Ngay_thu.DataPropertyName = "Ngay_thu"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.Ngay_thu.DefaultCellStyle = DataGridViewCellStyle4
        Me.Ngay_thu.HeaderText = "Ngày tháng"
        Me.Ngay_thu.MinimumWidth = 80
        Me.Ngay_thu.Name = "Ngay_thu"
        Me.Ngay_thu.ReadOnly = True
        Me.Ngay_thu.Width = 90
        '
        'Ma_sv
        '
        Me.Ma_sv.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ma_sv.DefaultCellStyle = DataGridViewCellStyle5
        Me.Ma_sv.HeaderText = "Mã SV"
        Me.Ma_sv.MinimumWidth = 100
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.ReadOnly = True
        Me.Ma_sv.Width = 125
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ho_ten.DefaultCellStyle = DataGridViewCellStyle6
        Me.Ho_ten.HeaderText = "Họ và tên"
        Me.Ho_ten.MinimumWidth = 140
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        Me.Ho_ten.Width = 140
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ten_lop.DefaultCellStyle = DataGridViewCellStyle7
        Me.Ten_lop.HeaderText = "Tên lớp"
        Me.Ten_lop.MinimumWidth = 6
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        Me.Ten_lop.Width = 125
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle8
        Me.So_tien.HeaderText = "Số tiền"
        Me.So_tien.MinimumWidth = 90
        Me.So_tien.Name = "So_tien"
        Me.So_tien.ReadOnly = True
        Me.So_tien.Width = 90
        '
        'So_tien_chu
        '
        Me.So_tien_chu.DataPropertyName = "So_tien_chu"
        Me.So_tien_chu.HeaderText = "Số tiền chữ"
        Me.So_tien_chu.MinimumWidth = 6
        Me.So_tien_chu.Name = "So_tien_chu"
        Me.So_tien_chu.Width = 125
        '
        'Hoc_ky
        '
        Me.Hoc_ky.DataPropertyName = "Hoc_ky"
        Me.Hoc_ky.HeaderText = "Học kỳ"
        Me.Hoc_ky.MinimumWidth = 6
        Me.Hoc_ky.Name = "Hoc_ky"
        Me.Hoc_ky.Width = 50
        '
        'Nam_hoc
        '
        Me.Nam_hoc.DataPropertyName = "Nam_hoc"
        Me.Nam_hoc.HeaderText = "Năm học"
        Me.Nam_hoc.MinimumWidth = 6
        Me.Nam_hoc.Name = "Nam_hoc"
        Me.Nam_hoc.Width = 125
        '
        'Noi_dung
        '
        Me.Noi_dung.DataPropertyName = "Noi_dung"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Noi_dung.DefaultCellStyle = DataGridViewCellStyle9
        Me.Noi_dung.HeaderText = "Nội dung"
        Me.Noi_dung.MinimumWidth = 200
        Me.Noi_dung.Name = "Noi_dung"
        Me.Noi_dung.ReadOnly = True
        Me.Noi_dung.Width = 250
        '
        'Ghi_chu
        '
        Me.Ghi_chu.DataPropertyName = "Ghi_chu"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ghi_chu.DefaultCellStyle = DataGridViewCellStyle10
        Me.Ghi_chu.HeaderText = "Ghi chú"
        Me.Ghi_chu.MinimumWidth = 6
        Me.Ghi_chu.Name = "Ghi_chu"
        Me.Ghi_chu.ReadOnly = True
        Me.Ghi_chu.Width = 125
        '
        'TenHeThongVNPT
        '
        Me.TenHeThongVNPT.DataPropertyName = "TenHeThongVNPT"
        Me.TenHeThongVNPT.HeaderText = "Hệ thống HDDT"
        Me.TenHeThongVNPT.MinimumWidth = 6
        Me.TenHeThongVNPT.Name = "TenHeThongVNPT"
        Me.TenHeThongVNPT.Width = 125
        '
        'idTransaction
        '
        Me.idTransaction.DataPropertyName = "idTransaction"
        Me.idTransaction.HeaderText = "Id phiên giao dịch"
        Me.idTransaction.MinimumWidth = 6
        Me.idTransaction.Name = "idTransaction"
        Me.idTransaction.Width = 125
        '
        'invoiceNo
        '
        Me.invoiceNo.DataPropertyName = "invoiceNo"
        Me.invoiceNo.HeaderText = "Số hóa đơn"
        Me.invoiceNo.MinimumWidth = 6
        Me.invoiceNo.Name = "invoiceNo"
        Me.invoiceNo.Width = 125
        '
        'invoice_date
        '
        Me.invoice_date.DataPropertyName = "NgayHoaDon"
        Me.invoice_date.HeaderText = "Ngày HĐ"
        Me.invoice_date.MinimumWidth = 6
        Me.invoice_date.Name = "invoice_date"
        Me.invoice_date.Width = 125
        '
        'invocieStatus
        '
        Me.invocieStatus.DataPropertyName = "invocieStatus"
        Me.invocieStatus.HeaderText = "Trạng thái hóa đơn"
        Me.invocieStatus.MinimumWidth = 6
        Me.invocieStatus.Name = "invocieStatus"
        Me.invocieStatus.Visible = False
        Me.invocieStatus.Width = 125
        '
        'signStatus
        '
        Me.signStatus.DataPropertyName = "signStatus"
        Me.signStatus.HeaderText = "Trạng thái ký"
        Me.signStatus.MinimumWidth = 6
        Me.signStatus.Name = "signStatus"
        Me.signStatus.Visible = False
        Me.signStatus.Width = 125
        '
        'txtNguoi_thu
        '
        Me.txtNguoi_thu.Enabled = False
        Me.txtNguoi_thu.Location = New System.Drawing.Point(595, 93)
        Me.txtNguoi_thu.Name = "txtNguoi_thu"
        Me.txtNguoi_thu.Size = New System.Drawing.Size(128, 27)
        Me.txtNguoi_thu.TabIndex = 165
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(471, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(118, 24)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "Người tạo phiếu:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_phat_hanh
        '
        Me.dtpNgay_phat_hanh.Checked = False
        Me.dtpNgay_phat_hanh.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_phat_hanh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_phat_hanh.Location = New System.Drawing.Point(935, 92)
        Me.dtpNgay_phat_hanh.Name = "dtpNgay_phat_hanh"
        Me.dtpNgay_phat_hanh.ShowCheckBox = True
        Me.dtpNgay_phat_hanh.Size = New System.Drawing.Size(135, 27)
        Me.dtpNgay_phat_hanh.TabIndex = 167
        Me.dtpNgay_phat_hanh.Visible = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(803, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 24)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Ngày phát hành:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label8.Visible = False
        '
        'cmbDot_thu
        '
        Me.cmbDot_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thu.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbDot_thu.Location = New System.Drawing.Point(350, 61)
        Me.cmbDot_thu.MaxDropDownItems = 5
        Me.cmbDot_thu.Name = "cmbDot_thu"
        Me.cmbDot_thu.Size = New System.Drawing.Size(42, 27)
        Me.cmbDot_thu.TabIndex = 212
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(295, 61)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 24)
        Me.Label10.TabIndex = 213
        Me.Label10.Text = "Đợt:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 92)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 24)
        Me.Label13.TabIndex = 219
        Me.Label13.Text = "Loại thu:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLoai_thu
        '
        Me.cmbLoai_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoai_thu.Items.AddRange(New Object() {"Thu SV nhập học", "Thu SV đang học"})
        Me.cmbLoai_thu.Location = New System.Drawing.Point(87, 92)
        Me.cmbLoai_thu.MaxDropDownItems = 5
        Me.cmbLoai_thu.Name = "cmbLoai_thu"
        Me.cmbLoai_thu.Size = New System.Drawing.Size(137, 27)
        Me.cmbLoai_thu.TabIndex = 218
        '
        'txtNgan_hang
        '
        Me.txtNgan_hang.Location = New System.Drawing.Point(409, 404)
        Me.txtNgan_hang.Name = "txtNgan_hang"
        Me.txtNgan_hang.Size = New System.Drawing.Size(147, 27)
        Me.txtNgan_hang.TabIndex = 220
        Me.txtNgan_hang.Visible = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(316, 403)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 24)
        Me.Label14.TabIndex = 221
        Me.Label14.Text = "Ngân hàng:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(5, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 19)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Tạo HĐĐT:"
        '
        'cboHDDT
        '
        Me.cboHDDT.FormattingEnabled = True
        Me.cboHDDT.Items.AddRange(New Object() {"Chỉ học phí", "Tất cả"})
        Me.cboHDDT.Location = New System.Drawing.Point(87, 122)
        Me.cboHDDT.Name = "cboHDDT"
        Me.cboHDDT.Size = New System.Drawing.Size(121, 27)
        Me.cboHDDT.TabIndex = 222
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(219, 126)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(126, 19)
        Me.Label11.TabIndex = 225
        Me.Label11.Text = "Hệ thống HĐĐT:"
        Me.Label11.Visible = False
        '
        'cboHeThongHDDT
        '
        Me.cboHeThongHDDT.FormattingEnabled = True
        Me.cboHeThongHDDT.Items.AddRange(New Object() {"HDDT trường ĐHABC", "HDDT Viện Răng", "HDDT Viện YHDP"})
        Me.cboHeThongHDDT.Location = New System.Drawing.Point(335, 122)
        Me.cboHeThongHDDT.Name = "cboHeThongHDDT"
        Me.cboHeThongHDDT.Size = New System.Drawing.Size(206, 27)
        Me.cboHeThongHDDT.TabIndex = 224
        Me.cboHeThongHDDT.Visible = False
        '
        'HeKhoaKhoaLop1
        '
        Me.HeKhoaKhoaLop1.AutoSize = True
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeKhoaKhoaLop1.Location = New System.Drawing.Point(8, 25)
        Me.HeKhoaKhoaLop1.Margin = New System.Windows.Forms.Padding(0)
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1180, 32)
        Me.HeKhoaKhoaLop1.TabIndex = 163
        '
        'cboLoaiDieuChinh
        '
        Me.cboLoaiDieuChinh.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLoaiDieuChinh.Items.AddRange(New Object() {"Điều chỉnh thông tin", "Điều chỉnh tăng", "Điều chỉnh giảm"})
        Me.cboLoaiDieuChinh.Location = New System.Drawing.Point(1022, 61)
        Me.cboLoaiDieuChinh.MaxDropDownItems = 5
        Me.cboLoaiDieuChinh.Name = "cboLoaiDieuChinh"
        Me.cboLoaiDieuChinh.Size = New System.Drawing.Size(124, 27)
        Me.cboLoaiDieuChinh.TabIndex = 226
        Me.cboLoaiDieuChinh.Visible = False
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(952, 61)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(64, 24)
        Me.Label15.TabIndex = 227
        Me.Label15.Text = "Loai ĐC:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Visible = False
        '
        'dtpTuNgayPH
        '
        Me.dtpTuNgayPH.Checked = False
        Me.dtpTuNgayPH.CustomFormat = "dd/MM/yyyy"
        Me.dtpTuNgayPH.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTuNgayPH.Location = New System.Drawing.Point(654, 123)
        Me.dtpTuNgayPH.Name = "dtpTuNgayPH"
        Me.dtpTuNgayPH.ShowCheckBox = True
        Me.dtpTuNgayPH.Size = New System.Drawing.Size(135, 27)
        Me.dtpTuNgayPH.TabIndex = 228
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label16.Location = New System.Drawing.Point(553, 122)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(95, 24)
        Me.Label16.TabIndex = 229
        Me.Label16.Text = "Từ ngày PH:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpDenNgayPH
        '
        Me.dtpDenNgayPH.Checked = False
        Me.dtpDenNgayPH.CustomFormat = "dd/MM/yyyy"
        Me.dtpDenNgayPH.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDenNgayPH.Location = New System.Drawing.Point(935, 123)
        Me.dtpDenNgayPH.Name = "dtpDenNgayPH"
        Me.dtpDenNgayPH.ShowCheckBox = True
        Me.dtpDenNgayPH.Size = New System.Drawing.Size(135, 27)
        Me.dtpDenNgayPH.TabIndex = 230
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label17.Location = New System.Drawing.Point(803, 122)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(126, 24)
        Me.Label17.TabIndex = 231
        Me.Label17.Text = "Đến ngày PH:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmBienLaiThuHoaDonDienTuListVNPT
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1155, 678)
        Me.Controls.Add(Me.dtpDenNgayPH)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.dtpTuNgayPH)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.cboLoaiDieuChinh)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cboHeThongHDDT)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboHDDT)
        Me.Controls.Add(Me.txtNgan_hang)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbLoai_thu)
        Me.Controls.Add(Me.cmbDot_thu)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.dtpNgay_phat_hanh)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtNguoi_thu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbTrangThaiHoaDon)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSo_phieu)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.optPhieu_chi)
        Me.Controls.Add(Me.optPhieu_thu)
        Me.Controls.Add(Me.dtpTu_ngay)
        Me.Controls.Add(Me.dtpDen_ngay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.grdViewBienLai)
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.KeyPreview = True
        Me.Name = "frmBienLaiThuHoaDonDienTuListVNPT"
        Me.Text = "Biên lai điện tử"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
