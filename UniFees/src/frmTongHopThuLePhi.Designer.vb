<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTongHopThuLePhi
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTongHopThuLePhi))
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdTongHop_LopTinChi = New System.Windows.Forms.ToolStripButton
        Me.cmdSMS = New System.Windows.Forms.ToolStripButton
        Me.cmdViewChiTiet = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmdBaoCaoTongHopTheoLop = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdBaoCaoChiTietSinhVien = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdBaoCaoTongHopNopLePhi = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdBaoCaoLapThuHocPhi = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintHoanhThanh = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmdPrintHoanhThanhCaNhan = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdPrintHoanThanhToanBo = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblSo_SV = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblSo_tien_con_lai_cuoi_cung = New System.Windows.Forms.Label
        Me.lblSo_tien_hoan_tra_cuoi_cung = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblSo_tien_con_lai = New System.Windows.Forms.Label
        Me.lblSo_tien_hoan_tra = New System.Windows.Forms.Label
        Me.lblSo_tien_da_thu = New System.Windows.Forms.Label
        Me.lblSo_tien_phai_thu = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.grdViewTongHop = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Thieu_thua_ky_truoc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.so_tien_nop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_mien_giam = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_da_nop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_tra_lai = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Thieu_thua = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Thieu_thua_cuoi_cung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbHienThi = New System.Windows.Forms.ComboBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lvKhoanLePhi = New System.Windows.Forms.ListView
        Me.Ten_thu_chi = New System.Windows.Forms.ColumnHeader
        Me.chkAllKhoanThu = New System.Windows.Forms.CheckBox
        Me.radTheo_khoa = New System.Windows.Forms.RadioButton
        Me.radTheo_ky = New System.Windows.Forms.RadioButton
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbDot = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbOrder = New System.Windows.Forms.ComboBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop
        Me.txtHo_ten = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTongHop_LopTinChi, Me.cmdSMS, Me.cmdViewChiTiet, Me.cmdPrint, Me.cmdPrintHoanhThanh, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdTongHop_LopTinChi
        '
        Me.cmdTongHop_LopTinChi.Image = My.Resources.Resources.ThongKe
        resources.ApplyResources(Me.cmdTongHop_LopTinChi, "cmdTongHop_LopTinChi")
        Me.cmdTongHop_LopTinChi.Name = "cmdTongHop_LopTinChi"
        '
        'cmdSMS
        '
        Me.cmdSMS.Image = My.Resources.Resources.sms
        resources.ApplyResources(Me.cmdSMS, "cmdSMS")
        Me.cmdSMS.Name = "cmdSMS"
        '
        'cmdViewChiTiet
        '
        Me.cmdViewChiTiet.Image = My.Resources.Resources.currency_dollar_red241
        resources.ApplyResources(Me.cmdViewChiTiet, "cmdViewChiTiet")
        Me.cmdViewChiTiet.Name = "cmdViewChiTiet"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdBaoCaoTongHopTheoLop, Me.cmdBaoCaoChiTietSinhVien, Me.cmdBaoCaoTongHopNopLePhi, Me.cmdBaoCaoLapThuHocPhi})
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdBaoCaoTongHopTheoLop
        '
        Me.cmdBaoCaoTongHopTheoLop.Image = My.Resources.Resources.Print
        Me.cmdBaoCaoTongHopTheoLop.Name = "cmdBaoCaoTongHopTheoLop"
        resources.ApplyResources(Me.cmdBaoCaoTongHopTheoLop, "cmdBaoCaoTongHopTheoLop")
        '
        'cmdBaoCaoChiTietSinhVien
        '
        Me.cmdBaoCaoChiTietSinhVien.Image = My.Resources.Resources.Print
        Me.cmdBaoCaoChiTietSinhVien.Name = "cmdBaoCaoChiTietSinhVien"
        resources.ApplyResources(Me.cmdBaoCaoChiTietSinhVien, "cmdBaoCaoChiTietSinhVien")
        '
        'cmdBaoCaoTongHopNopLePhi
        '
        Me.cmdBaoCaoTongHopNopLePhi.Image = My.Resources.Resources.Print
        Me.cmdBaoCaoTongHopNopLePhi.Name = "cmdBaoCaoTongHopNopLePhi"
        resources.ApplyResources(Me.cmdBaoCaoTongHopNopLePhi, "cmdBaoCaoTongHopNopLePhi")
        '
        'cmdBaoCaoLapThuHocPhi
        '
        Me.cmdBaoCaoLapThuHocPhi.Image = My.Resources.Resources.Print
        Me.cmdBaoCaoLapThuHocPhi.Name = "cmdBaoCaoLapThuHocPhi"
        resources.ApplyResources(Me.cmdBaoCaoLapThuHocPhi, "cmdBaoCaoLapThuHocPhi")
        '
        'cmdPrintHoanhThanh
        '
        Me.cmdPrintHoanhThanh.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrintHoanhThanhCaNhan, Me.cmdPrintHoanThanhToanBo})
        Me.cmdPrintHoanhThanh.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrintHoanhThanh, "cmdPrintHoanhThanh")
        Me.cmdPrintHoanhThanh.Name = "cmdPrintHoanhThanh"
        '
        'cmdPrintHoanhThanhCaNhan
        '
        Me.cmdPrintHoanhThanhCaNhan.Image = My.Resources.Resources.Print
        Me.cmdPrintHoanhThanhCaNhan.Name = "cmdPrintHoanhThanhCaNhan"
        resources.ApplyResources(Me.cmdPrintHoanhThanhCaNhan, "cmdPrintHoanhThanhCaNhan")
        '
        'cmdPrintHoanThanhToanBo
        '
        Me.cmdPrintHoanThanhToanBo.Image = My.Resources.Resources.Print
        Me.cmdPrintHoanThanhToanBo.Name = "cmdPrintHoanThanhToanBo"
        resources.ApplyResources(Me.cmdPrintHoanThanhToanBo, "cmdPrintHoanThanhToanBo")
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
        'lblSo_SV
        '
        resources.ApplyResources(Me.lblSo_SV, "lblSo_SV")
        Me.lblSo_SV.BackColor = System.Drawing.Color.Transparent
        Me.lblSo_SV.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_SV.Name = "lblSo_SV"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Name = "Label20"
        '
        'lblSo_tien_con_lai_cuoi_cung
        '
        Me.lblSo_tien_con_lai_cuoi_cung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_con_lai_cuoi_cung, "lblSo_tien_con_lai_cuoi_cung")
        Me.lblSo_tien_con_lai_cuoi_cung.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_con_lai_cuoi_cung.Name = "lblSo_tien_con_lai_cuoi_cung"
        '
        'lblSo_tien_hoan_tra_cuoi_cung
        '
        Me.lblSo_tien_hoan_tra_cuoi_cung.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_hoan_tra_cuoi_cung, "lblSo_tien_hoan_tra_cuoi_cung")
        Me.lblSo_tien_hoan_tra_cuoi_cung.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_hoan_tra_cuoi_cung.Name = "lblSo_tien_hoan_tra_cuoi_cung"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'lblSo_tien_con_lai
        '
        Me.lblSo_tien_con_lai.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_con_lai, "lblSo_tien_con_lai")
        Me.lblSo_tien_con_lai.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_con_lai.Name = "lblSo_tien_con_lai"
        '
        'lblSo_tien_hoan_tra
        '
        Me.lblSo_tien_hoan_tra.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_hoan_tra, "lblSo_tien_hoan_tra")
        Me.lblSo_tien_hoan_tra.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_hoan_tra.Name = "lblSo_tien_hoan_tra"
        '
        'lblSo_tien_da_thu
        '
        Me.lblSo_tien_da_thu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_da_thu, "lblSo_tien_da_thu")
        Me.lblSo_tien_da_thu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_da_thu.Name = "lblSo_tien_da_thu"
        '
        'lblSo_tien_phai_thu
        '
        Me.lblSo_tien_phai_thu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_tien_phai_thu, "lblSo_tien_phai_thu")
        Me.lblSo_tien_phai_thu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_tien_phai_thu.Name = "lblSo_tien_phai_thu"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grdViewTongHop
        '
        Me.grdViewTongHop.AllowUserToAddRows = False
        Me.grdViewTongHop.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewTongHop, "grdViewTongHop")
        Me.grdViewTongHop.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdViewTongHop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewTongHop.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdViewTongHop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdViewTongHop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.Ten_lop, Me.Thieu_thua_ky_truoc, Me.so_tien_nop, Me.So_tien_mien_giam, Me.So_tien_da_nop, Me.So_tien_tra_lai, Me.Thieu_thua, Me.Thieu_thua_cuoi_cung})
        Me.grdViewTongHop.Name = "grdViewTongHop"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ho_ten"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        resources.ApplyResources(Me.Ten_lop, "Ten_lop")
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        '
        'Thieu_thua_ky_truoc
        '
        Me.Thieu_thua_ky_truoc.DataPropertyName = "Thieu_thua_ky_truoc"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "###,###"
        Me.Thieu_thua_ky_truoc.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Thieu_thua_ky_truoc, "Thieu_thua_ky_truoc")
        Me.Thieu_thua_ky_truoc.Name = "Thieu_thua_ky_truoc"
        '
        'so_tien_nop
        '
        Me.so_tien_nop.DataPropertyName = "so_tien_nop"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "###,###"
        Me.so_tien_nop.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.so_tien_nop, "so_tien_nop")
        Me.so_tien_nop.Name = "so_tien_nop"
        '
        'So_tien_mien_giam
        '
        Me.So_tien_mien_giam.DataPropertyName = "So_tien_mien_giam"
        resources.ApplyResources(Me.So_tien_mien_giam, "So_tien_mien_giam")
        Me.So_tien_mien_giam.Name = "So_tien_mien_giam"
        '
        'So_tien_da_nop
        '
        Me.So_tien_da_nop.DataPropertyName = "So_tien_da_nop"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "###,###"
        Me.So_tien_da_nop.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.So_tien_da_nop, "So_tien_da_nop")
        Me.So_tien_da_nop.Name = "So_tien_da_nop"
        Me.So_tien_da_nop.ReadOnly = True
        '
        'So_tien_tra_lai
        '
        Me.So_tien_tra_lai.DataPropertyName = "So_tien_tra_lai"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.So_tien_tra_lai.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.So_tien_tra_lai, "So_tien_tra_lai")
        Me.So_tien_tra_lai.Name = "So_tien_tra_lai"
        '
        'Thieu_thua
        '
        Me.Thieu_thua.DataPropertyName = "Thieu_thua"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "###,###"
        Me.Thieu_thua.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.Thieu_thua, "Thieu_thua")
        Me.Thieu_thua.Name = "Thieu_thua"
        Me.Thieu_thua.ReadOnly = True
        '
        'Thieu_thua_cuoi_cung
        '
        Me.Thieu_thua_cuoi_cung.DataPropertyName = "Thieu_thua_cuoi_cung"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "###,###"
        Me.Thieu_thua_cuoi_cung.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Thieu_thua_cuoi_cung, "Thieu_thua_cuoi_cung")
        Me.Thieu_thua_cuoi_cung.Name = "Thieu_thua_cuoi_cung"
        '
        'cmbHienThi
        '
        resources.ApplyResources(Me.cmbHienThi, "cmbHienThi")
        Me.cmbHienThi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHienThi.Items.AddRange(New Object() {resources.GetString("cmbHienThi.Items"), resources.GetString("cmbHienThi.Items1"), resources.GetString("cmbHienThi.Items2"), resources.GetString("cmbHienThi.Items3"), resources.GetString("cmbHienThi.Items4"), resources.GetString("cmbHienThi.Items5"), resources.GetString("cmbHienThi.Items6"), resources.GetString("cmbHienThi.Items7")})
        Me.cmbHienThi.Name = "cmbHienThi"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Name = "Label9"
        '
        'lvKhoanLePhi
        '
        resources.ApplyResources(Me.lvKhoanLePhi, "lvKhoanLePhi")
        Me.lvKhoanLePhi.CheckBoxes = True
        Me.lvKhoanLePhi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Ten_thu_chi})
        Me.lvKhoanLePhi.FullRowSelect = True
        Me.lvKhoanLePhi.GridLines = True
        Me.lvKhoanLePhi.Name = "lvKhoanLePhi"
        Me.lvKhoanLePhi.UseCompatibleStateImageBehavior = False
        Me.lvKhoanLePhi.View = System.Windows.Forms.View.Details
        '
        'Ten_thu_chi
        '
        resources.ApplyResources(Me.Ten_thu_chi, "Ten_thu_chi")
        '
        'chkAllKhoanThu
        '
        Me.chkAllKhoanThu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAllKhoanThu, "chkAllKhoanThu")
        Me.chkAllKhoanThu.Name = "chkAllKhoanThu"
        Me.chkAllKhoanThu.UseVisualStyleBackColor = False
        '
        'radTheo_khoa
        '
        resources.ApplyResources(Me.radTheo_khoa, "radTheo_khoa")
        Me.radTheo_khoa.BackColor = System.Drawing.Color.Transparent
        Me.radTheo_khoa.Name = "radTheo_khoa"
        Me.radTheo_khoa.UseVisualStyleBackColor = False
        '
        'radTheo_ky
        '
        resources.ApplyResources(Me.radTheo_ky, "radTheo_ky")
        Me.radTheo_ky.BackColor = System.Drawing.Color.Transparent
        Me.radTheo_ky.Checked = True
        Me.radTheo_ky.Name = "radTheo_ky"
        Me.radTheo_ky.TabStop = True
        Me.radTheo_ky.UseVisualStyleBackColor = False
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.Checked = False
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpTu_ngay, "dtpTu_ngay")
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.Checked = False
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpDen_ngay, "dtpDen_ngay")
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'cmbDot
        '
        Me.cmbDot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot.Items.AddRange(New Object() {resources.GetString("cmbDot.Items"), resources.GetString("cmbDot.Items1"), resources.GetString("cmbDot.Items2"), resources.GetString("cmbDot.Items3"), resources.GetString("cmbDot.Items4"), resources.GetString("cmbDot.Items5"), resources.GetString("cmbDot.Items6"), resources.GetString("cmbDot.Items7"), resources.GetString("cmbDot.Items8"), resources.GetString("cmbDot.Items9")})
        resources.ApplyResources(Me.cmbDot, "cmbDot")
        Me.cmbDot.Name = "cmbDot"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cmbOrder
        '
        resources.ApplyResources(Me.cmbOrder, "cmbOrder")
        Me.cmbOrder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbOrder.Items.AddRange(New Object() {resources.GetString("cmbOrder.Items"), resources.GetString("cmbOrder.Items1")})
        Me.cmbOrder.Name = "cmbOrder"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Name = "Label14"
        '
        'HeKhoaKhoaLop1
        '
        resources.ApplyResources(Me.HeKhoaKhoaLop1, "HeKhoaKhoaLop1")
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        '
        'txtHo_ten
        '
        resources.ApplyResources(Me.txtHo_ten, "txtHo_ten")
        Me.txtHo_ten.Name = "txtHo_ten"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'frmTongHopThuLePhi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtHo_ten)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbOrder)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbDot)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpTu_ngay)
        Me.Controls.Add(Me.dtpDen_ngay)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.radTheo_khoa)
        Me.Controls.Add(Me.radTheo_ky)
        Me.Controls.Add(Me.lvKhoanLePhi)
        Me.Controls.Add(Me.chkAllKhoanThu)
        Me.Controls.Add(Me.cmbHienThi)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.lblSo_tien_con_lai_cuoi_cung)
        Me.Controls.Add(Me.lblSo_tien_hoan_tra_cuoi_cung)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblSo_tien_con_lai)
        Me.Controls.Add(Me.lblSo_tien_hoan_tra)
        Me.Controls.Add(Me.lblSo_tien_da_thu)
        Me.Controls.Add(Me.lblSo_tien_phai_thu)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSo_SV)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.grdViewTongHop)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.KeyPreview = True
        Me.Name = "frmTongHopThuLePhi"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdViewChiTiet As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblSo_SV As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_con_lai As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_hoan_tra As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_da_thu As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_phai_thu As System.Windows.Forms.Label
    Friend WithEvents grdViewTongHop As System.Windows.Forms.DataGridView
    Friend WithEvents cmdTongHop_LopTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblSo_tien_con_lai_cuoi_cung As System.Windows.Forms.Label
    Friend WithEvents lblSo_tien_hoan_tra_cuoi_cung As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents cmbHienThi As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lvKhoanLePhi As System.Windows.Forms.ListView
    Friend WithEvents Ten_thu_chi As System.Windows.Forms.ColumnHeader
    Friend WithEvents chkAllKhoanThu As System.Windows.Forms.CheckBox
    Friend WithEvents radTheo_khoa As System.Windows.Forms.RadioButton
    Friend WithEvents radTheo_ky As System.Windows.Forms.RadioButton
    Friend WithEvents dtpTu_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDen_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thieu_thua_ky_truoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents so_tien_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_mien_giam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_da_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_tra_lai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thieu_thua As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thieu_thua_cuoi_cung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmbDot As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbOrder As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdBaoCaoTongHopTheoLop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBaoCaoChiTietSinhVien As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBaoCaoTongHopNopLePhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBaoCaoLapThuHocPhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdSMS As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrintHoanhThanh As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdPrintHoanhThanhCaNhan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdPrintHoanThanhToanBo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtHo_ten As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
