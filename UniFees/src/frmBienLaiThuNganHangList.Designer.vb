<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBienLaiThuNganHangList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBienLaiThuNganHangList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdList = New System.Windows.Forms.ToolStripButton()
        Me.cmdXemBienLai = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdGachNo = New System.Windows.Forms.ToolStripButton()
        Me.cmdInPhieu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdInHocPhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdInKinhphi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdInLePhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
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
        Me.chkPhieu_huy = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblVND = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbNganHang = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSo_phieu = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkChuaInPhieu = New System.Windows.Forms.CheckBox()
        Me.txtSo_bien_lai_in = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkAll = New System.Windows.Forms.CheckBox()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.txtMa_don_hang = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ma_don_hang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_ky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nam_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noi_dung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nguoi_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Printed = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ghi_chu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreateUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdXemBienLai, Me.cmdCancel, Me.cmdSave, Me.cmdGachNo, Me.cmdInPhieu, Me.cmdPrint, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdList
        '
        Me.cmdList.Image = My.Resources.Resources.Search
        resources.ApplyResources(Me.cmdList, "cmdList")
        Me.cmdList.Name = "cmdList"
        '
        'cmdXemBienLai
        '
        Me.cmdXemBienLai.Image = My.Resources.Resources.View
        resources.ApplyResources(Me.cmdXemBienLai, "cmdXemBienLai")
        Me.cmdXemBienLai.Name = "cmdXemBienLai"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdGachNo
        '
        Me.cmdGachNo.Image = My.Resources.Resources.Edit
        resources.ApplyResources(Me.cmdGachNo, "cmdGachNo")
        Me.cmdGachNo.Name = "cmdGachNo"
        '
        'cmdInPhieu
        '
        Me.cmdInPhieu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdInHocPhi, Me.cmdInKinhphi, Me.cmdInLePhi})
        Me.cmdInPhieu.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdInPhieu, "cmdInPhieu")
        Me.cmdInPhieu.Name = "cmdInPhieu"
        '
        'cmdInHocPhi
        '
        Me.cmdInHocPhi.Image = My.Resources.Resources.Print
        Me.cmdInHocPhi.Name = "cmdInHocPhi"
        resources.ApplyResources(Me.cmdInHocPhi, "cmdInHocPhi")
        '
        'cmdInKinhphi
        '
        Me.cmdInKinhphi.Image = My.Resources.Resources.Print
        Me.cmdInKinhphi.Name = "cmdInKinhphi"
        resources.ApplyResources(Me.cmdInKinhphi, "cmdInKinhphi")
        '
        'cmdInLePhi
        '
        Me.cmdInLePhi.Image = My.Resources.Resources.Print
        Me.cmdInLePhi.Name = "cmdInLePhi"
        resources.ApplyResources(Me.cmdInLePhi, "cmdInLePhi")
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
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
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpDen_ngay, "dtpDen_ngay")
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpTu_ngay, "dtpTu_ngay")
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        '
        'optPhieu_chi
        '
        resources.ApplyResources(Me.optPhieu_chi, "optPhieu_chi")
        Me.optPhieu_chi.BackColor = System.Drawing.Color.Transparent
        Me.optPhieu_chi.Name = "optPhieu_chi"
        Me.optPhieu_chi.UseVisualStyleBackColor = False
        '
        'optPhieu_thu
        '
        resources.ApplyResources(Me.optPhieu_thu, "optPhieu_thu")
        Me.optPhieu_thu.BackColor = System.Drawing.Color.Transparent
        Me.optPhieu_thu.Checked = True
        Me.optPhieu_thu.Name = "optPhieu_thu"
        Me.optPhieu_thu.TabStop = True
        Me.optPhieu_thu.UseVisualStyleBackColor = False
        '
        'chkPhieu_huy
        '
        Me.chkPhieu_huy.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkPhieu_huy, "chkPhieu_huy")
        Me.chkPhieu_huy.Name = "chkPhieu_huy"
        Me.chkPhieu_huy.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'lblVND
        '
        Me.lblVND.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblVND, "lblVND")
        Me.lblVND.ForeColor = System.Drawing.Color.Brown
        Me.lblVND.Name = "lblVND"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbNganHang
        '
        Me.cmbNganHang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNganHang.Items.AddRange(New Object() {resources.GetString("cmbNganHang.Items"), resources.GetString("cmbNganHang.Items1"), resources.GetString("cmbNganHang.Items2"), resources.GetString("cmbNganHang.Items3"), resources.GetString("cmbNganHang.Items4"), resources.GetString("cmbNganHang.Items5"), resources.GetString("cmbNganHang.Items6"), resources.GetString("cmbNganHang.Items7"), resources.GetString("cmbNganHang.Items8"), resources.GetString("cmbNganHang.Items9"), resources.GetString("cmbNganHang.Items10")})
        resources.ApplyResources(Me.cmbNganHang, "cmbNganHang")
        Me.cmbNganHang.Name = "cmbNganHang"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblSo_phieu
        '
        Me.lblSo_phieu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_phieu, "lblSo_phieu")
        Me.lblSo_phieu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_phieu.Name = "lblSo_phieu"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.ForeColor = System.Drawing.Color.Red
        Me.Label12.Name = "Label12"
        '
        'chkChuaInPhieu
        '
        Me.chkChuaInPhieu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkChuaInPhieu, "chkChuaInPhieu")
        Me.chkChuaInPhieu.Name = "chkChuaInPhieu"
        Me.chkChuaInPhieu.UseVisualStyleBackColor = False
        '
        'txtSo_bien_lai_in
        '
        resources.ApplyResources(Me.txtSo_bien_lai_in, "txtSo_bien_lai_in")
        Me.txtSo_bien_lai_in.Name = "txtSo_bien_lai_in"
        Me.txtSo_bien_lai_in.ReadOnly = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'chkAll
        '
        resources.ApplyResources(Me.chkAll, "chkAll")
        Me.chkAll.BackColor = System.Drawing.Color.Transparent
        Me.chkAll.Name = "chkAll"
        Me.chkAll.UseVisualStyleBackColor = False
        '
        'txtMa_sv
        '
        resources.ApplyResources(Me.txtMa_sv, "txtMa_sv")
        Me.txtMa_sv.Name = "txtMa_sv"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'grdViewBienLai
        '
        Me.grdViewBienLai.AllowUserToAddRows = False
        Me.grdViewBienLai.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewBienLai, "grdViewBienLai")
        Me.grdViewBienLai.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.Ma_don_hang, Me.So_phieu_header, Me.So_phieu, Me.Ngay_thu, Me.Ma_sv, Me.Ho_ten, Me.Ten_lop, Me.So_tien, Me.Hoc_ky, Me.Nam_hoc, Me.Noi_dung, Me.Nguoi_thu, Me.Printed, Me.Ghi_chu, Me.CreateUserName})
        Me.grdViewBienLai.Name = "grdViewBienLai"
        '
        'HeKhoaKhoaLop1
        '
        resources.ApplyResources(Me.HeKhoaKhoaLop1, "HeKhoaKhoaLop1")
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        '
        'txtMa_don_hang
        '
        resources.ApplyResources(Me.txtMa_don_hang, "txtMa_don_hang")
        Me.txtMa_don_hang.Name = "txtMa_don_hang"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        resources.ApplyResources(Me.Chon, "Chon")
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Ma_don_hang
        '
        Me.Ma_don_hang.DataPropertyName = "Ma_don_hang"
        resources.ApplyResources(Me.Ma_don_hang, "Ma_don_hang")
        Me.Ma_don_hang.Name = "Ma_don_hang"
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_header.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.So_phieu_header, "So_phieu_header")
        Me.So_phieu_header.Name = "So_phieu_header"
        Me.So_phieu_header.ReadOnly = True
        '
        'So_phieu
        '
        Me.So_phieu.DataPropertyName = "So_phieu"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.So_phieu, "So_phieu")
        Me.So_phieu.Name = "So_phieu"
        Me.So_phieu.ReadOnly = True
        '
        'Ngay_thu
        '
        Me.Ngay_thu.DataPropertyName = "Ngay_thu"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "dd/MM/yyyy"
        Me.Ngay_thu.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Ngay_thu, "Ngay_thu")
        Me.Ngay_thu.Name = "Ngay_thu"
        Me.Ngay_thu.ReadOnly = True
        '
        'Ma_sv
        '
        Me.Ma_sv.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ma_sv.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Ma_sv, "Ma_sv")
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.ReadOnly = True
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ho_ten.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Ho_ten, "Ho_ten")
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ten_lop.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Ten_lop, "Ten_lop")
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.So_tien, "So_tien")
        Me.So_tien.Name = "So_tien"
        Me.So_tien.ReadOnly = True
        '
        'Hoc_ky
        '
        Me.Hoc_ky.DataPropertyName = "Hoc_ky"
        resources.ApplyResources(Me.Hoc_ky, "Hoc_ky")
        Me.Hoc_ky.Name = "Hoc_ky"
        '
        'Nam_hoc
        '
        Me.Nam_hoc.DataPropertyName = "Nam_hoc"
        resources.ApplyResources(Me.Nam_hoc, "Nam_hoc")
        Me.Nam_hoc.Name = "Nam_hoc"
        '
        'Noi_dung
        '
        Me.Noi_dung.DataPropertyName = "Noi_dung"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Noi_dung.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.Noi_dung, "Noi_dung")
        Me.Noi_dung.Name = "Noi_dung"
        Me.Noi_dung.ReadOnly = True
        '
        'Nguoi_thu
        '
        Me.Nguoi_thu.DataPropertyName = "Nguoi_thu"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nguoi_thu.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Nguoi_thu, "Nguoi_thu")
        Me.Nguoi_thu.Name = "Nguoi_thu"
        Me.Nguoi_thu.ReadOnly = True
        '
        'Printed
        '
        Me.Printed.DataPropertyName = "Printed"
        resources.ApplyResources(Me.Printed, "Printed")
        Me.Printed.Name = "Printed"
        Me.Printed.ReadOnly = True
        Me.Printed.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Printed.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Ghi_chu
        '
        Me.Ghi_chu.DataPropertyName = "Ghi_chu"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ghi_chu.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Ghi_chu, "Ghi_chu")
        Me.Ghi_chu.Name = "Ghi_chu"
        Me.Ghi_chu.ReadOnly = True
        '
        'CreateUserName
        '
        Me.CreateUserName.DataPropertyName = "CreateUserName"
        resources.ApplyResources(Me.CreateUserName, "CreateUserName")
        Me.CreateUserName.Name = "CreateUserName"
        Me.CreateUserName.ReadOnly = True
        '
        'frmBienLaiThuNganHangList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtMa_don_hang)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.grdViewBienLai)
        Me.Controls.Add(Me.chkPhieu_huy)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.chkAll)
        Me.Controls.Add(Me.txtSo_bien_lai_in)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.chkChuaInPhieu)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbNganHang)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSo_phieu)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblVND)
        Me.Controls.Add(Me.Label3)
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
        Me.KeyPreview = True
        Me.Name = "frmBienLaiThuNganHangList"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdList As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents chkPhieu_huy As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblVND As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbNganHang As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblSo_phieu As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmdXemBienLai As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkChuaInPhieu As System.Windows.Forms.CheckBox
    Friend WithEvents txtSo_bien_lai_in As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAll As System.Windows.Forms.CheckBox
    Friend WithEvents cmdGachNo As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents grdViewBienLai As System.Windows.Forms.DataGridView
    Friend WithEvents cmdInPhieu As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdInHocPhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdInKinhphi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdInLePhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtMa_don_hang As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ma_don_hang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu_header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ma_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_ky As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nam_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noi_dung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nguoi_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Printed As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ghi_chu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateUserName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
