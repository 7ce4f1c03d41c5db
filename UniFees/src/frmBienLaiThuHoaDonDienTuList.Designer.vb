<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBienLaiThuHoaDonDienTuList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdList = New System.Windows.Forms.ToolStripButton
        Me.cmdCreateHoaDon = New System.Windows.Forms.ToolStripButton
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker
        Me.optPhieu_chi = New System.Windows.Forms.RadioButton
        Me.optPhieu_thu = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.cmbTrangThaiHoaDon = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblSo_phieu = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.chkAll = New System.Windows.Forms.CheckBox
        Me.txtMa_sv = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView
        Me.txtNguoi_thu = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtpNgay_phat_hanh = New System.Windows.Forms.DateTimePicker
        Me.Label8 = New System.Windows.Forms.Label
        Me.cmbDot_thu = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtPassWord = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbLoai_thu = New System.Windows.Forms.ComboBox
        Me.txtNgan_hang = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_phieu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ngay_thu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_chu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hoc_ky = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nam_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Noi_dung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ghi_chu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.idTransaction = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.invoiceNo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.invocieStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.signStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdCreateHoaDon, Me.cmdCancel, Me.cmdPrint, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1155, 25)
        Me.ToolStrip.TabIndex = 70
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdList
        '
        Me.cmdList.Image = My.Resources.Resources.search_pointer
        Me.cmdList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdList.Name = "cmdList"
        Me.cmdList.Size = New System.Drawing.Size(109, 22)
        Me.cmdList.Text = "Liệt kê phiếu"
        '
        'cmdCreateHoaDon
        '
        Me.cmdCreateHoaDon.Image = My.Resources.Resources.Edit
        Me.cmdCreateHoaDon.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCreateHoaDon.Name = "cmdCreateHoaDon"
        Me.cmdCreateHoaDon.Size = New System.Drawing.Size(158, 22)
        Me.cmdCreateHoaDon.Text = "Tạo hóa đơn điện tử"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        Me.cmdCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(109, 22)
        Me.cmdCancel.Text = "Huỷ hóa đơn"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(96, 22)
        Me.cmdPrint.Text = "In hóa đơn"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.Location = New System.Drawing.Point(60, 56)
        Me.cmbHoc_ky.MaxDropDownItems = 5
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        Me.cmbHoc_ky.Size = New System.Drawing.Size(49, 24)
        Me.cmbHoc_ky.TabIndex = 100
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNam_hoc.Location = New System.Drawing.Point(185, 56)
        Me.cmbNam_hoc.MaxDropDownItems = 5
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        Me.cmbNam_hoc.Size = New System.Drawing.Size(102, 24)
        Me.cmbNam_hoc.TabIndex = 101
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(-5, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 24)
        Me.Label4.TabIndex = 103
        Me.Label4.Text = "Học kỳ:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(112, 56)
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
        Me.dtpDen_ngay.Location = New System.Drawing.Point(788, 57)
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        Me.dtpDen_ngay.Size = New System.Drawing.Size(111, 23)
        Me.dtpDen_ngay.TabIndex = 107
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label2.Location = New System.Drawing.Point(717, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 24)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "Đến ngày:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label9.Location = New System.Drawing.Point(540, 56)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 24)
        Me.Label9.TabIndex = 108
        Me.Label9.Text = "Từ ngày:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.CustomFormat = "dd/MM/yyyy"
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay.Location = New System.Drawing.Point(609, 57)
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        Me.dtpTu_ngay.Size = New System.Drawing.Size(103, 23)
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
        Me.Label20.Location = New System.Drawing.Point(978, 85)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(108, 24)
        Me.Label20.TabIndex = 132
        Me.Label20.Text = "Tổng số phiếu:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbTrangThaiHoaDon
        '
        Me.cmbTrangThaiHoaDon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTrangThaiHoaDon.Items.AddRange(New Object() {"Chưa tạo", "Đã tạo", "Hủy hóa đơn"})
        Me.cmbTrangThaiHoaDon.Location = New System.Drawing.Point(295, 85)
        Me.cmbTrangThaiHoaDon.MaxDropDownItems = 5
        Me.cmbTrangThaiHoaDon.Name = "cmbTrangThaiHoaDon"
        Me.cmbTrangThaiHoaDon.Size = New System.Drawing.Size(124, 24)
        Me.cmbTrangThaiHoaDon.TabIndex = 136
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(152, 85)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 24)
        Me.Label6.TabIndex = 137
        Me.Label6.Text = "Trạng thái hóa đơn:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSo_phieu
        '
        Me.lblSo_phieu.BackColor = System.Drawing.Color.Transparent
        Me.lblSo_phieu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblSo_phieu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_phieu.Location = New System.Drawing.Point(1092, 85)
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
        Me.chkAll.Location = New System.Drawing.Point(24, 87)
        Me.chkAll.Name = "chkAll"
        Me.chkAll.Size = New System.Drawing.Size(100, 20)
        Me.chkAll.TabIndex = 160
        Me.chkAll.Text = "Chọn tất cả"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'txtMa_sv
        '
        Me.txtMa_sv.Location = New System.Drawing.Point(1016, 57)
        Me.txtMa_sv.Name = "txtMa_sv"
        Me.txtMa_sv.Size = New System.Drawing.Size(99, 23)
        Me.txtMa_sv.TabIndex = 161
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(905, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(105, 24)
        Me.Label1.TabIndex = 162
        Me.Label1.Text = "Mã sinh viên:"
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
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.So_phieu_header, Me.So_phieu, Me.Ngay_thu, Me.Ma_sv, Me.Ho_ten, Me.Ten_lop, Me.So_tien, Me.So_tien_chu, Me.Hoc_ky, Me.Nam_hoc, Me.Noi_dung, Me.Ghi_chu, Me.idTransaction, Me.invoiceNo, Me.invocieStatus, Me.signStatus})
        Me.grdViewBienLai.Location = New System.Drawing.Point(0, 145)
        Me.grdViewBienLai.Name = "grdViewBienLai"
        Me.grdViewBienLai.RowHeadersWidth = 30
        Me.grdViewBienLai.Size = New System.Drawing.Size(1155, 528)
        Me.grdViewBienLai.TabIndex = 164
        '
        'txtNguoi_thu
        '
        Me.txtNguoi_thu.Enabled = False
        Me.txtNguoi_thu.Location = New System.Drawing.Point(565, 86)
        Me.txtNguoi_thu.Name = "txtNguoi_thu"
        Me.txtNguoi_thu.Size = New System.Drawing.Size(147, 23)
        Me.txtNguoi_thu.TabIndex = 165
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(425, 85)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 24)
        Me.Label7.TabIndex = 166
        Me.Label7.Text = "Người tạo hóa đơn"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_phat_hanh
        '
        Me.dtpNgay_phat_hanh.Checked = False
        Me.dtpNgay_phat_hanh.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_phat_hanh.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_phat_hanh.Location = New System.Drawing.Point(851, 86)
        Me.dtpNgay_phat_hanh.Name = "dtpNgay_phat_hanh"
        Me.dtpNgay_phat_hanh.ShowCheckBox = True
        Me.dtpNgay_phat_hanh.Size = New System.Drawing.Size(108, 23)
        Me.dtpNgay_phat_hanh.TabIndex = 167
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label8.Location = New System.Drawing.Point(719, 85)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 24)
        Me.Label8.TabIndex = 168
        Me.Label8.Text = "Ngày phát hành:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbDot_thu
        '
        Me.cmbDot_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thu.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cmbDot_thu.Location = New System.Drawing.Point(377, 55)
        Me.cmbDot_thu.MaxDropDownItems = 5
        Me.cmbDot_thu.Name = "cmbDot_thu"
        Me.cmbDot_thu.Size = New System.Drawing.Size(42, 24)
        Me.cmbDot_thu.TabIndex = 212
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(322, 55)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 24)
        Me.Label10.TabIndex = 213
        Me.Label10.Text = "Đợt:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(565, 115)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(147, 23)
        Me.txtUserName.TabIndex = 214
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(475, 114)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 24)
        Me.Label3.TabIndex = 215
        Me.Label3.Text = "Tài khoản:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtPassWord
        '
        Me.txtPassWord.Location = New System.Drawing.Point(850, 115)
        Me.txtPassWord.Name = "txtPassWord"
        Me.txtPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.Size = New System.Drawing.Size(147, 23)
        Me.txtPassWord.TabIndex = 216
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(760, 114)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(84, 24)
        Me.Label11.TabIndex = 217
        Me.Label11.Text = "Mật khẩu:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(0, 115)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 23)
        Me.Label13.TabIndex = 219
        Me.Label13.Text = "Loại thu:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbLoai_thu
        '
        Me.cmbLoai_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoai_thu.Items.AddRange(New Object() {"Thu SV nhập học", "Thu SV đang học"})
        Me.cmbLoai_thu.Location = New System.Drawing.Point(72, 114)
        Me.cmbLoai_thu.MaxDropDownItems = 5
        Me.cmbLoai_thu.Name = "cmbLoai_thu"
        Me.cmbLoai_thu.Size = New System.Drawing.Size(148, 24)
        Me.cmbLoai_thu.TabIndex = 218
        '
        'txtNgan_hang
        '
        Me.txtNgan_hang.Location = New System.Drawing.Point(322, 115)
        Me.txtNgan_hang.Name = "txtNgan_hang"
        Me.txtNgan_hang.Size = New System.Drawing.Size(147, 23)
        Me.txtNgan_hang.TabIndex = 220
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(229, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(87, 24)
        Me.Label14.TabIndex = 221
        Me.Label14.Text = "Ngân hàng:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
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
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1138, 28)
        Me.HeKhoaKhoaLop1.TabIndex = 163
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.HeaderText = "Chọn"
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chon.Width = 45
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_header.DefaultCellStyle = DataGridViewCellStyle3
        Me.So_phieu_header.HeaderText = "Ký hiệu"
        Me.So_phieu_header.Name = "So_phieu_header"
        Me.So_phieu_header.ReadOnly = True
        Me.So_phieu_header.Width = 65
        '
        'So_phieu
        '
        Me.So_phieu.DataPropertyName = "So_phieu"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu.DefaultCellStyle = DataGridViewCellStyle5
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ma_sv.DefaultCellStyle = DataGridViewCellStyle6
        Me.Ma_sv.HeaderText = "Mã SV"
        Me.Ma_sv.MinimumWidth = 100
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.ReadOnly = True
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ho_ten.DefaultCellStyle = DataGridViewCellStyle7
        Me.Ho_ten.HeaderText = "Họ và tên"
        Me.Ho_ten.MinimumWidth = 140
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        Me.Ho_ten.Width = 140
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ten_lop.DefaultCellStyle = DataGridViewCellStyle8
        Me.Ten_lop.HeaderText = "Tên lớp"
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle9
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
        Me.So_tien_chu.Name = "So_tien_chu"
        '
        'Hoc_ky
        '
        Me.Hoc_ky.DataPropertyName = "Hoc_ky"
        Me.Hoc_ky.HeaderText = "Học kỳ"
        Me.Hoc_ky.Name = "Hoc_ky"
        Me.Hoc_ky.Width = 50
        '
        'Nam_hoc
        '
        Me.Nam_hoc.DataPropertyName = "Nam_hoc"
        Me.Nam_hoc.HeaderText = "Năm học"
        Me.Nam_hoc.Name = "Nam_hoc"
        '
        'Noi_dung
        '
        Me.Noi_dung.DataPropertyName = "Noi_dung"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Noi_dung.DefaultCellStyle = DataGridViewCellStyle10
        Me.Noi_dung.HeaderText = "Nội dung"
        Me.Noi_dung.MinimumWidth = 200
        Me.Noi_dung.Name = "Noi_dung"
        Me.Noi_dung.ReadOnly = True
        Me.Noi_dung.Width = 250
        '
        'Ghi_chu
        '
        Me.Ghi_chu.DataPropertyName = "Ghi_chu"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ghi_chu.DefaultCellStyle = DataGridViewCellStyle2
        Me.Ghi_chu.HeaderText = "Ghi chú"
        Me.Ghi_chu.Name = "Ghi_chu"
        Me.Ghi_chu.ReadOnly = True
        '
        'idTransaction
        '
        Me.idTransaction.DataPropertyName = "idTransaction"
        Me.idTransaction.HeaderText = "Id phiên giao dịch"
        Me.idTransaction.Name = "idTransaction"
        '
        'invoiceNo
        '
        Me.invoiceNo.DataPropertyName = "invoiceNo"
        Me.invoiceNo.HeaderText = "Số hóa đơn"
        Me.invoiceNo.Name = "invoiceNo"
        '
        'invocieStatus
        '
        Me.invocieStatus.DataPropertyName = "invocieStatus"
        Me.invocieStatus.HeaderText = "Trạng thái hóa đơn"
        Me.invocieStatus.Name = "invocieStatus"
        '
        'signStatus
        '
        Me.signStatus.DataPropertyName = "signStatus"
        Me.signStatus.HeaderText = "Trạng thái ký"
        Me.signStatus.Name = "signStatus"
        '
        'frmBienLaiThuHoaDonDienTuList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1155, 678)
        Me.Controls.Add(Me.txtNgan_hang)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbLoai_thu)
        Me.Controls.Add(Me.txtPassWord)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.Label3)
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
        Me.Name = "frmBienLaiThuHoaDonDienTuList"
        Me.Text = "Biên lai điện tử"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdList As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpDen_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents dtpTu_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents optPhieu_chi As System.Windows.Forms.RadioButton
    Friend WithEvents optPhieu_thu As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmbTrangThaiHoaDon As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSo_phieu As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCreateHoaDon As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents grdViewBienLai As System.Windows.Forms.DataGridView
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtNguoi_thu As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_phat_hanh As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDot_thu As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtPassWord As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbLoai_thu As System.Windows.Forms.ComboBox
    Friend WithEvents txtNgan_hang As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents So_phieu_header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_chu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_ky As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nam_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noi_dung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ghi_chu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents idTransaction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents invoiceNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents invocieStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents signStatus As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
