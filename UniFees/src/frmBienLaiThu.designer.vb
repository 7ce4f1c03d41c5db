Partial Class frmBienLaiThu
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBienLaiThu))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrintNhapHoc = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdPrintNhapHocHocPhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintNhapHocLePhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdViewChiTiet = New System.Windows.Forms.ToolStripButton()
        Me.cmdDangKyTinChi = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.txtSo_phieu = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dtpNgay_thu = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbLoai_tien = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNoi_dung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.grdViewBienLaiSub = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_thu_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thieu_thua_ky_truoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_phai_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_mien_giam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_nop_ky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thuc_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.labTen_lop = New System.Windows.Forms.Label()
        Me.labHo_ten = New System.Windows.Forms.Label()
        Me.cmbLan_thu = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.labTong_so_tien_nop = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.lblSo_tien_chu_phai_nop = New System.Windows.Forms.Label()
        Me.lblTong_thua_thieu = New System.Windows.Forms.Label()
        Me.lblTong_da_nop = New System.Windows.Forms.Label()
        Me.lblTong_phai_nop = New System.Windows.Forms.Label()
        Me.chkPrint = New System.Windows.Forms.CheckBox()
        Me.grdViewTongHop = New System.Windows.Forms.DataGridView()
        Me.STT1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_thu_chi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_phai_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_hoan_tra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thieu_thua = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmbGian_thu = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblKyHieuSoPhieu = New System.Windows.Forms.Label()
        Me.lblTong_hoan_tra = New System.Windows.Forms.Label()
        Me.cmbID_thu_chi = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSo_tien = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtNguoi_thu = New System.Windows.Forms.TextBox()
        Me.cmbDot_thu = New System.Windows.Forms.ComboBox()
        Me.lblDot = New System.Windows.Forms.Label()
        Me.btnXoaKhoanThu = New System.Windows.Forms.Button()
        Me.btnThemKhoanThu = New System.Windows.Forms.Button()
        Me.btnLoc_sv = New System.Windows.Forms.Button()
        Me.labNgay_sinh = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLaiSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdPrint, Me.cmdPrintNhapHoc, Me.cmdViewChiTiet, Me.cmdDangKyTinChi, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdPrintNhapHoc
        '
        Me.cmdPrintNhapHoc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrintNhapHocHocPhi, Me.cmdPrintNhapHocLePhi})
        Me.cmdPrintNhapHoc.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrintNhapHoc, "cmdPrintNhapHoc")
        Me.cmdPrintNhapHoc.Name = "cmdPrintNhapHoc"
        '
        'cmdPrintNhapHocHocPhi
        '
        Me.cmdPrintNhapHocHocPhi.Image = My.Resources.Resources.Print
        Me.cmdPrintNhapHocHocPhi.Name = "cmdPrintNhapHocHocPhi"
        resources.ApplyResources(Me.cmdPrintNhapHocHocPhi, "cmdPrintNhapHocHocPhi")
        '
        'cmdPrintNhapHocLePhi
        '
        Me.cmdPrintNhapHocLePhi.Image = My.Resources.Resources.Print
        Me.cmdPrintNhapHocLePhi.Name = "cmdPrintNhapHocLePhi"
        resources.ApplyResources(Me.cmdPrintNhapHocLePhi, "cmdPrintNhapHocLePhi")
        '
        'cmdViewChiTiet
        '
        Me.cmdViewChiTiet.Image = My.Resources.Resources.currency_dollar_red242
        resources.ApplyResources(Me.cmdViewChiTiet, "cmdViewChiTiet")
        Me.cmdViewChiTiet.Name = "cmdViewChiTiet"
        '
        'cmdDangKyTinChi
        '
        Me.cmdDangKyTinChi.Image = My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdDangKyTinChi, "cmdDangKyTinChi")
        Me.cmdDangKyTinChi.Name = "cmdDangKyTinChi"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'txtMa_sv
        '
        resources.ApplyResources(Me.txtMa_sv, "txtMa_sv")
        Me.txtMa_sv.Name = "txtMa_sv"
        '
        'txtSo_phieu
        '
        resources.ApplyResources(Me.txtSo_phieu, "txtSo_phieu")
        Me.txtSo_phieu.ForeColor = System.Drawing.Color.Brown
        Me.txtSo_phieu.Name = "txtSo_phieu"
        Me.txtSo_phieu.ReadOnly = True
        Me.txtSo_phieu.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'dtpNgay_thu
        '
        resources.ApplyResources(Me.dtpNgay_thu, "dtpNgay_thu")
        Me.dtpNgay_thu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_thu.Name = "dtpNgay_thu"
        Me.dtpNgay_thu.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbLoai_tien
        '
        Me.cmbLoai_tien.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbLoai_tien, "cmbLoai_tien")
        Me.cmbLoai_tien.Items.AddRange(New Object() {resources.GetString("cmbLoai_tien.Items"), resources.GetString("cmbLoai_tien.Items1")})
        Me.cmbLoai_tien.Name = "cmbLoai_tien"
        Me.cmbLoai_tien.TabStop = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'txtNoi_dung
        '
        resources.ApplyResources(Me.txtNoi_dung, "txtNoi_dung")
        Me.txtNoi_dung.Name = "txtNoi_dung"
        Me.txtNoi_dung.TabStop = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'grdViewBienLaiSub
        '
        Me.grdViewBienLaiSub.AllowUserToAddRows = False
        Me.grdViewBienLaiSub.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewBienLaiSub, "grdViewBienLaiSub")
        Me.grdViewBienLaiSub.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewBienLaiSub.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLaiSub.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdViewBienLaiSub.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.Ten_thu_chi, Me.Thieu_thua_ky_truoc, Me.So_tien_phai_nop, Me.So_tien_mien_giam, Me.So_tien_nop_ky, Me.So_tien_da_nop, Me.So_tien_thuc_nop, Me.Chon})
        Me.grdViewBienLaiSub.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdViewBienLaiSub.Name = "grdViewBienLaiSub"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLaiSub.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        '
        'STT
        '
        Me.STT.DataPropertyName = "STT"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.STT, "STT")
        Me.STT.Name = "STT"
        '
        'Ten_thu_chi
        '
        Me.Ten_thu_chi.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ten_thu_chi.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.Ten_thu_chi, "Ten_thu_chi")
        Me.Ten_thu_chi.Name = "Ten_thu_chi"
        Me.Ten_thu_chi.ReadOnly = True
        '
        'Thieu_thua_ky_truoc
        '
        Me.Thieu_thua_ky_truoc.DataPropertyName = "Thieu_thua_ky_truoc"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        Me.Thieu_thua_ky_truoc.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.Thieu_thua_ky_truoc, "Thieu_thua_ky_truoc")
        Me.Thieu_thua_ky_truoc.Name = "Thieu_thua_ky_truoc"
        Me.Thieu_thua_ky_truoc.ReadOnly = True
        '
        'So_tien_phai_nop
        '
        Me.So_tien_phai_nop.DataPropertyName = "So_tien_phai_nop"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N0"
        Me.So_tien_phai_nop.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.So_tien_phai_nop, "So_tien_phai_nop")
        Me.So_tien_phai_nop.Name = "So_tien_phai_nop"
        '
        'So_tien_mien_giam
        '
        Me.So_tien_mien_giam.DataPropertyName = "So_tien_mien_giam"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N0"
        Me.So_tien_mien_giam.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.So_tien_mien_giam, "So_tien_mien_giam")
        Me.So_tien_mien_giam.Name = "So_tien_mien_giam"
        '
        'So_tien_nop_ky
        '
        Me.So_tien_nop_ky.DataPropertyName = "So_tien_nop_ky"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle22.Format = "N0"
        Me.So_tien_nop_ky.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.So_tien_nop_ky, "So_tien_nop_ky")
        Me.So_tien_nop_ky.Name = "So_tien_nop_ky"
        Me.So_tien_nop_ky.ReadOnly = True
        '
        'So_tien_da_nop
        '
        Me.So_tien_da_nop.DataPropertyName = "So_tien_da_nop"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle23.Format = "N0"
        Me.So_tien_da_nop.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.So_tien_da_nop, "So_tien_da_nop")
        Me.So_tien_da_nop.Name = "So_tien_da_nop"
        Me.So_tien_da_nop.ReadOnly = True
        '
        'So_tien_thuc_nop
        '
        Me.So_tien_thuc_nop.DataPropertyName = "So_tien_thuc_nop"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N0"
        Me.So_tien_thuc_nop.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.So_tien_thuc_nop, "So_tien_thuc_nop")
        Me.So_tien_thuc_nop.Name = "So_tien_thuc_nop"
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.FalseValue = "0"
        resources.ApplyResources(Me.Chon, "Chon")
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chon.TrueValue = "1"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'labTen_lop
        '
        Me.labTen_lop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labTen_lop, "labTen_lop")
        Me.labTen_lop.Name = "labTen_lop"
        '
        'labHo_ten
        '
        Me.labHo_ten.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labHo_ten, "labHo_ten")
        Me.labHo_ten.Name = "labHo_ten"
        '
        'cmbLan_thu
        '
        Me.cmbLan_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLan_thu.Items.AddRange(New Object() {resources.GetString("cmbLan_thu.Items"), resources.GetString("cmbLan_thu.Items1"), resources.GetString("cmbLan_thu.Items2"), resources.GetString("cmbLan_thu.Items3"), resources.GetString("cmbLan_thu.Items4"), resources.GetString("cmbLan_thu.Items5"), resources.GetString("cmbLan_thu.Items6"), resources.GetString("cmbLan_thu.Items7"), resources.GetString("cmbLan_thu.Items8"), resources.GetString("cmbLan_thu.Items9")})
        resources.ApplyResources(Me.cmbLan_thu, "cmbLan_thu")
        Me.cmbLan_thu.Name = "cmbLan_thu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbHoc_ky, "cmbHoc_ky")
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNam_hoc, "cmbNam_hoc")
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'labTong_so_tien_nop
        '
        Me.labTong_so_tien_nop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labTong_so_tien_nop, "labTong_so_tien_nop")
        Me.labTong_so_tien_nop.ForeColor = System.Drawing.Color.Brown
        Me.labTong_so_tien_nop.Name = "labTong_so_tien_nop"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.ForeColor = System.Drawing.Color.Red
        Me.Label11.Name = "Label11"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.ForeColor = System.Drawing.Color.Red
        Me.Label13.Name = "Label13"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.ForeColor = System.Drawing.Color.Red
        Me.Label16.Name = "Label16"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Name = "Label17"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Name = "Label19"
        '
        'lblSo_tien_chu_phai_nop
        '
        Me.lblSo_tien_chu_phai_nop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_chu_phai_nop, "lblSo_tien_chu_phai_nop")
        Me.lblSo_tien_chu_phai_nop.ForeColor = System.Drawing.Color.Red
        Me.lblSo_tien_chu_phai_nop.Name = "lblSo_tien_chu_phai_nop"
        '
        'lblTong_thua_thieu
        '
        resources.ApplyResources(Me.lblTong_thua_thieu, "lblTong_thua_thieu")
        Me.lblTong_thua_thieu.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_thua_thieu.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_thua_thieu.Name = "lblTong_thua_thieu"
        '
        'lblTong_da_nop
        '
        resources.ApplyResources(Me.lblTong_da_nop, "lblTong_da_nop")
        Me.lblTong_da_nop.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_da_nop.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_da_nop.Name = "lblTong_da_nop"
        '
        'lblTong_phai_nop
        '
        resources.ApplyResources(Me.lblTong_phai_nop, "lblTong_phai_nop")
        Me.lblTong_phai_nop.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_phai_nop.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_phai_nop.Name = "lblTong_phai_nop"
        '
        'chkPrint
        '
        resources.ApplyResources(Me.chkPrint, "chkPrint")
        Me.chkPrint.BackColor = System.Drawing.Color.Transparent
        Me.chkPrint.Checked = True
        Me.chkPrint.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPrint.Name = "chkPrint"
        Me.chkPrint.UseVisualStyleBackColor = False
        '
        'grdViewTongHop
        '
        Me.grdViewTongHop.AllowUserToAddRows = False
        Me.grdViewTongHop.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewTongHop, "grdViewTongHop")
        Me.grdViewTongHop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewTongHop.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdViewTongHop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT1, Me.Ten_thu_chi1, Me.So_tien_phai_nop2, Me.So_tien_da_nop2, Me.So_tien_hoan_tra, Me.So_tien_thieu_thua})
        Me.grdViewTongHop.Name = "grdViewTongHop"
        Me.grdViewTongHop.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        '
        'STT1
        '
        Me.STT1.DataPropertyName = "STT"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT1.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.STT1, "STT1")
        Me.STT1.Name = "STT1"
        Me.STT1.ReadOnly = True
        '
        'Ten_thu_chi1
        '
        Me.Ten_thu_chi1.DataPropertyName = "Ten_thu_chi"
        resources.ApplyResources(Me.Ten_thu_chi1, "Ten_thu_chi1")
        Me.Ten_thu_chi1.Name = "Ten_thu_chi1"
        Me.Ten_thu_chi1.ReadOnly = True
        '
        'So_tien_phai_nop2
        '
        Me.So_tien_phai_nop2.DataPropertyName = "So_tien_phai_nop"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        Me.So_tien_phai_nop2.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.So_tien_phai_nop2, "So_tien_phai_nop2")
        Me.So_tien_phai_nop2.Name = "So_tien_phai_nop2"
        Me.So_tien_phai_nop2.ReadOnly = True
        '
        'So_tien_da_nop2
        '
        Me.So_tien_da_nop2.DataPropertyName = "So_tien_da_nop"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.So_tien_da_nop2.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.So_tien_da_nop2, "So_tien_da_nop2")
        Me.So_tien_da_nop2.Name = "So_tien_da_nop2"
        Me.So_tien_da_nop2.ReadOnly = True
        '
        'So_tien_hoan_tra
        '
        Me.So_tien_hoan_tra.DataPropertyName = "So_tien_hoan_tra"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.So_tien_hoan_tra.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.So_tien_hoan_tra, "So_tien_hoan_tra")
        Me.So_tien_hoan_tra.Name = "So_tien_hoan_tra"
        Me.So_tien_hoan_tra.ReadOnly = True
        '
        'So_tien_thieu_thua
        '
        Me.So_tien_thieu_thua.DataPropertyName = "So_tien_thieu_thua"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.So_tien_thieu_thua.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.So_tien_thieu_thua, "So_tien_thieu_thua")
        Me.So_tien_thieu_thua.Name = "So_tien_thieu_thua"
        Me.So_tien_thieu_thua.ReadOnly = True
        '
        'chkAll
        '
        resources.ApplyResources(Me.chkAll, "chkAll")
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Name = "chkAll"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.ForeColor = System.Drawing.Color.Red
        Me.Label23.Name = "Label23"
        '
        'cmbGian_thu
        '
        Me.cmbGian_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGian_thu.Items.AddRange(New Object() {resources.GetString("cmbGian_thu.Items"), resources.GetString("cmbGian_thu.Items1"), resources.GetString("cmbGian_thu.Items2")})
        resources.ApplyResources(Me.cmbGian_thu, "cmbGian_thu")
        Me.cmbGian_thu.Name = "cmbGian_thu"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'lblKyHieuSoPhieu
        '
        Me.lblKyHieuSoPhieu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblKyHieuSoPhieu, "lblKyHieuSoPhieu")
        Me.lblKyHieuSoPhieu.Name = "lblKyHieuSoPhieu"
        '
        'lblTong_hoan_tra
        '
        resources.ApplyResources(Me.lblTong_hoan_tra, "lblTong_hoan_tra")
        Me.lblTong_hoan_tra.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_hoan_tra.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_hoan_tra.Name = "lblTong_hoan_tra"
        '
        'cmbID_thu_chi
        '
        Me.cmbID_thu_chi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbID_thu_chi, "cmbID_thu_chi")
        Me.cmbID_thu_chi.Name = "cmbID_thu_chi"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'txtSo_tien
        '
        resources.ApplyResources(Me.txtSo_tien, "txtSo_tien")
        Me.txtSo_tien.Name = "txtSo_tien"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblHeader, "lblHeader")
        Me.lblHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHeader.Name = "lblHeader"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.Name = "Label21"
        '
        'txtNguoi_thu
        '
        resources.ApplyResources(Me.txtNguoi_thu, "txtNguoi_thu")
        Me.txtNguoi_thu.Name = "txtNguoi_thu"
        Me.txtNguoi_thu.ReadOnly = True
        '
        'cmbDot_thu
        '
        Me.cmbDot_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thu.Items.AddRange(New Object() {resources.GetString("cmbDot_thu.Items"), resources.GetString("cmbDot_thu.Items1"), resources.GetString("cmbDot_thu.Items2"), resources.GetString("cmbDot_thu.Items3"), resources.GetString("cmbDot_thu.Items4"), resources.GetString("cmbDot_thu.Items5"), resources.GetString("cmbDot_thu.Items6"), resources.GetString("cmbDot_thu.Items7"), resources.GetString("cmbDot_thu.Items8"), resources.GetString("cmbDot_thu.Items9")})
        resources.ApplyResources(Me.cmbDot_thu, "cmbDot_thu")
        Me.cmbDot_thu.Name = "cmbDot_thu"
        '
        'lblDot
        '
        Me.lblDot.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblDot, "lblDot")
        Me.lblDot.Name = "lblDot"
        '
        'btnXoaKhoanThu
        '
        Me.btnXoaKhoanThu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnXoaKhoanThu, "btnXoaKhoanThu")
        Me.btnXoaKhoanThu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnXoaKhoanThu.Image = My.Resources.Resources.Delete
        Me.btnXoaKhoanThu.Name = "btnXoaKhoanThu"
        Me.btnXoaKhoanThu.UseVisualStyleBackColor = False
        '
        'btnThemKhoanThu
        '
        Me.btnThemKhoanThu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnThemKhoanThu, "btnThemKhoanThu")
        Me.btnThemKhoanThu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnThemKhoanThu.Image = My.Resources.Resources.Add
        Me.btnThemKhoanThu.Name = "btnThemKhoanThu"
        Me.btnThemKhoanThu.UseVisualStyleBackColor = False
        '
        'btnLoc_sv
        '
        Me.btnLoc_sv.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.btnLoc_sv, "btnLoc_sv")
        Me.btnLoc_sv.ForeColor = System.Drawing.Color.Brown
        Me.btnLoc_sv.Image = My.Resources.Resources.search_pointer
        Me.btnLoc_sv.Name = "btnLoc_sv"
        Me.btnLoc_sv.UseVisualStyleBackColor = False
        '
        'labNgay_sinh
        '
        Me.labNgay_sinh.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labNgay_sinh, "labNgay_sinh")
        Me.labNgay_sinh.Name = "labNgay_sinh"
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.Name = "Label22"
        '
        'frmBienLaiThu
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.labNgay_sinh)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.cmbDot_thu)
        Me.Controls.Add(Me.lblDot)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtNguoi_thu)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnXoaKhoanThu)
        Me.Controls.Add(Me.btnThemKhoanThu)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSo_tien)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbID_thu_chi)
        Me.Controls.Add(Me.lblTong_hoan_tra)
        Me.Controls.Add(Me.lblKyHieuSoPhieu)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmbGian_thu)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.grdViewTongHop)
        Me.Controls.Add(Me.lblTong_thua_thieu)
        Me.Controls.Add(Me.lblTong_da_nop)
        Me.Controls.Add(Me.lblTong_phai_nop)
        Me.Controls.Add(Me.chkPrint)
        Me.Controls.Add(Me.lblSo_tien_chu_phai_nop)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.labTong_so_tien_nop)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbLan_thu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.labHo_ten)
        Me.Controls.Add(Me.labTen_lop)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.grdViewBienLaiSub)
        Me.Controls.Add(Me.txtNoi_dung)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.txtSo_phieu)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.dtpNgay_thu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbLoai_tien)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnLoc_sv)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip)
        Me.MaximizeBox = False
        Me.Name = "frmBienLaiThu"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLaiSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
