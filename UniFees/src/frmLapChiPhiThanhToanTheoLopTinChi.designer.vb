<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLapChiPhiThanhToanTheoLopTinChi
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.cmdExportExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdThongKe = New System.Windows.Forms.ToolStripButton()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdLuuSoTien = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.optLopHuy = New System.Windows.Forms.RadioButton()
        Me.optLopThieu = New System.Windows.Forms.RadioButton()
        Me.optLopDu = New System.Windows.Forms.RadioButton()
        Me.grdLopTinChi = New System.Windows.Forms.DataGridView()
        Me.optTatca = New System.Windows.Forms.RadioButton()
        Me.cmbKy_dang_ky = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblTong_so_lop_tc = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaNganh()
        Me.Ky_hieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tin_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tong_so_tiet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop_tc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv_min = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv_max = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_sv_dang_ky = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ca_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_phong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Don_gia_tiet = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_lop_tin_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Don_gia_nop_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ly_do = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdLopTinChi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'cmdExportExcel
        '
        Me.cmdExportExcel.Image = My.Resources.Resources.Excel
        Me.cmdExportExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportExcel.Name = "cmdExportExcel"
        Me.cmdExportExcel.Size = New System.Drawing.Size(110, 22)
        Me.cmdExportExcel.Text = "Xuất ra Excel"
        '
        'cmdThongKe
        '
        Me.cmdThongKe.BackColor = System.Drawing.Color.Transparent
        Me.cmdThongKe.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.cmdThongKe.Image = My.Resources.Resources.search_pointer
        Me.cmdThongKe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdThongKe.Name = "cmdThongKe"
        Me.cmdThongKe.Size = New System.Drawing.Size(144, 22)
        Me.cmdThongKe.Text = "Tổng hợp đăng ký"
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdThongKe, Me.cmdLuuSoTien, Me.cmdPrint, Me.cmdExportExcel, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(1298, 25)
        Me.ToolStrip.TabIndex = 91
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdLuuSoTien
        '
        Me.cmdLuuSoTien.BackColor = System.Drawing.Color.Transparent
        Me.cmdLuuSoTien.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.cmdLuuSoTien.Image = My.Resources.Resources.Save
        Me.cmdLuuSoTien.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLuuSoTien.Name = "cmdLuuSoTien"
        Me.cmdLuuSoTien.Size = New System.Drawing.Size(99, 22)
        Me.cmdLuuSoTien.Text = "Lưu số tiền"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(94, 22)
        Me.cmdPrint.Text = "In báo cáo"
        '
        'optLopHuy
        '
        Me.optLopHuy.BackColor = System.Drawing.Color.Transparent
        Me.optLopHuy.Location = New System.Drawing.Point(859, 54)
        Me.optLopHuy.Name = "optLopHuy"
        Me.optLopHuy.Size = New System.Drawing.Size(102, 24)
        Me.optLopHuy.TabIndex = 99
        Me.optLopHuy.Text = "Lớp bị huỷ"
        Me.optLopHuy.UseVisualStyleBackColor = False
        '
        'optLopThieu
        '
        Me.optLopThieu.BackColor = System.Drawing.Color.Transparent
        Me.optLopThieu.Location = New System.Drawing.Point(677, 54)
        Me.optLopThieu.Name = "optLopThieu"
        Me.optLopThieu.Size = New System.Drawing.Size(176, 24)
        Me.optLopThieu.TabIndex = 98
        Me.optLopThieu.Text = "Lớp đăng ký < tối thiểu"
        Me.optLopThieu.UseVisualStyleBackColor = False
        '
        'optLopDu
        '
        Me.optLopDu.BackColor = System.Drawing.Color.Transparent
        Me.optLopDu.Location = New System.Drawing.Point(488, 55)
        Me.optLopDu.Name = "optLopDu"
        Me.optLopDu.Size = New System.Drawing.Size(183, 24)
        Me.optLopDu.TabIndex = 97
        Me.optLopDu.Text = "Lớp đăng ký >= tối thiểu"
        Me.optLopDu.UseVisualStyleBackColor = False
        '
        'grdLopTinChi
        '
        Me.grdLopTinChi.AllowUserToAddRows = False
        Me.grdLopTinChi.AllowUserToDeleteRows = False
        Me.grdLopTinChi.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdLopTinChi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdLopTinChi.ColumnHeadersHeight = 40
        Me.grdLopTinChi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ky_hieu, Me.Ten_mon, Me.So_tin_chi, Me.Tong_so_tiet, Me.Ten_lop_tc, Me.So_sv_min, Me.So_sv_max, Me.So_sv_dang_ky, Me.Ca_hoc, Me.Ho_ten, Me.Ten_phong, Me.Don_gia_tiet, Me.So_tien_lop_tin_chi, Me.Don_gia_nop_sv, Me.Ly_do})
        Me.grdLopTinChi.Location = New System.Drawing.Point(0, 86)
        Me.grdLopTinChi.Name = "grdLopTinChi"
        Me.grdLopTinChi.RowHeadersWidth = 25
        Me.grdLopTinChi.Size = New System.Drawing.Size(1298, 480)
        Me.grdLopTinChi.TabIndex = 96
        '
        'optTatca
        '
        Me.optTatca.BackColor = System.Drawing.Color.Transparent
        Me.optTatca.Checked = True
        Me.optTatca.Location = New System.Drawing.Point(345, 56)
        Me.optTatca.Name = "optTatca"
        Me.optTatca.Size = New System.Drawing.Size(137, 24)
        Me.optTatca.TabIndex = 104
        Me.optTatca.TabStop = True
        Me.optTatca.Text = "Tất cả lớp tín chỉ"
        Me.optTatca.UseVisualStyleBackColor = False
        '
        'cmbKy_dang_ky
        '
        Me.cmbKy_dang_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKy_dang_ky.DropDownWidth = 350
        Me.cmbKy_dang_ky.ItemHeight = 16
        Me.cmbKy_dang_ky.Location = New System.Drawing.Point(98, 56)
        Me.cmbKy_dang_ky.Name = "cmbKy_dang_ky"
        Me.cmbKy_dang_ky.Size = New System.Drawing.Size(241, 24)
        Me.cmbKy_dang_ky.TabIndex = 167
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 20)
        Me.Label3.TabIndex = 166
        Me.Label3.Text = "Kỳ đăng ký:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Ky_hieu"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Mã HP"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ten_mon"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Tên học phần"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 250
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "So_tin_chi"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn3.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn3.HeaderText = "Số TC"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 45
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ten_lop"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Tên lớp TC"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 150
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "So_sv_min"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn5.HeaderText = "SV tối thiểu"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "So_sv_max"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn6.HeaderText = "SV tối đa"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "So_sv_dang_ky"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn7.HeaderText = "SV đ.ký"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.Width = 50
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Ca_hoc"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Ca học"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.Visible = False
        Me.DataGridViewTextBoxColumn8.Width = 60
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Lich_hoc"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Lịch học"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.Width = 150
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Ten_phong"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Phòng học"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Ho_ten"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Giáo viên"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.Width = 140
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Ly_do"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Ghi chú"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.Width = 150
        '
        'lblTong_so_lop_tc
        '
        Me.lblTong_so_lop_tc.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTong_so_lop_tc.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_so_lop_tc.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblTong_so_lop_tc.Location = New System.Drawing.Point(1244, 55)
        Me.lblTong_so_lop_tc.Name = "lblTong_so_lop_tc"
        Me.lblTong_so_lop_tc.Size = New System.Drawing.Size(45, 24)
        Me.lblTong_so_lop_tc.TabIndex = 230
        Me.lblTong_so_lop_tc.Text = "0"
        Me.lblTong_so_lop_tc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(1103, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(135, 24)
        Me.Label2.TabIndex = 229
        Me.Label2.Text = "Tổng số lớp tín chỉ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HeKhoaKhoaLop1
        '
        Me.HeKhoaKhoaLop1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HeKhoaKhoaLop1.AutoSize = True
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeKhoaKhoaLop1.Location = New System.Drawing.Point(9, 25)
        Me.HeKhoaKhoaLop1.Margin = New System.Windows.Forms.Padding(0)
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1280, 28)
        Me.HeKhoaKhoaLop1.TabIndex = 168
        '
        'Ky_hieu
        '
        Me.Ky_hieu.DataPropertyName = "Ky_hieu"
        Me.Ky_hieu.HeaderText = "Mã HP"
        Me.Ky_hieu.Name = "Ky_hieu"
        Me.Ky_hieu.ReadOnly = True
        Me.Ky_hieu.Width = 80
        '
        'Ten_mon
        '
        Me.Ten_mon.DataPropertyName = "Ten_mon"
        Me.Ten_mon.HeaderText = "Tên học phần"
        Me.Ten_mon.Name = "Ten_mon"
        Me.Ten_mon.ReadOnly = True
        Me.Ten_mon.Width = 250
        '
        'So_tin_chi
        '
        Me.So_tin_chi.DataPropertyName = "So_tin_chi"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_tin_chi.DefaultCellStyle = DataGridViewCellStyle5
        Me.So_tin_chi.HeaderText = "Số TC"
        Me.So_tin_chi.Name = "So_tin_chi"
        Me.So_tin_chi.ReadOnly = True
        Me.So_tin_chi.Width = 45
        '
        'Tong_so_tiet
        '
        Me.Tong_so_tiet.DataPropertyName = "Tong_so_tiet"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Tong_so_tiet.DefaultCellStyle = DataGridViewCellStyle6
        Me.Tong_so_tiet.HeaderText = "Tổng số tiết"
        Me.Tong_so_tiet.MinimumWidth = 50
        Me.Tong_so_tiet.Name = "Tong_so_tiet"
        Me.Tong_so_tiet.ReadOnly = True
        Me.Tong_so_tiet.Width = 60
        '
        'Ten_lop_tc
        '
        Me.Ten_lop_tc.DataPropertyName = "Ten_lop_tc"
        Me.Ten_lop_tc.HeaderText = "Tên lớp TC"
        Me.Ten_lop_tc.Name = "Ten_lop_tc"
        Me.Ten_lop_tc.ReadOnly = True
        Me.Ten_lop_tc.Width = 200
        '
        'So_sv_min
        '
        Me.So_sv_min.DataPropertyName = "So_sv_min"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_sv_min.DefaultCellStyle = DataGridViewCellStyle7
        Me.So_sv_min.HeaderText = "SV tối thiểu"
        Me.So_sv_min.Name = "So_sv_min"
        Me.So_sv_min.ReadOnly = True
        Me.So_sv_min.Width = 60
        '
        'So_sv_max
        '
        Me.So_sv_max.DataPropertyName = "So_sv_max"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_sv_max.DefaultCellStyle = DataGridViewCellStyle8
        Me.So_sv_max.HeaderText = "SV tối đa"
        Me.So_sv_max.Name = "So_sv_max"
        Me.So_sv_max.ReadOnly = True
        Me.So_sv_max.Width = 50
        '
        'So_sv_dang_ky
        '
        Me.So_sv_dang_ky.DataPropertyName = "So_sv_dang_ky"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_sv_dang_ky.DefaultCellStyle = DataGridViewCellStyle9
        Me.So_sv_dang_ky.HeaderText = "SV đ.ký"
        Me.So_sv_dang_ky.Name = "So_sv_dang_ky"
        Me.So_sv_dang_ky.ReadOnly = True
        Me.So_sv_dang_ky.Width = 50
        '
        'Ca_hoc
        '
        Me.Ca_hoc.DataPropertyName = "Ca_hoc"
        Me.Ca_hoc.HeaderText = "Ca học"
        Me.Ca_hoc.Name = "Ca_hoc"
        Me.Ca_hoc.ReadOnly = True
        Me.Ca_hoc.Visible = False
        Me.Ca_hoc.Width = 60
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        Me.Ho_ten.HeaderText = "Giáo viên"
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        Me.Ho_ten.Width = 120
        '
        'Ten_phong
        '
        Me.Ten_phong.DataPropertyName = "Ten_phong"
        Me.Ten_phong.HeaderText = "Phòng học"
        Me.Ten_phong.Name = "Ten_phong"
        Me.Ten_phong.ReadOnly = True
        Me.Ten_phong.Width = 80
        '
        'Don_gia_tiet
        '
        Me.Don_gia_tiet.DataPropertyName = "Don_gia_tiet"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.Don_gia_tiet.DefaultCellStyle = DataGridViewCellStyle10
        Me.Don_gia_tiet.HeaderText = "Đơn giá tiết"
        Me.Don_gia_tiet.Name = "Don_gia_tiet"
        '
        'So_tien_lop_tin_chi
        '
        Me.So_tien_lop_tin_chi.DataPropertyName = "So_tien_lop_tin_chi"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.So_tien_lop_tin_chi.DefaultCellStyle = DataGridViewCellStyle11
        Me.So_tien_lop_tin_chi.HeaderText = "Số tiền lớp TC"
        Me.So_tien_lop_tin_chi.Name = "So_tien_lop_tin_chi"
        Me.So_tien_lop_tin_chi.ReadOnly = True
        '
        'Don_gia_nop_sv
        '
        Me.Don_gia_nop_sv.DataPropertyName = "Don_gia_nop_sv"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.Don_gia_nop_sv.DefaultCellStyle = DataGridViewCellStyle12
        Me.Don_gia_nop_sv.HeaderText = "Đơn giá nộp SV"
        Me.Don_gia_nop_sv.Name = "Don_gia_nop_sv"
        Me.Don_gia_nop_sv.ReadOnly = True
        '
        'Ly_do
        '
        Me.Ly_do.DataPropertyName = "Ly_do"
        Me.Ly_do.HeaderText = "Ghi chú"
        Me.Ly_do.Name = "Ly_do"
        Me.Ly_do.ReadOnly = True
        Me.Ly_do.Width = 120
        '
        'frmLapChiPhiThanhToanTheoLopTinChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(1298, 566)
        Me.Controls.Add(Me.lblTong_so_lop_tc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.cmbKy_dang_ky)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.optTatca)
        Me.Controls.Add(Me.optLopHuy)
        Me.Controls.Add(Me.optLopThieu)
        Me.Controls.Add(Me.optLopDu)
        Me.Controls.Add(Me.grdLopTinChi)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmLapChiPhiThanhToanTheoLopTinChi"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tổng hợp số liệu lớp tín chỉ đăng ký"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdLopTinChi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExportExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdThongKe As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents optLopHuy As System.Windows.Forms.RadioButton
    Friend WithEvents optLopThieu As System.Windows.Forms.RadioButton
    Friend WithEvents optLopDu As System.Windows.Forms.RadioButton
    Friend WithEvents grdLopTinChi As System.Windows.Forms.DataGridView
    Friend WithEvents optTatca As System.Windows.Forms.RadioButton
    Friend WithEvents cmbKy_dang_ky As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaNganh
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblTong_so_lop_tc As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLuuSoTien As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ky_hieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tong_so_tiet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop_tc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv_min As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv_max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv_dang_ky As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ca_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ho_ten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_phong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Don_gia_tiet As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_lop_tin_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Don_gia_nop_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ly_do As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
