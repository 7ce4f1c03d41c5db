<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLapDanhSachKhoanThuTinChi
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLapDanhSachKhoanThuTinChi))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.txtSo_sv1 = New System.Windows.Forms.Label
        Me.lblTong_so = New System.Windows.Forms.Label
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.chkAllHS = New System.Windows.Forms.CheckBox
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbKhoan_thu = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSo_sv_nop = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.chkAllKT = New System.Windows.Forms.CheckBox
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdDanhSachSinhVien = New System.Windows.Forms.DataGridView
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ngay_sinh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Gioi_tinh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_doi_tuong_hoc_phi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_loai_chi_tieu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tin_chi_hoc_di = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tin_chi_hoc_lai = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tin_chi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tin_chi_chua_duyet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtSo_sv = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtSo_sv_hp = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdList = New System.Windows.Forms.ToolStripButton
        Me.cmdTongHopDangKyTC = New System.Windows.Forms.ToolStripButton
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton
        Me.cmdRemove = New System.Windows.Forms.ToolStripButton
        Me.cmdDangKyTinChi = New System.Windows.Forms.ToolStripButton
        Me.cmdKhoanNopTinChi = New System.Windows.Forms.ToolStripButton
        Me.cmdDonGiaTinChi = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmdPrintChiTiet = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintTongHop = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintTongHopTheoKhoaHoc = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintChiTietMienGiam = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintChiTietHoTroHP = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintChiTietHoTroHP2 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.cmbDot = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.grdDanhSachHocPhi = New System.Windows.Forms.DataGridView
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_loai_chi_tieu1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_phai_nop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_bu_kinh_phi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ngay_cap_nhat = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtHo_ten = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkSVDangky = New System.Windows.Forms.CheckBox
        Me.chkSinhVienConNop = New System.Windows.Forms.CheckBox
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDanhSachSinhVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdDanhSachHocPhi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtSo_sv1
        '
        resources.ApplyResources(Me.txtSo_sv1, "txtSo_sv1")
        Me.txtSo_sv1.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_sv1.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_sv1.Name = "txtSo_sv1"
        '
        'lblTong_so
        '
        resources.ApplyResources(Me.lblTong_so, "lblTong_so")
        Me.lblTong_so.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_so.Name = "lblTong_so"
        '
        'chkAllHS
        '
        Me.chkAllHS.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAllHS, "chkAllHS")
        Me.chkAllHS.Name = "chkAllHS"
        Me.chkAllHS.UseVisualStyleBackColor = False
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
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbKhoan_thu
        '
        Me.cmbKhoan_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbKhoan_thu, "cmbKhoan_thu")
        Me.cmbKhoan_thu.Items.AddRange(New Object() {resources.GetString("cmbKhoan_thu.Items"), resources.GetString("cmbKhoan_thu.Items1"), resources.GetString("cmbKhoan_thu.Items2")})
        Me.cmbKhoan_thu.Name = "cmbKhoan_thu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'txtSo_sv_nop
        '
        resources.ApplyResources(Me.txtSo_sv_nop, "txtSo_sv_nop")
        Me.txtSo_sv_nop.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_sv_nop.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_sv_nop.Name = "txtSo_sv_nop"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'chkAllKT
        '
        Me.chkAllKT.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAllKT, "chkAllKT")
        Me.chkAllKT.Name = "chkAllKT"
        Me.chkAllKT.UseVisualStyleBackColor = False
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'grdDanhSachSinhVien
        '
        Me.grdDanhSachSinhVien.AllowUserToAddRows = False
        Me.grdDanhSachSinhVien.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdDanhSachSinhVien, "grdDanhSachSinhVien")
        Me.grdDanhSachSinhVien.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSachSinhVien.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachSinhVien.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDanhSachSinhVien.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDanhSachSinhVien.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.Ma_sv, Me.Ho_ten, Me.Ngay_sinh, Me.Gioi_tinh, Me.Ten_lop, Me.Ten_doi_tuong_hoc_phi, Me.Ten_loai_chi_tieu, Me.So_tin_chi_hoc_di, Me.So_tin_chi_hoc_lai, Me.So_tin_chi, Me.So_tin_chi_chua_duyet})
        Me.grdDanhSachSinhVien.Name = "grdDanhSachSinhVien"
        Me.grdDanhSachSinhVien.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachSinhVien.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.FalseValue = "0"
        Me.Chon.Frozen = True
        resources.ApplyResources(Me.Chon, "Chon")
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chon.TrueValue = "1"
        '
        'Ma_sv
        '
        Me.Ma_sv.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ma_sv.DefaultCellStyle = DataGridViewCellStyle3
        Me.Ma_sv.Frozen = True
        resources.ApplyResources(Me.Ma_sv, "Ma_sv")
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.ReadOnly = True
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        Me.Ho_ten.Frozen = True
        resources.ApplyResources(Me.Ho_ten, "Ho_ten")
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.DataPropertyName = "Ngay_sinh"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.Ngay_sinh.DefaultCellStyle = DataGridViewCellStyle4
        Me.Ngay_sinh.Frozen = True
        resources.ApplyResources(Me.Ngay_sinh, "Ngay_sinh")
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.ReadOnly = True
        '
        'Gioi_tinh
        '
        Me.Gioi_tinh.DataPropertyName = "Gioi_tinh"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Gioi_tinh.DefaultCellStyle = DataGridViewCellStyle5
        Me.Gioi_tinh.Frozen = True
        resources.ApplyResources(Me.Gioi_tinh, "Gioi_tinh")
        Me.Gioi_tinh.Name = "Gioi_tinh"
        Me.Gioi_tinh.ReadOnly = True
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        Me.Ten_lop.Frozen = True
        resources.ApplyResources(Me.Ten_lop, "Ten_lop")
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        '
        'Ten_doi_tuong_hoc_phi
        '
        Me.Ten_doi_tuong_hoc_phi.DataPropertyName = "Ten_doi_tuong_hoc_phi"
        resources.ApplyResources(Me.Ten_doi_tuong_hoc_phi, "Ten_doi_tuong_hoc_phi")
        Me.Ten_doi_tuong_hoc_phi.Name = "Ten_doi_tuong_hoc_phi"
        Me.Ten_doi_tuong_hoc_phi.ReadOnly = True
        '
        'Ten_loai_chi_tieu
        '
        Me.Ten_loai_chi_tieu.DataPropertyName = "Ten_loai_chi_tieu"
        resources.ApplyResources(Me.Ten_loai_chi_tieu, "Ten_loai_chi_tieu")
        Me.Ten_loai_chi_tieu.Name = "Ten_loai_chi_tieu"
        Me.Ten_loai_chi_tieu.ReadOnly = True
        '
        'So_tin_chi_hoc_di
        '
        Me.So_tin_chi_hoc_di.DataPropertyName = "So_tin_chi_hoc_di"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "N1"
        Me.So_tin_chi_hoc_di.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.So_tin_chi_hoc_di, "So_tin_chi_hoc_di")
        Me.So_tin_chi_hoc_di.Name = "So_tin_chi_hoc_di"
        Me.So_tin_chi_hoc_di.ReadOnly = True
        '
        'So_tin_chi_hoc_lai
        '
        Me.So_tin_chi_hoc_lai.DataPropertyName = "So_tin_chi_hoc_lai"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "N1"
        Me.So_tin_chi_hoc_lai.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.So_tin_chi_hoc_lai, "So_tin_chi_hoc_lai")
        Me.So_tin_chi_hoc_lai.Name = "So_tin_chi_hoc_lai"
        Me.So_tin_chi_hoc_lai.ReadOnly = True
        '
        'So_tin_chi
        '
        Me.So_tin_chi.DataPropertyName = "So_tin_chi"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.Format = "N1"
        Me.So_tin_chi.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.So_tin_chi, "So_tin_chi")
        Me.So_tin_chi.Name = "So_tin_chi"
        '
        'So_tin_chi_chua_duyet
        '
        Me.So_tin_chi_chua_duyet.DataPropertyName = "So_tin_chi_chua_duyet"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "N1"
        Me.So_tin_chi_chua_duyet.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.So_tin_chi_chua_duyet, "So_tin_chi_chua_duyet")
        Me.So_tin_chi_chua_duyet.Name = "So_tin_chi_chua_duyet"
        '
        'txtSo_sv
        '
        resources.ApplyResources(Me.txtSo_sv, "txtSo_sv")
        Me.txtSo_sv.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_sv.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_sv.Name = "txtSo_sv"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Name = "Label7"
        '
        'txtSo_sv_hp
        '
        resources.ApplyResources(Me.txtSo_sv_hp, "txtSo_sv_hp")
        Me.txtSo_sv_hp.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_sv_hp.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_sv_hp.Name = "txtSo_sv_hp"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdTongHopDangKyTC, Me.cmdAdd, Me.cmdRemove, Me.cmdDangKyTinChi, Me.cmdKhoanNopTinChi, Me.cmdDonGiaTinChi, Me.cmdPrint, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdList
        '
        Me.cmdList.Image = My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdList, "cmdList")
        Me.cmdList.Name = "cmdList"
        '
        'cmdTongHopDangKyTC
        '
        Me.cmdTongHopDangKyTC.Image = My.Resources.Resources.Import
        resources.ApplyResources(Me.cmdTongHopDangKyTC, "cmdTongHopDangKyTC")
        Me.cmdTongHopDangKyTC.Name = "cmdTongHopDangKyTC"
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = My.Resources.Resources.Add
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        '
        'cmdRemove
        '
        Me.cmdRemove.Image = My.Resources.Resources.Delete
        resources.ApplyResources(Me.cmdRemove, "cmdRemove")
        Me.cmdRemove.Name = "cmdRemove"
        '
        'cmdDangKyTinChi
        '
        Me.cmdDangKyTinChi.Image = My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdDangKyTinChi, "cmdDangKyTinChi")
        Me.cmdDangKyTinChi.Name = "cmdDangKyTinChi"
        '
        'cmdKhoanNopTinChi
        '
        Me.cmdKhoanNopTinChi.Image = My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdKhoanNopTinChi, "cmdKhoanNopTinChi")
        Me.cmdKhoanNopTinChi.Name = "cmdKhoanNopTinChi"
        '
        'cmdDonGiaTinChi
        '
        Me.cmdDonGiaTinChi.Image = My.Resources.Resources.currency_dollar_red24
        resources.ApplyResources(Me.cmdDonGiaTinChi, "cmdDonGiaTinChi")
        Me.cmdDonGiaTinChi.Name = "cmdDonGiaTinChi"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrintChiTiet, Me.cmdPrintTongHop, Me.cmdPrintTongHopTheoKhoaHoc, Me.cmdPrintChiTietMienGiam, Me.cmdPrintChiTietHoTroHP, Me.cmdPrintChiTietHoTroHP2})
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdPrintChiTiet
        '
        Me.cmdPrintChiTiet.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTiet.Name = "cmdPrintChiTiet"
        resources.ApplyResources(Me.cmdPrintChiTiet, "cmdPrintChiTiet")
        '
        'cmdPrintTongHop
        '
        Me.cmdPrintTongHop.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHop.Name = "cmdPrintTongHop"
        resources.ApplyResources(Me.cmdPrintTongHop, "cmdPrintTongHop")
        '
        'cmdPrintTongHopTheoKhoaHoc
        '
        Me.cmdPrintTongHopTheoKhoaHoc.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopTheoKhoaHoc.Name = "cmdPrintTongHopTheoKhoaHoc"
        resources.ApplyResources(Me.cmdPrintTongHopTheoKhoaHoc, "cmdPrintTongHopTheoKhoaHoc")
        '
        'cmdPrintChiTietMienGiam
        '
        Me.cmdPrintChiTietMienGiam.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietMienGiam.Name = "cmdPrintChiTietMienGiam"
        resources.ApplyResources(Me.cmdPrintChiTietMienGiam, "cmdPrintChiTietMienGiam")
        '
        'cmdPrintChiTietHoTroHP
        '
        Me.cmdPrintChiTietHoTroHP.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietHoTroHP.Name = "cmdPrintChiTietHoTroHP"
        resources.ApplyResources(Me.cmdPrintChiTietHoTroHP, "cmdPrintChiTietHoTroHP")
        '
        'cmdPrintChiTietHoTroHP2
        '
        Me.cmdPrintChiTietHoTroHP2.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietHoTroHP2.Name = "cmdPrintChiTietHoTroHP2"
        resources.ApplyResources(Me.cmdPrintChiTietHoTroHP2, "cmdPrintChiTietHoTroHP2")
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcel, "cmdExcel")
        Me.cmdExcel.Name = "cmdExcel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'cmbDot
        '
        Me.cmbDot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot.Items.AddRange(New Object() {resources.GetString("cmbDot.Items"), resources.GetString("cmbDot.Items1"), resources.GetString("cmbDot.Items2"), resources.GetString("cmbDot.Items3"), resources.GetString("cmbDot.Items4"), resources.GetString("cmbDot.Items5"), resources.GetString("cmbDot.Items6"), resources.GetString("cmbDot.Items7"), resources.GetString("cmbDot.Items8"), resources.GetString("cmbDot.Items9")})
        resources.ApplyResources(Me.cmbDot, "cmbDot")
        Me.cmbDot.Name = "cmbDot"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'grdDanhSachHocPhi
        '
        Me.grdDanhSachHocPhi.AllowUserToAddRows = False
        Me.grdDanhSachHocPhi.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdDanhSachHocPhi, "grdDanhSachHocPhi")
        Me.grdDanhSachHocPhi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSachHocPhi.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachHocPhi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdDanhSachHocPhi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Ten_loai_chi_tieu1, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.So_tien_phai_nop, Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn10, Me.So_tien_bu_kinh_phi, Me.DataGridViewTextBoxColumn11, Me.Ngay_cap_nhat})
        Me.grdDanhSachHocPhi.Name = "grdDanhSachHocPhi"
        Me.grdDanhSachHocPhi.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachHocPhi.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Chon"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn1.Frozen = True
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.TrueValue = "1"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle17
        Me.DataGridViewTextBoxColumn1.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ho_ten"
        Me.DataGridViewTextBoxColumn2.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Ngay_sinh"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "dd/MM/yyyy"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn3.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Gioi_tinh"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle19
        Me.DataGridViewTextBoxColumn4.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Ten_lop"
        Me.DataGridViewTextBoxColumn5.Frozen = True
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Ten_doi_tuong_hoc_phi"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Ten_loai_chi_tieu1
        '
        Me.Ten_loai_chi_tieu1.DataPropertyName = "Ten_loai_chi_tieu"
        resources.ApplyResources(Me.Ten_loai_chi_tieu1, "Ten_loai_chi_tieu1")
        Me.Ten_loai_chi_tieu1.Name = "Ten_loai_chi_tieu1"
        Me.Ten_loai_chi_tieu1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "So_tin_chi_hoc_di"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle14.Format = "N1"
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "So_tin_chi_hoc_lai"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N1"
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'So_tien_phai_nop
        '
        Me.So_tien_phai_nop.DataPropertyName = "So_tien_phai_nop"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.So_tien_phai_nop.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.So_tien_phai_nop, "So_tien_phai_nop")
        Me.So_tien_phai_nop.Name = "So_tien_phai_nop"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Phan_tram_mien_giam"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "N0"
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "So_tien_mien_giam"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'So_tien_bu_kinh_phi
        '
        Me.So_tien_bu_kinh_phi.DataPropertyName = "So_tien_bu_kinh_phi"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.So_tien_bu_kinh_phi.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.So_tien_bu_kinh_phi, "So_tien_bu_kinh_phi")
        Me.So_tien_bu_kinh_phi.Name = "So_tien_bu_kinh_phi"
        Me.So_tien_bu_kinh_phi.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "So_tien_con_nop"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N0"
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'Ngay_cap_nhat
        '
        Me.Ngay_cap_nhat.DataPropertyName = "Ngay_cap_nhat"
        resources.ApplyResources(Me.Ngay_cap_nhat, "Ngay_cap_nhat")
        Me.Ngay_cap_nhat.Name = "Ngay_cap_nhat"
        Me.Ngay_cap_nhat.ReadOnly = True
        '
        'txtHo_ten
        '
        resources.ApplyResources(Me.txtHo_ten, "txtHo_ten")
        Me.txtHo_ten.Name = "txtHo_ten"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'chkSVDangky
        '
        Me.chkSVDangky.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkSVDangky, "chkSVDangky")
        Me.chkSVDangky.Name = "chkSVDangky"
        Me.chkSVDangky.UseVisualStyleBackColor = False
        '
        'chkSinhVienConNop
        '
        Me.chkSinhVienConNop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkSinhVienConNop, "chkSinhVienConNop")
        Me.chkSinhVienConNop.Name = "chkSinhVienConNop"
        Me.chkSinhVienConNop.UseVisualStyleBackColor = False
        '
        'HeKhoaKhoaLop1
        '
        resources.ApplyResources(Me.HeKhoaKhoaLop1, "HeKhoaKhoaLop1")
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        '
        'frmLapDanhSachKhoanThuTinChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.chkSinhVienConNop)
        Me.Controls.Add(Me.chkSVDangky)
        Me.Controls.Add(Me.txtHo_ten)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.grdDanhSachHocPhi)
        Me.Controls.Add(Me.cmbDot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtSo_sv_hp)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtSo_sv)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.grdDanhSachSinhVien)
        Me.Controls.Add(Me.cmbKhoan_thu)
        Me.Controls.Add(Me.chkAllKT)
        Me.Controls.Add(Me.txtSo_sv_nop)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.chkAllHS)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.txtSo_sv1)
        Me.Controls.Add(Me.lblTong_so)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.Name = "frmLapDanhSachKhoanThuTinChi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDanhSachSinhVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdDanhSachHocPhi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSo_sv1 As System.Windows.Forms.Label
    Friend WithEvents lblTong_so As System.Windows.Forms.Label
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkAllHS As System.Windows.Forms.CheckBox
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbKhoan_thu As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSo_sv_nop As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkAllKT As System.Windows.Forms.CheckBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdDanhSachSinhVien As System.Windows.Forms.DataGridView
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents txtSo_sv As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSo_sv_hp As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdPrintChiTiet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintTongHop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTongHopDangKyTC As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDonGiaTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbDot As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdDanhSachHocPhi As System.Windows.Forms.DataGridView
    Friend WithEvents cmdKhoanNopTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtHo_ten As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmdList As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrintChiTietMienGiam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintTongHopTheoKhoaHoc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdDangKyTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkSVDangky As System.Windows.Forms.CheckBox
    Friend WithEvents chkSinhVienConNop As System.Windows.Forms.CheckBox
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_sinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gioi_tinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_doi_tuong_hoc_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_loai_chi_tieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_hoc_di As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_hoc_lai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_chua_duyet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_loai_chi_tieu1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_phai_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_bu_kinh_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_cap_nhat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdPrintChiTietHoTroHP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintChiTietHoTroHP2 As System.Windows.Forms.ToolStripMenuItem
End Class
