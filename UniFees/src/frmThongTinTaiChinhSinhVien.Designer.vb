<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThongTinTaiChinhSinhVien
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmThongTinTaiChinhSinhVien))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle44 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle45 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle46 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle47 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdThongTinHoTro = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcelThu = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcelBienLai = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.grdViewTongHop = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_thu_chi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_phai_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_mien_giam1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_bu_kinh_phi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_con_nop1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_hoan_tra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thieu_thua = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdViewKhoanThu = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_ky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nam_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_phai_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_mien_giam = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_bu_kinh_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_con_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_ky1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nam_hoc1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nguoi_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thuc_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Chi = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.labHo_ten = New System.Windows.Forms.Label()
        Me.labTen_lop = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnLoc_sv = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblTong_hoan_tra = New System.Windows.Forms.Label()
        Me.lblTong_thua_thieu = New System.Windows.Forms.Label()
        Me.lblTong_da_nop = New System.Windows.Forms.Label()
        Me.lblTong_phai_nop = New System.Windows.Forms.Label()
        Me.lblTong_mien_giam = New System.Windows.Forms.Label()
        Me.lblTong_ho_tro_hoc_phi = New System.Windows.Forms.Label()
        Me.lblTong_con_phai_nop = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grdViewHoTroSHP = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grdViewHoTroHP = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tin_chi_ho_tro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewKhoanThu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewHoTroSHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewHoTroHP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrint, Me.cmdThongTinHoTro, Me.cmdExcelThu, Me.cmdExcelBienLai, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdThongTinHoTro
        '
        Me.cmdThongTinHoTro.Image = My.Resources.Resources.contract
        resources.ApplyResources(Me.cmdThongTinHoTro, "cmdThongTinHoTro")
        Me.cmdThongTinHoTro.Name = "cmdThongTinHoTro"
        '
        'cmdExcelThu
        '
        Me.cmdExcelThu.Image = My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcelThu, "cmdExcelThu")
        Me.cmdExcelThu.Name = "cmdExcelThu"
        '
        'cmdExcelBienLai
        '
        Me.cmdExcelBienLai.Image = My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcelBienLai, "cmdExcelBienLai")
        Me.cmdExcelBienLai.Name = "cmdExcelBienLai"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'grdViewTongHop
        '
        Me.grdViewTongHop.AllowUserToAddRows = False
        Me.grdViewTongHop.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewTongHop, "grdViewTongHop")
        Me.grdViewTongHop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewTongHop.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewTongHop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.Ten_thu_chi1, Me.So_tien_phai_nop2, Me.So_tien_mien_giam1, Me.So_tien_bu_kinh_phi1, Me.So_tien_con_nop1, Me.So_tien_da_nop2, Me.So_tien_hoan_tra, Me.So_tien_thieu_thua})
        Me.grdViewTongHop.Name = "grdViewTongHop"
        Me.grdViewTongHop.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdViewTongHop.RowHeadersVisible = False
        '
        'STT
        '
        Me.STT.DataPropertyName = "STT"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.STT, "STT")
        Me.STT.Name = "STT"
        Me.STT.ReadOnly = True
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.So_tien_phai_nop2.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.So_tien_phai_nop2, "So_tien_phai_nop2")
        Me.So_tien_phai_nop2.Name = "So_tien_phai_nop2"
        Me.So_tien_phai_nop2.ReadOnly = True
        '
        'So_tien_mien_giam1
        '
        Me.So_tien_mien_giam1.DataPropertyName = "So_tien_mien_giam"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        Me.So_tien_mien_giam1.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.So_tien_mien_giam1, "So_tien_mien_giam1")
        Me.So_tien_mien_giam1.Name = "So_tien_mien_giam1"
        Me.So_tien_mien_giam1.ReadOnly = True
        '
        'So_tien_bu_kinh_phi1
        '
        Me.So_tien_bu_kinh_phi1.DataPropertyName = "So_tien_bu_kinh_phi"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.So_tien_bu_kinh_phi1.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.So_tien_bu_kinh_phi1, "So_tien_bu_kinh_phi1")
        Me.So_tien_bu_kinh_phi1.Name = "So_tien_bu_kinh_phi1"
        Me.So_tien_bu_kinh_phi1.ReadOnly = True
        '
        'So_tien_con_nop1
        '
        Me.So_tien_con_nop1.DataPropertyName = "So_tien_con_nop"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.So_tien_con_nop1.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.So_tien_con_nop1, "So_tien_con_nop1")
        Me.So_tien_con_nop1.Name = "So_tien_con_nop1"
        Me.So_tien_con_nop1.ReadOnly = True
        '
        'So_tien_da_nop2
        '
        Me.So_tien_da_nop2.DataPropertyName = "So_tien_da_nop"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        Me.So_tien_da_nop2.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.So_tien_da_nop2, "So_tien_da_nop2")
        Me.So_tien_da_nop2.Name = "So_tien_da_nop2"
        Me.So_tien_da_nop2.ReadOnly = True
        '
        'So_tien_hoan_tra
        '
        Me.So_tien_hoan_tra.DataPropertyName = "So_tien_hoan_tra"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.So_tien_hoan_tra.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.So_tien_hoan_tra, "So_tien_hoan_tra")
        Me.So_tien_hoan_tra.Name = "So_tien_hoan_tra"
        Me.So_tien_hoan_tra.ReadOnly = True
        '
        'So_tien_thieu_thua
        '
        Me.So_tien_thieu_thua.DataPropertyName = "So_tien_thieu_thua"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.So_tien_thieu_thua.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.So_tien_thieu_thua, "So_tien_thieu_thua")
        Me.So_tien_thieu_thua.Name = "So_tien_thieu_thua"
        Me.So_tien_thieu_thua.ReadOnly = True
        '
        'grdViewKhoanThu
        '
        Me.grdViewKhoanThu.AllowUserToAddRows = False
        Me.grdViewKhoanThu.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewKhoanThu, "grdViewKhoanThu")
        Me.grdViewKhoanThu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewKhoanThu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewKhoanThu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdViewKhoanThu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.Hoc_ky, Me.Nam_hoc, Me.DataGridViewTextBoxColumn2, Me.So_tien_phai_nop, Me.So_tien_mien_giam, Me.So_tien_bu_kinh_phi, Me.So_tien_con_nop})
        Me.grdViewKhoanThu.Name = "grdViewKhoanThu"
        Me.grdViewKhoanThu.ReadOnly = True
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewKhoanThu.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdViewKhoanThu.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "STT"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle23
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'Hoc_ky
        '
        Me.Hoc_ky.DataPropertyName = "Hoc_ky"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Hoc_ky.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Hoc_ky, "Hoc_ky")
        Me.Hoc_ky.Name = "Hoc_ky"
        Me.Hoc_ky.ReadOnly = True
        '
        'Nam_hoc
        '
        Me.Nam_hoc.DataPropertyName = "Nam_hoc"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Nam_hoc.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Nam_hoc, "Nam_hoc")
        Me.Nam_hoc.Name = "Nam_hoc"
        Me.Nam_hoc.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'So_tien_phai_nop
        '
        Me.So_tien_phai_nop.DataPropertyName = "So_tien_phai_nop"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.So_tien_phai_nop.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.So_tien_phai_nop, "So_tien_phai_nop")
        Me.So_tien_phai_nop.Name = "So_tien_phai_nop"
        Me.So_tien_phai_nop.ReadOnly = True
        '
        'So_tien_mien_giam
        '
        Me.So_tien_mien_giam.DataPropertyName = "So_tien_mien_giam"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Format = "N0"
        Me.So_tien_mien_giam.DefaultCellStyle = DataGridViewCellStyle24
        resources.ApplyResources(Me.So_tien_mien_giam, "So_tien_mien_giam")
        Me.So_tien_mien_giam.Name = "So_tien_mien_giam"
        Me.So_tien_mien_giam.ReadOnly = True
        '
        'So_tien_bu_kinh_phi
        '
        Me.So_tien_bu_kinh_phi.DataPropertyName = "So_tien_bu_kinh_phi"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N0"
        Me.So_tien_bu_kinh_phi.DefaultCellStyle = DataGridViewCellStyle25
        resources.ApplyResources(Me.So_tien_bu_kinh_phi, "So_tien_bu_kinh_phi")
        Me.So_tien_bu_kinh_phi.Name = "So_tien_bu_kinh_phi"
        Me.So_tien_bu_kinh_phi.ReadOnly = True
        '
        'So_tien_con_nop
        '
        Me.So_tien_con_nop.DataPropertyName = "So_tien_con_nop"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N0"
        Me.So_tien_con_nop.DefaultCellStyle = DataGridViewCellStyle26
        resources.ApplyResources(Me.So_tien_con_nop, "So_tien_con_nop")
        Me.So_tien_con_nop.Name = "So_tien_con_nop"
        Me.So_tien_con_nop.ReadOnly = True
        '
        'grdViewBienLai
        '
        Me.grdViewBienLai.AllowUserToAddRows = False
        Me.grdViewBienLai.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewBienLai, "grdViewBienLai")
        Me.grdViewBienLai.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewBienLai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle15.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.Hoc_ky1, Me.Nam_hoc1, Me.So_phieu_header, Me.So_phieu, Me.Ngay_thu, Me.Nguoi_thu, Me.DataGridViewTextBoxColumn8, Me.So_tien_thuc_nop, Me.Thu, Me.Chi})
        Me.grdViewBienLai.Name = "grdViewBienLai"
        Me.grdViewBienLai.ReadOnly = True
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdViewBienLai.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "STT"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'Hoc_ky1
        '
        Me.Hoc_ky1.DataPropertyName = "Hoc_ky"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Hoc_ky1.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.Hoc_ky1, "Hoc_ky1")
        Me.Hoc_ky1.Name = "Hoc_ky1"
        Me.Hoc_ky1.ReadOnly = True
        '
        'Nam_hoc1
        '
        Me.Nam_hoc1.DataPropertyName = "Nam_hoc"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Nam_hoc1.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.Nam_hoc1, "Nam_hoc1")
        Me.Nam_hoc1.Name = "Nam_hoc1"
        Me.Nam_hoc1.ReadOnly = True
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_header.DefaultCellStyle = DataGridViewCellStyle22
        resources.ApplyResources(Me.So_phieu_header, "So_phieu_header")
        Me.So_phieu_header.Name = "So_phieu_header"
        Me.So_phieu_header.ReadOnly = True
        '
        'So_phieu
        '
        Me.So_phieu.DataPropertyName = "So_phieu"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu.DefaultCellStyle = DataGridViewCellStyle27
        resources.ApplyResources(Me.So_phieu, "So_phieu")
        Me.So_phieu.Name = "So_phieu"
        Me.So_phieu.ReadOnly = True
        '
        'Ngay_thu
        '
        Me.Ngay_thu.DataPropertyName = "Ngay_thu"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "dd/MM/yyyy"
        Me.Ngay_thu.DefaultCellStyle = DataGridViewCellStyle28
        resources.ApplyResources(Me.Ngay_thu, "Ngay_thu")
        Me.Ngay_thu.Name = "Ngay_thu"
        Me.Ngay_thu.ReadOnly = True
        '
        'Nguoi_thu
        '
        Me.Nguoi_thu.DataPropertyName = "Nguoi_thu"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nguoi_thu.DefaultCellStyle = DataGridViewCellStyle29
        resources.ApplyResources(Me.Nguoi_thu, "Nguoi_thu")
        Me.Nguoi_thu.Name = "Nguoi_thu"
        Me.Nguoi_thu.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn8.DefaultCellStyle = DataGridViewCellStyle30
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'So_tien_thuc_nop
        '
        Me.So_tien_thuc_nop.DataPropertyName = "So_tien_thuc_nop"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle31.Format = "N0"
        Me.So_tien_thuc_nop.DefaultCellStyle = DataGridViewCellStyle31
        resources.ApplyResources(Me.So_tien_thuc_nop, "So_tien_thuc_nop")
        Me.So_tien_thuc_nop.Name = "So_tien_thuc_nop"
        Me.So_tien_thuc_nop.ReadOnly = True
        '
        'Thu
        '
        Me.Thu.DataPropertyName = "Thu"
        resources.ApplyResources(Me.Thu, "Thu")
        Me.Thu.Name = "Thu"
        Me.Thu.ReadOnly = True
        Me.Thu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Thu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Chi
        '
        Me.Chi.DataPropertyName = "Chi"
        resources.ApplyResources(Me.Chi, "Chi")
        Me.Chi.Name = "Chi"
        Me.Chi.ReadOnly = True
        Me.Chi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'labHo_ten
        '
        Me.labHo_ten.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labHo_ten, "labHo_ten")
        Me.labHo_ten.Name = "labHo_ten"
        '
        'labTen_lop
        '
        Me.labTen_lop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.labTen_lop, "labTen_lop")
        Me.labTen_lop.Name = "labTen_lop"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtMa_sv
        '
        resources.ApplyResources(Me.txtMa_sv, "txtMa_sv")
        Me.txtMa_sv.Name = "txtMa_sv"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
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
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Name = "Label2"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
        '
        'lblTong_hoan_tra
        '
        Me.lblTong_hoan_tra.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_hoan_tra, "lblTong_hoan_tra")
        Me.lblTong_hoan_tra.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_hoan_tra.Name = "lblTong_hoan_tra"
        '
        'lblTong_thua_thieu
        '
        Me.lblTong_thua_thieu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_thua_thieu, "lblTong_thua_thieu")
        Me.lblTong_thua_thieu.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_thua_thieu.Name = "lblTong_thua_thieu"
        '
        'lblTong_da_nop
        '
        Me.lblTong_da_nop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_da_nop, "lblTong_da_nop")
        Me.lblTong_da_nop.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_da_nop.Name = "lblTong_da_nop"
        '
        'lblTong_phai_nop
        '
        Me.lblTong_phai_nop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_phai_nop, "lblTong_phai_nop")
        Me.lblTong_phai_nop.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_phai_nop.Name = "lblTong_phai_nop"
        '
        'lblTong_mien_giam
        '
        Me.lblTong_mien_giam.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_mien_giam, "lblTong_mien_giam")
        Me.lblTong_mien_giam.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_mien_giam.Name = "lblTong_mien_giam"
        '
        'lblTong_ho_tro_hoc_phi
        '
        Me.lblTong_ho_tro_hoc_phi.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_ho_tro_hoc_phi, "lblTong_ho_tro_hoc_phi")
        Me.lblTong_ho_tro_hoc_phi.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_ho_tro_hoc_phi.Name = "lblTong_ho_tro_hoc_phi"
        '
        'lblTong_con_phai_nop
        '
        Me.lblTong_con_phai_nop.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblTong_con_phai_nop, "lblTong_con_phai_nop")
        Me.lblTong_con_phai_nop.ForeColor = System.Drawing.Color.Brown
        Me.lblTong_con_phai_nop.Name = "lblTong_con_phai_nop"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Name = "Label5"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Name = "Label8"
        '
        'grdViewHoTroSHP
        '
        Me.grdViewHoTroSHP.AllowUserToAddRows = False
        Me.grdViewHoTroSHP.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewHoTroSHP, "grdViewHoTroSHP")
        Me.grdViewHoTroSHP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewHoTroSHP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle32.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle32.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle32.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle32.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewHoTroSHP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle32
        Me.grdViewHoTroSHP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn3, Me.Thang, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.So_tien1})
        Me.grdViewHoTroSHP.Name = "grdViewHoTroSHP"
        Me.grdViewHoTroSHP.ReadOnly = True
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle33.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle33.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle33.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle33.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle33.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle33.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewHoTroSHP.RowHeadersDefaultCellStyle = DataGridViewCellStyle33
        Me.grdViewHoTroSHP.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "STT"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle34
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'Thang
        '
        Me.Thang.DataPropertyName = "Thang"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Thang.DefaultCellStyle = DataGridViewCellStyle35
        resources.ApplyResources(Me.Thang, "Thang")
        Me.Thang.Name = "Thang"
        Me.Thang.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Hoc_ky"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle36
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Nam_hoc"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle37
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle38
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'So_tien1
        '
        Me.So_tien1.DataPropertyName = "So_tien"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle39.Format = "N0"
        Me.So_tien1.DefaultCellStyle = DataGridViewCellStyle39
        resources.ApplyResources(Me.So_tien1, "So_tien1")
        Me.So_tien1.Name = "So_tien1"
        Me.So_tien1.ReadOnly = True
        '
        'grdViewHoTroHP
        '
        Me.grdViewHoTroHP.AllowUserToAddRows = False
        Me.grdViewHoTroHP.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewHoTroHP, "grdViewHoTroHP")
        Me.grdViewHoTroHP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewHoTroHP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle40.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle40.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle40.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewHoTroHP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle40
        Me.grdViewHoTroHP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.So_tin_chi_ho_tro, Me.DataGridViewTextBoxColumn12, Me.So_tien})
        Me.grdViewHoTroHP.Name = "grdViewHoTroHP"
        Me.grdViewHoTroHP.ReadOnly = True
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle41.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle41.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle41.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewHoTroHP.RowHeadersDefaultCellStyle = DataGridViewCellStyle41
        Me.grdViewHoTroHP.RowHeadersVisible = False
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "STT"
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn9.DefaultCellStyle = DataGridViewCellStyle42
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Hoc_ky"
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle43
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Nam_hoc"
        DataGridViewCellStyle44.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle44
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'So_tin_chi_ho_tro
        '
        Me.So_tin_chi_ho_tro.DataPropertyName = "So_tin_chi_ho_tro"
        DataGridViewCellStyle45.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_tin_chi_ho_tro.DefaultCellStyle = DataGridViewCellStyle45
        resources.ApplyResources(Me.So_tin_chi_ho_tro, "So_tin_chi_ho_tro")
        Me.So_tin_chi_ho_tro.Name = "So_tin_chi_ho_tro"
        Me.So_tin_chi_ho_tro.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle46.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle46
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle47.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle47.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle47
        resources.ApplyResources(Me.So_tien, "So_tien")
        Me.So_tien.Name = "So_tien"
        Me.So_tien.ReadOnly = True
        '
        'frmThongTinTaiChinhSinhVien
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.grdViewHoTroSHP)
        Me.Controls.Add(Me.grdViewHoTroHP)
        Me.Controls.Add(Me.lblTong_con_phai_nop)
        Me.Controls.Add(Me.lblTong_ho_tro_hoc_phi)
        Me.Controls.Add(Me.lblTong_mien_giam)
        Me.Controls.Add(Me.lblTong_hoan_tra)
        Me.Controls.Add(Me.lblTong_thua_thieu)
        Me.Controls.Add(Me.lblTong_da_nop)
        Me.Controls.Add(Me.lblTong_phai_nop)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labHo_ten)
        Me.Controls.Add(Me.labTen_lop)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnLoc_sv)
        Me.Controls.Add(Me.grdViewBienLai)
        Me.Controls.Add(Me.grdViewKhoanThu)
        Me.Controls.Add(Me.grdViewTongHop)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmThongTinTaiChinhSinhVien"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewKhoanThu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewHoTroSHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewHoTroHP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdViewTongHop As System.Windows.Forms.DataGridView
    Friend WithEvents grdViewKhoanThu As System.Windows.Forms.DataGridView
    Friend WithEvents grdViewBienLai As System.Windows.Forms.DataGridView
    Friend WithEvents labHo_ten As System.Windows.Forms.Label
    Friend WithEvents labTen_lop As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLoc_sv As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_ky1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nam_hoc1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu_header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nguoi_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thuc_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Chi As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblTong_hoan_tra As System.Windows.Forms.Label
    Friend WithEvents lblTong_thua_thieu As System.Windows.Forms.Label
    Friend WithEvents lblTong_da_nop As System.Windows.Forms.Label
    Friend WithEvents lblTong_phai_nop As System.Windows.Forms.Label
    Friend WithEvents cmdExcelThu As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExcelBienLai As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTong_mien_giam As System.Windows.Forms.Label
    Friend WithEvents lblTong_ho_tro_hoc_phi As System.Windows.Forms.Label
    Friend WithEvents lblTong_con_phai_nop As System.Windows.Forms.Label
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_thu_chi1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_phai_nop2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_mien_giam1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_bu_kinh_phi1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_con_nop1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_da_nop2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_hoan_tra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thieu_thua As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_ky As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nam_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_phai_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_mien_giam As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_bu_kinh_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_con_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents grdViewHoTroSHP As System.Windows.Forms.DataGridView
    Friend WithEvents grdViewHoTroHP As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_ho_tro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdThongTinHoTro As System.Windows.Forms.ToolStripButton
End Class
