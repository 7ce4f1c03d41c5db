<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDanhSachDuyetHoTroSinhHoatPhi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDanhSachDuyetHoTroSinhHoatPhi))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdList = New System.Windows.Forms.ToolStripButton
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton
        Me.cmdRemove = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripDropDownButton
        Me.cmdBaoCaoTongHopTheoLop = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdBaoCaoChiTietSinhVien = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdBaoCaoChiTietSinhVienMau2 = New System.Windows.Forms.ToolStripMenuItem
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.chkAllHP = New System.Windows.Forms.CheckBox
        Me.grdViewDanhSachHoTroSHP = New System.Windows.Forms.DataGridView
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Que_quan1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_loai_chi_tieu1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_tinh_dau_thau = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tin_chi_dk = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_tien_thang12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nguoi_duyet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ngay_duyet = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.txtSo_sv_dt_hp = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtHo_ten = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox
        Me.lblLan_cap = New System.Windows.Forms.Label
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox
        Me.txtSo_tien_sinh_hoat_phi = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmbID_tinh_dau_thau = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmbID_loai_chi_tieu = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.cmbHienThi = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmbDen_thang = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbTu_thang = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop
        Me.C1Report1 = New C1.C1Report.C1Report
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdViewDanhSachHoTroSHP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdAdd, Me.cmdRemove, Me.cmdPrint, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdList
        '
        Me.cmdList.Image = Global.UniFees.My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdList, "cmdList")
        Me.cmdList.Name = "cmdList"
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = Global.UniFees.My.Resources.Resources.Add
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        '
        'cmdRemove
        '
        Me.cmdRemove.Image = Global.UniFees.My.Resources.Resources.Delete
        resources.ApplyResources(Me.cmdRemove, "cmdRemove")
        Me.cmdRemove.Name = "cmdRemove"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdBaoCaoTongHopTheoLop, Me.cmdBaoCaoChiTietSinhVien, Me.cmdBaoCaoChiTietSinhVienMau2})
        Me.cmdPrint.Image = Global.UniFees.My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdBaoCaoTongHopTheoLop
        '
        Me.cmdBaoCaoTongHopTheoLop.Image = Global.UniFees.My.Resources.Resources.Print
        Me.cmdBaoCaoTongHopTheoLop.Name = "cmdBaoCaoTongHopTheoLop"
        resources.ApplyResources(Me.cmdBaoCaoTongHopTheoLop, "cmdBaoCaoTongHopTheoLop")
        '
        'cmdBaoCaoChiTietSinhVien
        '
        Me.cmdBaoCaoChiTietSinhVien.Image = Global.UniFees.My.Resources.Resources.Print
        Me.cmdBaoCaoChiTietSinhVien.Name = "cmdBaoCaoChiTietSinhVien"
        resources.ApplyResources(Me.cmdBaoCaoChiTietSinhVien, "cmdBaoCaoChiTietSinhVien")
        '
        'cmdBaoCaoChiTietSinhVienMau2
        '
        Me.cmdBaoCaoChiTietSinhVienMau2.Image = Global.UniFees.My.Resources.Resources.Print
        Me.cmdBaoCaoChiTietSinhVienMau2.Name = "cmdBaoCaoChiTietSinhVienMau2"
        resources.ApplyResources(Me.cmdBaoCaoChiTietSinhVienMau2, "cmdBaoCaoChiTietSinhVienMau2")
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = Global.UniFees.My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcel, "cmdExcel")
        Me.cmdExcel.Name = "cmdExcel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = Global.UniFees.My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'chkAllHP
        '
        Me.chkAllHP.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkAllHP, "chkAllHP")
        Me.chkAllHP.Name = "chkAllHP"
        Me.chkAllHP.UseVisualStyleBackColor = False
        '
        'grdViewDanhSachHoTroSHP
        '
        Me.grdViewDanhSachHoTroSHP.AllowUserToAddRows = False
        Me.grdViewDanhSachHoTroSHP.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewDanhSachHoTroSHP, "grdViewDanhSachHoTroSHP")
        Me.grdViewDanhSachHoTroSHP.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewDanhSachHoTroSHP.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewDanhSachHoTroSHP.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewDanhSachHoTroSHP.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.Que_quan1, Me.DataGridViewTextBoxColumn5, Me.Ten_loai_chi_tieu1, Me.Ten_tinh_dau_thau, Me.So_tin_chi_dk, Me.So_tien_thang1, Me.So_tien_thang2, Me.So_tien_thang3, Me.So_tien_thang4, Me.So_tien_thang5, Me.So_tien_thang6, Me.So_tien_thang7, Me.So_tien_thang8, Me.So_tien_thang9, Me.So_tien_thang10, Me.So_tien_thang11, Me.So_tien_thang12, Me.Nguoi_duyet, Me.Ngay_duyet})
        Me.grdViewDanhSachHoTroSHP.Name = "grdViewDanhSachHoTroSHP"
        Me.grdViewDanhSachHoTroSHP.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewDanhSachHoTroSHP.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Chon"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "False"
        resources.ApplyResources(Me.DataGridViewCheckBoxColumn1, "DataGridViewCheckBoxColumn1")
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.TrueValue = "True"
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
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
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Ngay_sinh"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Format = "dd/MM/yyyy"
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Gioi_tinh"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'Que_quan1
        '
        Me.Que_quan1.DataPropertyName = "Que_quan"
        resources.ApplyResources(Me.Que_quan1, "Que_quan1")
        Me.Que_quan1.Name = "Que_quan1"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Ten_lop"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'Ten_loai_chi_tieu1
        '
        Me.Ten_loai_chi_tieu1.DataPropertyName = "Ten_loai_chi_tieu"
        resources.ApplyResources(Me.Ten_loai_chi_tieu1, "Ten_loai_chi_tieu1")
        Me.Ten_loai_chi_tieu1.Name = "Ten_loai_chi_tieu1"
        Me.Ten_loai_chi_tieu1.ReadOnly = True
        '
        'Ten_tinh_dau_thau
        '
        Me.Ten_tinh_dau_thau.DataPropertyName = "Ten_tinh_dau_thau"
        resources.ApplyResources(Me.Ten_tinh_dau_thau, "Ten_tinh_dau_thau")
        Me.Ten_tinh_dau_thau.Name = "Ten_tinh_dau_thau"
        Me.Ten_tinh_dau_thau.ReadOnly = True
        '
        'So_tin_chi_dk
        '
        Me.So_tin_chi_dk.DataPropertyName = "So_tin_chi_dk"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_tin_chi_dk.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.So_tin_chi_dk, "So_tin_chi_dk")
        Me.So_tin_chi_dk.Name = "So_tin_chi_dk"
        Me.So_tin_chi_dk.ReadOnly = True
        '
        'So_tien_thang1
        '
        Me.So_tien_thang1.DataPropertyName = "So_tien_thang1"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.So_tien_thang1.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.So_tien_thang1, "So_tien_thang1")
        Me.So_tien_thang1.Name = "So_tien_thang1"
        Me.So_tien_thang1.ReadOnly = True
        '
        'So_tien_thang2
        '
        Me.So_tien_thang2.DataPropertyName = "So_tien_thang2"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N0"
        Me.So_tien_thang2.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.So_tien_thang2, "So_tien_thang2")
        Me.So_tien_thang2.Name = "So_tien_thang2"
        Me.So_tien_thang2.ReadOnly = True
        '
        'So_tien_thang3
        '
        Me.So_tien_thang3.DataPropertyName = "So_tien_thang3"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        Me.So_tien_thang3.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.So_tien_thang3, "So_tien_thang3")
        Me.So_tien_thang3.Name = "So_tien_thang3"
        Me.So_tien_thang3.ReadOnly = True
        '
        'So_tien_thang4
        '
        Me.So_tien_thang4.DataPropertyName = "So_tien_thang4"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle18.Format = "N0"
        Me.So_tien_thang4.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.So_tien_thang4, "So_tien_thang4")
        Me.So_tien_thang4.Name = "So_tien_thang4"
        Me.So_tien_thang4.ReadOnly = True
        '
        'So_tien_thang5
        '
        Me.So_tien_thang5.DataPropertyName = "So_tien_thang5"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        Me.So_tien_thang5.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.So_tien_thang5, "So_tien_thang5")
        Me.So_tien_thang5.Name = "So_tien_thang5"
        Me.So_tien_thang5.ReadOnly = True
        '
        'So_tien_thang6
        '
        Me.So_tien_thang6.DataPropertyName = "So_tien_thang6"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.So_tien_thang6.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.So_tien_thang6, "So_tien_thang6")
        Me.So_tien_thang6.Name = "So_tien_thang6"
        Me.So_tien_thang6.ReadOnly = True
        '
        'So_tien_thang7
        '
        Me.So_tien_thang7.DataPropertyName = "So_tien_thang7"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.So_tien_thang7.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.So_tien_thang7, "So_tien_thang7")
        Me.So_tien_thang7.Name = "So_tien_thang7"
        Me.So_tien_thang7.ReadOnly = True
        '
        'So_tien_thang8
        '
        Me.So_tien_thang8.DataPropertyName = "So_tien_thang8"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.Format = "N0"
        Me.So_tien_thang8.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.So_tien_thang8, "So_tien_thang8")
        Me.So_tien_thang8.Name = "So_tien_thang8"
        Me.So_tien_thang8.ReadOnly = True
        '
        'So_tien_thang9
        '
        Me.So_tien_thang9.DataPropertyName = "So_tien_thang9"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.So_tien_thang9.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.So_tien_thang9, "So_tien_thang9")
        Me.So_tien_thang9.Name = "So_tien_thang9"
        Me.So_tien_thang9.ReadOnly = True
        '
        'So_tien_thang10
        '
        Me.So_tien_thang10.DataPropertyName = "So_tien_thang10"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N0"
        Me.So_tien_thang10.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.So_tien_thang10, "So_tien_thang10")
        Me.So_tien_thang10.Name = "So_tien_thang10"
        Me.So_tien_thang10.ReadOnly = True
        '
        'So_tien_thang11
        '
        Me.So_tien_thang11.DataPropertyName = "So_tien_thang11"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N0"
        Me.So_tien_thang11.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.So_tien_thang11, "So_tien_thang11")
        Me.So_tien_thang11.Name = "So_tien_thang11"
        Me.So_tien_thang11.ReadOnly = True
        '
        'So_tien_thang12
        '
        Me.So_tien_thang12.DataPropertyName = "So_tien_thang12"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N0"
        Me.So_tien_thang12.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.So_tien_thang12, "So_tien_thang12")
        Me.So_tien_thang12.Name = "So_tien_thang12"
        Me.So_tien_thang12.ReadOnly = True
        '
        'Nguoi_duyet
        '
        Me.Nguoi_duyet.DataPropertyName = "Nguoi_duyet"
        resources.ApplyResources(Me.Nguoi_duyet, "Nguoi_duyet")
        Me.Nguoi_duyet.Name = "Nguoi_duyet"
        Me.Nguoi_duyet.ReadOnly = True
        '
        'Ngay_duyet
        '
        Me.Ngay_duyet.DataPropertyName = "Ngay_duyet"
        resources.ApplyResources(Me.Ngay_duyet, "Ngay_duyet")
        Me.Ngay_duyet.Name = "Ngay_duyet"
        Me.Ngay_duyet.ReadOnly = True
        '
        'txtSo_sv_dt_hp
        '
        resources.ApplyResources(Me.txtSo_sv_dt_hp, "txtSo_sv_dt_hp")
        Me.txtSo_sv_dt_hp.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_sv_dt_hp.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_sv_dt_hp.Name = "txtSo_sv_dt_hp"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Name = "Label3"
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
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Red
        Me.Label8.Name = "Label8"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNam_hoc, "cmbNam_hoc")
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        '
        'lblLan_cap
        '
        Me.lblLan_cap.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblLan_cap, "lblLan_cap")
        Me.lblLan_cap.Name = "lblLan_cap"
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbHoc_ky, "cmbHoc_ky")
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        '
        'txtSo_tien_sinh_hoat_phi
        '
        resources.ApplyResources(Me.txtSo_tien_sinh_hoat_phi, "txtSo_tien_sinh_hoat_phi")
        Me.txtSo_tien_sinh_hoat_phi.Name = "txtSo_tien_sinh_hoat_phi"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'cmbID_tinh_dau_thau
        '
        Me.cmbID_tinh_dau_thau.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_tinh_dau_thau.Items.AddRange(New Object() {resources.GetString("cmbID_tinh_dau_thau.Items"), resources.GetString("cmbID_tinh_dau_thau.Items1")})
        resources.ApplyResources(Me.cmbID_tinh_dau_thau, "cmbID_tinh_dau_thau")
        Me.cmbID_tinh_dau_thau.Name = "cmbID_tinh_dau_thau"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'cmbID_loai_chi_tieu
        '
        Me.cmbID_loai_chi_tieu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_loai_chi_tieu.Items.AddRange(New Object() {resources.GetString("cmbID_loai_chi_tieu.Items"), resources.GetString("cmbID_loai_chi_tieu.Items1")})
        resources.ApplyResources(Me.cmbID_loai_chi_tieu, "cmbID_loai_chi_tieu")
        Me.cmbID_loai_chi_tieu.Name = "cmbID_loai_chi_tieu"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cmbHienThi
        '
        Me.cmbHienThi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHienThi.Items.AddRange(New Object() {resources.GetString("cmbHienThi.Items"), resources.GetString("cmbHienThi.Items1"), resources.GetString("cmbHienThi.Items2"), resources.GetString("cmbHienThi.Items3")})
        resources.ApplyResources(Me.cmbHienThi, "cmbHienThi")
        Me.cmbHienThi.Name = "cmbHienThi"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'cmbDen_thang
        '
        Me.cmbDen_thang.DropDownHeight = 400
        Me.cmbDen_thang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDen_thang, "cmbDen_thang")
        Me.cmbDen_thang.Name = "cmbDen_thang"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'cmbTu_thang
        '
        Me.cmbTu_thang.DropDownHeight = 400
        Me.cmbTu_thang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbTu_thang, "cmbTu_thang")
        Me.cmbTu_thang.Name = "cmbTu_thang"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'HeKhoaKhoaLop1
        '
        resources.ApplyResources(Me.HeKhoaKhoaLop1, "HeKhoaKhoaLop1")
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        '
        'C1Report1
        '
        Me.C1Report1.ReportDefinition = resources.GetString("C1Report1.ReportDefinition")
        Me.C1Report1.ReportName = "C1Report1"
        '
        'frmDanhSachDuyetHoTroSinhHoatPhi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbDen_thang)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbTu_thang)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbHienThi)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbID_tinh_dau_thau)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbID_loai_chi_tieu)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtSo_tien_sinh_hoat_phi)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.lblLan_cap)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.txtHo_ten)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtSo_sv_dt_hp)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.grdViewDanhSachHoTroSHP)
        Me.Controls.Add(Me.chkAllHP)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.KeyPreview = True
        Me.Name = "frmDanhSachDuyetHoTroSinhHoatPhi"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdViewDanhSachHoTroSHP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1Report1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents chkAllHP As System.Windows.Forms.CheckBox
    Friend WithEvents grdViewDanhSachHoTroSHP As System.Windows.Forms.DataGridView
    Friend WithEvents txtSo_sv_dt_hp As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdList As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtHo_ten As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents lblLan_cap As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents txtSo_tien_sinh_hoat_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdBaoCaoTongHopTheoLop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdBaoCaoChiTietSinhVien As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbID_tinh_dau_thau As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbID_loai_chi_tieu As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbHienThi As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmdBaoCaoChiTietSinhVienMau2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbDen_thang As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbTu_thang As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Que_quan1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_loai_chi_tieu1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_tinh_dau_thau As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi_dk As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thang12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nguoi_duyet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_duyet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents C1Report1 As C1.C1Report.C1Report
End Class
