<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHopDongDaoTaoList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdLietKeHopDong = New System.Windows.Forms.ToolStripButton()
        Me.cmdAddHopDong = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditHopDong = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteHopDong = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdPrintDSHopDong = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdBaoCaoCongNoPhaiThu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdExportExcelHopDong = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.grdDanhSachHopDong = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtSo_hop_dong = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDia_chi = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpNgay_thong_ke = New System.Windows.Forms.DateTimePicker()
        Me.grdDanhSachChungTu = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Chi = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnPrintChungTu = New System.Windows.Forms.Button()
        Me.btnDeleteChungTu = New System.Windows.Forms.Button()
        Me.btnEditChungTu = New System.Windows.Forms.Button()
        Me.btnAddChungTu = New System.Windows.Forms.Button()
        Me.txtSo_HD = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkDa_thanh_ly = New System.Windows.Forms.CheckBox()
        Me.txtKhoa_hoc = New System.Windows.Forms.TextBox()
        Me.chkPrint_qua_han = New System.Windows.Forms.CheckBox()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.So_HD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_ky_hd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_ket_thuc_hop_dong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noi_dung_hop_dong = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ma_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Khoa = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_khai_giang = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dia_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dien_thoai_lien_lac = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoc_vien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Muc_hoc_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tin_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Chi_phi_tin_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_bo_sung1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_bo_sung2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tong_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Da_thanh_toan = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_con_lai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_toan_dot1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Han_thanh_toan_dot1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_toan_dot2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Han_thanh_toan_dot2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_toan_dot3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Han_thanh_toan_dot3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_toan_dot4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Han_thanh_toan_dot4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_tra_benA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_tra_benA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_con_lai_benA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Thanh_ly_hop_dong = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.grdDanhSachHopDong, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDanhSachChungTu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLietKeHopDong, Me.cmdAddHopDong, Me.cmdEditHopDong, Me.cmdDeleteHopDong, Me.cmdPrint, Me.cmdExportExcelHopDong, Me.cmdClose})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(1160, 25)
        Me.ToolStrip1.TabIndex = 24
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'cmdLietKeHopDong
        '
        Me.cmdLietKeHopDong.Image = My.Resources.Resources.Search
        Me.cmdLietKeHopDong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLietKeHopDong.Name = "cmdLietKeHopDong"
        Me.cmdLietKeHopDong.Size = New System.Drawing.Size(135, 22)
        Me.cmdLietKeHopDong.Text = "Liệt kê hợp đồng"
        '
        'cmdAddHopDong
        '
        Me.cmdAddHopDong.Image = My.Resources.Resources.Add
        Me.cmdAddHopDong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddHopDong.Name = "cmdAddHopDong"
        Me.cmdAddHopDong.Size = New System.Drawing.Size(129, 22)
        Me.cmdAddHopDong.Text = "Thêm hợp đồng"
        '
        'cmdEditHopDong
        '
        Me.cmdEditHopDong.Image = My.Resources.Resources.Edit
        Me.cmdEditHopDong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditHopDong.Name = "cmdEditHopDong"
        Me.cmdEditHopDong.Size = New System.Drawing.Size(150, 22)
        Me.cmdEditHopDong.Text = "Xem/Sửa hợp đồng"
        '
        'cmdDeleteHopDong
        '
        Me.cmdDeleteHopDong.Image = My.Resources.Resources.Delete
        Me.cmdDeleteHopDong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteHopDong.Name = "cmdDeleteHopDong"
        Me.cmdDeleteHopDong.Size = New System.Drawing.Size(117, 22)
        Me.cmdDeleteHopDong.Text = "Xóa hợp đồng"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrintDSHopDong, Me.cmdBaoCaoCongNoPhaiThu})
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(103, 22)
        Me.cmdPrint.Text = "In báo cáo"
        '
        'cmdPrintDSHopDong
        '
        Me.cmdPrintDSHopDong.Image = My.Resources.Resources.Print
        Me.cmdPrintDSHopDong.Name = "cmdPrintDSHopDong"
        Me.cmdPrintDSHopDong.Size = New System.Drawing.Size(239, 22)
        Me.cmdPrintDSHopDong.Text = "Danh sách hợp đồng"
        '
        'cmdBaoCaoCongNoPhaiThu
        '
        Me.cmdBaoCaoCongNoPhaiThu.Image = My.Resources.Resources.Print
        Me.cmdBaoCaoCongNoPhaiThu.Name = "cmdBaoCaoCongNoPhaiThu"
        Me.cmdBaoCaoCongNoPhaiThu.Size = New System.Drawing.Size(239, 22)
        Me.cmdBaoCaoCongNoPhaiThu.Text = "Báo cáo công nợ phải thu"
        '
        'cmdExportExcelHopDong
        '
        Me.cmdExportExcelHopDong.Image = My.Resources.Resources.Excel
        Me.cmdExportExcelHopDong.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExportExcelHopDong.Name = "cmdExportExcelHopDong"
        Me.cmdExportExcelHopDong.Size = New System.Drawing.Size(92, 22)
        Me.cmdExportExcelHopDong.Text = "Xuất excel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'grdDanhSachHopDong
        '
        Me.grdDanhSachHopDong.AllowUserToAddRows = False
        Me.grdDanhSachHopDong.AllowUserToDeleteRows = False
        Me.grdDanhSachHopDong.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDanhSachHopDong.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSachHopDong.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachHopDong.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDanhSachHopDong.ColumnHeadersHeight = 40
        Me.grdDanhSachHopDong.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.So_HD, Me.Ngay_ky_hd, Me.Ngay_ket_thuc_hop_dong, Me.Noi_dung_hop_dong, Me.Ma_lop, Me.Ten_lop, Me.Khoa, Me.Ngay_khai_giang, Me.Dia_chi, Me.Dien_thoai_lien_lac, Me.So_hoc_vien, Me.Muc_hoc_phi, Me.Thanh_tien, Me.So_tin_chi, Me.Chi_phi_tin_chi, Me.So_tien_bo_sung1, Me.So_tien_bo_sung2, Me.Tong_thu, Me.Da_thanh_toan, Me.So_tien_con_lai, Me.Thanh_toan_dot1, Me.Han_thanh_toan_dot1, Me.Thanh_toan_dot2, Me.Han_thanh_toan_dot2, Me.Thanh_toan_dot3, Me.Han_thanh_toan_dot3, Me.Thanh_toan_dot4, Me.Han_thanh_toan_dot4, Me.So_tien_tra_benA, Me.So_tien_da_tra_benA, Me.So_tien_con_lai_benA, Me.Thanh_ly_hop_dong})
        Me.grdDanhSachHopDong.Location = New System.Drawing.Point(0, 94)
        Me.grdDanhSachHopDong.Name = "grdDanhSachHopDong"
        Me.grdDanhSachHopDong.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachHopDong.RowHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grdDanhSachHopDong.RowHeadersWidth = 30
        Me.grdDanhSachHopDong.Size = New System.Drawing.Size(1148, 209)
        Me.grdDanhSachHopDong.TabIndex = 161
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(1, 65)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(89, 24)
        Me.Label5.TabIndex = 163
        Me.Label5.Text = "Khóa học:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_hop_dong
        '
        Me.txtSo_hop_dong.Location = New System.Drawing.Point(267, 66)
        Me.txtSo_hop_dong.MaxLength = 100
        Me.txtSo_hop_dong.Name = "txtSo_hop_dong"
        Me.txtSo_hop_dong.Size = New System.Drawing.Size(101, 23)
        Me.txtSo_hop_dong.TabIndex = 165
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(203, 65)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 24)
        Me.Label6.TabIndex = 164
        Me.Label6.Text = "Số HĐ:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDia_chi
        '
        Me.txtDia_chi.Location = New System.Drawing.Point(472, 66)
        Me.txtDia_chi.MaxLength = 100
        Me.txtDia_chi.Name = "txtDia_chi"
        Me.txtDia_chi.Size = New System.Drawing.Size(199, 23)
        Me.txtDia_chi.TabIndex = 167
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(378, 65)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 24)
        Me.Label1.TabIndex = 166
        Me.Label1.Text = "Địa chỉ HĐ:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(14, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 24)
        Me.Label2.TabIndex = 168
        Me.Label2.Text = "Ngày thống kê:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_thong_ke
        '
        Me.dtpNgay_thong_ke.Checked = False
        Me.dtpNgay_thong_ke.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpNgay_thong_ke.Location = New System.Drawing.Point(153, 32)
        Me.dtpNgay_thong_ke.Name = "dtpNgay_thong_ke"
        Me.dtpNgay_thong_ke.ShowCheckBox = True
        Me.dtpNgay_thong_ke.Size = New System.Drawing.Size(121, 23)
        Me.dtpNgay_thong_ke.TabIndex = 169
        '
        'grdDanhSachChungTu
        '
        Me.grdDanhSachChungTu.AllowUserToAddRows = False
        Me.grdDanhSachChungTu.AllowUserToDeleteRows = False
        Me.grdDanhSachChungTu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDanhSachChungTu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSachChungTu.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachChungTu.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.grdDanhSachChungTu.ColumnHeadersHeight = 30
        Me.grdDanhSachChungTu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn1, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn12, Me.Thu, Me.Chi})
        Me.grdDanhSachChungTu.Location = New System.Drawing.Point(0, 309)
        Me.grdDanhSachChungTu.Name = "grdDanhSachChungTu"
        Me.grdDanhSachChungTu.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle18.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachChungTu.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grdDanhSachChungTu.RowHeadersWidth = 30
        Me.grdDanhSachChungTu.Size = New System.Drawing.Size(1000, 184)
        Me.grdDanhSachChungTu.TabIndex = 170
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Chon"
        Me.DataGridViewCheckBoxColumn1.FalseValue = "0"
        Me.DataGridViewCheckBoxColumn1.Frozen = True
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Chọn"
        Me.DataGridViewCheckBoxColumn1.MinimumWidth = 40
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewCheckBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewCheckBoxColumn1.TrueValue = "1"
        Me.DataGridViewCheckBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "So_chung_tu"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "Số CT"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Width = 80
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Ngay_chung_tu"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "dd/MM/yyyy"
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn2.Frozen = True
        Me.DataGridViewTextBoxColumn2.HeaderText = "Ngày TT"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 80
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Nguoi_nop"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Người nộp/nhận"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 100
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 120
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Dia_chi"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Địa chỉ"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 120
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 200
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Noi_dung"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nội dung"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 170
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 250
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "So_tien"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle15
        Me.DataGridViewTextBoxColumn12.HeaderText = "Số tiền"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'Thu
        '
        Me.Thu.DataPropertyName = "Thu"
        Me.Thu.HeaderText = "Thu"
        Me.Thu.MinimumWidth = 40
        Me.Thu.Name = "Thu"
        Me.Thu.ReadOnly = True
        Me.Thu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Thu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Thu.Width = 40
        '
        'Chi
        '
        Me.Chi.DataPropertyName = "Chi"
        Me.Chi.HeaderText = "Chi"
        Me.Chi.MinimumWidth = 40
        Me.Chi.Name = "Chi"
        Me.Chi.ReadOnly = True
        Me.Chi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chi.Width = 40
        '
        'btnPrintChungTu
        '
        Me.btnPrintChungTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrintChungTu.Image = My.Resources.Resources.Print
        Me.btnPrintChungTu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrintChungTu.Location = New System.Drawing.Point(1006, 417)
        Me.btnPrintChungTu.Name = "btnPrintChungTu"
        Me.btnPrintChungTu.Size = New System.Drawing.Size(142, 30)
        Me.btnPrintChungTu.TabIndex = 174
        Me.btnPrintChungTu.Text = "In DS chứng từ"
        Me.btnPrintChungTu.UseVisualStyleBackColor = True
        '
        'btnDeleteChungTu
        '
        Me.btnDeleteChungTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChungTu.Image = My.Resources.Resources.Delete
        Me.btnDeleteChungTu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDeleteChungTu.Location = New System.Drawing.Point(1006, 381)
        Me.btnDeleteChungTu.Name = "btnDeleteChungTu"
        Me.btnDeleteChungTu.Size = New System.Drawing.Size(142, 30)
        Me.btnDeleteChungTu.TabIndex = 173
        Me.btnDeleteChungTu.Text = "Xóa chứng từ"
        Me.btnDeleteChungTu.UseVisualStyleBackColor = True
        '
        'btnEditChungTu
        '
        Me.btnEditChungTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditChungTu.Image = My.Resources.Resources.Edit
        Me.btnEditChungTu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEditChungTu.Location = New System.Drawing.Point(1006, 345)
        Me.btnEditChungTu.Name = "btnEditChungTu"
        Me.btnEditChungTu.Size = New System.Drawing.Size(142, 30)
        Me.btnEditChungTu.TabIndex = 172
        Me.btnEditChungTu.Text = "Sửa chứng từ"
        Me.btnEditChungTu.UseVisualStyleBackColor = True
        '
        'btnAddChungTu
        '
        Me.btnAddChungTu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddChungTu.Image = My.Resources.Resources.Add
        Me.btnAddChungTu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddChungTu.Location = New System.Drawing.Point(1006, 309)
        Me.btnAddChungTu.Name = "btnAddChungTu"
        Me.btnAddChungTu.Size = New System.Drawing.Size(142, 30)
        Me.btnAddChungTu.TabIndex = 171
        Me.btnAddChungTu.Text = "Thêm chứng từ"
        Me.btnAddChungTu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAddChungTu.UseVisualStyleBackColor = True
        '
        'txtSo_HD
        '
        Me.txtSo_HD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSo_HD.BackColor = System.Drawing.Color.Transparent
        Me.txtSo_HD.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold)
        Me.txtSo_HD.ForeColor = System.Drawing.Color.Maroon
        Me.txtSo_HD.Location = New System.Drawing.Point(775, 65)
        Me.txtSo_HD.Name = "txtSo_HD"
        Me.txtSo_HD.Size = New System.Drawing.Size(50, 24)
        Me.txtSo_HD.TabIndex = 176
        Me.txtSo_HD.Text = "0"
        Me.txtSo_HD.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Label7.Location = New System.Drawing.Point(677, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 24)
        Me.Label7.TabIndex = 175
        Me.Label7.Text = "Tổng số HĐ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDa_thanh_ly
        '
        Me.chkDa_thanh_ly.AutoSize = True
        Me.chkDa_thanh_ly.BackColor = System.Drawing.Color.Transparent
        Me.chkDa_thanh_ly.Location = New System.Drawing.Point(534, 33)
        Me.chkDa_thanh_ly.Name = "chkDa_thanh_ly"
        Me.chkDa_thanh_ly.Size = New System.Drawing.Size(163, 20)
        Me.chkDa_thanh_ly.TabIndex = 177
        Me.chkDa_thanh_ly.Text = "Hợp đồng đã thanh lý"
        Me.chkDa_thanh_ly.UseVisualStyleBackColor = False
        '
        'txtKhoa_hoc
        '
        Me.txtKhoa_hoc.Location = New System.Drawing.Point(96, 66)
        Me.txtKhoa_hoc.MaxLength = 100
        Me.txtKhoa_hoc.Name = "txtKhoa_hoc"
        Me.txtKhoa_hoc.Size = New System.Drawing.Size(101, 23)
        Me.txtKhoa_hoc.TabIndex = 165
        '
        'chkPrint_qua_han
        '
        Me.chkPrint_qua_han.AutoSize = True
        Me.chkPrint_qua_han.BackColor = System.Drawing.Color.Transparent
        Me.chkPrint_qua_han.Location = New System.Drawing.Point(287, 33)
        Me.chkPrint_qua_han.Name = "chkPrint_qua_han"
        Me.chkPrint_qua_han.Size = New System.Drawing.Size(229, 20)
        Me.chkPrint_qua_han.TabIndex = 177
        Me.chkPrint_qua_han.Text = "Chỉ in những hợp đồng quá hạn"
        Me.chkPrint_qua_han.UseVisualStyleBackColor = False
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.FalseValue = "0"
        Me.Chon.Frozen = True
        Me.Chon.HeaderText = "Chọn"
        Me.Chon.MinimumWidth = 40
        Me.Chon.Name = "Chon"
        Me.Chon.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Chon.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Chon.TrueValue = "1"
        Me.Chon.Width = 50
        '
        'So_HD
        '
        Me.So_HD.DataPropertyName = "So_HD"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_HD.DefaultCellStyle = DataGridViewCellStyle5
        Me.So_HD.Frozen = True
        Me.So_HD.HeaderText = "Số HĐ"
        Me.So_HD.MinimumWidth = 80
        Me.So_HD.Name = "So_HD"
        Me.So_HD.ReadOnly = True
        Me.So_HD.Width = 80
        '
        'Ngay_ky_hd
        '
        Me.Ngay_ky_hd.DataPropertyName = "Ngay_ky_hd"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.Ngay_ky_hd.DefaultCellStyle = DataGridViewCellStyle4
        Me.Ngay_ky_hd.Frozen = True
        Me.Ngay_ky_hd.HeaderText = "Ngày ký"
        Me.Ngay_ky_hd.MinimumWidth = 80
        Me.Ngay_ky_hd.Name = "Ngay_ky_hd"
        Me.Ngay_ky_hd.ReadOnly = True
        Me.Ngay_ky_hd.Width = 80
        '
        'Ngay_ket_thuc_hop_dong
        '
        Me.Ngay_ket_thuc_hop_dong.DataPropertyName = "Ngay_ket_thuc_hop_dong"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.Format = "dd/MM/yyyy"
        Me.Ngay_ket_thuc_hop_dong.DefaultCellStyle = DataGridViewCellStyle6
        Me.Ngay_ket_thuc_hop_dong.Frozen = False
        Me.Ngay_ket_thuc_hop_dong.HeaderText = "Ngày kết thúc HĐ"
        Me.Ngay_ket_thuc_hop_dong.Name = "Ngay_ket_thuc_hop_dong"
        Me.Ngay_ket_thuc_hop_dong.ReadOnly = True
        '
        'Noi_dung_hop_dong
        '
        Me.Noi_dung_hop_dong.DataPropertyName = "Noi_dung_hop_dong"
        Me.Noi_dung_hop_dong.Frozen = False
        Me.Noi_dung_hop_dong.HeaderText = "Nội dung HĐ"
        Me.Noi_dung_hop_dong.Name = "Noi_dung_hop_dong"
        Me.Noi_dung_hop_dong.ReadOnly = True
        '
        'Ma_lop
        '
        Me.Ma_lop.DataPropertyName = "Ma_lop"
        Me.Ma_lop.Frozen = False
        Me.Ma_lop.HeaderText = "Mã lớp"
        Me.Ma_lop.MinimumWidth = 50
        Me.Ma_lop.Name = "Ma_lop"
        Me.Ma_lop.Width = 80
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        Me.Ten_lop.Frozen = False
        Me.Ten_lop.HeaderText = "Tên lớp"
        Me.Ten_lop.MinimumWidth = 120
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        Me.Ten_lop.Width = 120
        '
        'Khoa
        '
        Me.Khoa.DataPropertyName = "Khoa"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Khoa.DefaultCellStyle = DataGridViewCellStyle7
        Me.Khoa.Frozen = False
        Me.Khoa.HeaderText = "Khóa"
        Me.Khoa.MinimumWidth = 80
        Me.Khoa.Name = "Khoa"
        Me.Khoa.ReadOnly = True
        '
        'Ngay_khai_giang
        '
        Me.Ngay_khai_giang.DataPropertyName = "Ngay_khai_giang"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.Ngay_khai_giang.DefaultCellStyle = DataGridViewCellStyle8
        Me.Ngay_khai_giang.Frozen = False
        Me.Ngay_khai_giang.HeaderText = "Ngày khai giảng"
        Me.Ngay_khai_giang.MinimumWidth = 80
        Me.Ngay_khai_giang.Name = "Ngay_khai_giang"
        Me.Ngay_khai_giang.Width = 80
        '
        'Dia_chi
        '
        Me.Dia_chi.DataPropertyName = "Dia_chi"
        Me.Dia_chi.Frozen = False
        Me.Dia_chi.HeaderText = "Địa chỉ"
        Me.Dia_chi.MinimumWidth = 150
        Me.Dia_chi.Name = "Dia_chi"
        Me.Dia_chi.Width = 150
        '
        'Dien_thoai_lien_lac
        '
        Me.Dien_thoai_lien_lac.DataPropertyName = "Dien_thoai_lien_lac"
        Me.Dien_thoai_lien_lac.Frozen = False
        Me.Dien_thoai_lien_lac.HeaderText = "Điện thoại liên lạc"
        Me.Dien_thoai_lien_lac.MinimumWidth = 100
        Me.Dien_thoai_lien_lac.Name = "Dien_thoai_lien_lac"
        '
        'So_hoc_vien
        '
        Me.So_hoc_vien.DataPropertyName = "So_hoc_vien"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "N0"
        Me.So_hoc_vien.DefaultCellStyle = DataGridViewCellStyle9
        Me.So_hoc_vien.Frozen = False
        Me.So_hoc_vien.HeaderText = "Số học viên"
        Me.So_hoc_vien.MinimumWidth = 50
        Me.So_hoc_vien.Name = "So_hoc_vien"
        Me.So_hoc_vien.Width = 50
        '
        'Muc_hoc_phi
        '
        Me.Muc_hoc_phi.DataPropertyName = "Muc_hoc_phi"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "N0"
        Me.Muc_hoc_phi.DefaultCellStyle = DataGridViewCellStyle10
        Me.Muc_hoc_phi.Frozen = False
        Me.Muc_hoc_phi.HeaderText = "Mức học phí"
        Me.Muc_hoc_phi.MinimumWidth = 80
        Me.Muc_hoc_phi.Name = "Muc_hoc_phi"
        Me.Muc_hoc_phi.Width = 80
        '
        'Thanh_tien
        '
        Me.Thanh_tien.DataPropertyName = "Thanh_tien"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.Thanh_tien.DefaultCellStyle = DataGridViewCellStyle11
        Me.Thanh_tien.Frozen = False
        Me.Thanh_tien.HeaderText = "Thành tiền"
        Me.Thanh_tien.MinimumWidth = 80
        Me.Thanh_tien.Name = "Thanh_tien"
        Me.Thanh_tien.Width = 80
        '
        'So_tin_chi
        '
        Me.So_tin_chi.DataPropertyName = "So_tin_chi"
        Me.So_tin_chi.Frozen = False
        Me.So_tin_chi.HeaderText = "Số tín chỉ"
        Me.So_tin_chi.MinimumWidth = 50
        Me.So_tin_chi.Name = "So_tin_chi"
        Me.So_tin_chi.Width = 60
        '
        'Chi_phi_tin_chi
        '
        Me.Chi_phi_tin_chi.DataPropertyName = "Chi_phi_tin_chi"
        Me.Chi_phi_tin_chi.Frozen = False
        Me.Chi_phi_tin_chi.HeaderText = "Chi phí/ tín chỉ"
        Me.Chi_phi_tin_chi.MinimumWidth = 50
        Me.Chi_phi_tin_chi.Name = "Chi_phi_tin_chi"
        Me.Chi_phi_tin_chi.Width = 80
        '
        'So_tien_bo_sung1
        '
        Me.So_tien_bo_sung1.DataPropertyName = "So_tien_bo_sung1"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle12.Format = "N0"
        Me.So_tien_bo_sung1.DefaultCellStyle = DataGridViewCellStyle12
        Me.So_tien_bo_sung1.Frozen = False
        Me.So_tien_bo_sung1.HeaderText = "Phụ lục bổ sung"
        Me.So_tien_bo_sung1.MinimumWidth = 80
        Me.So_tien_bo_sung1.Name = "So_tien_bo_sung1"
        Me.So_tien_bo_sung1.Width = 80
        '
        'So_tien_bo_sung2
        '
        Me.So_tien_bo_sung2.DataPropertyName = "So_tien_bo_sung2"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle13.Format = "N0"
        Me.So_tien_bo_sung2.DefaultCellStyle = DataGridViewCellStyle13
        Me.So_tien_bo_sung2.Frozen = False
        Me.So_tien_bo_sung2.HeaderText = "Chi phí khác"
        Me.So_tien_bo_sung2.MinimumWidth = 80
        Me.So_tien_bo_sung2.Name = "So_tien_bo_sung2"
        Me.So_tien_bo_sung2.Width = 80
        '
        'Tong_thu
        '
        Me.Tong_thu.DataPropertyName = "Tong_thu"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        Me.Tong_thu.DefaultCellStyle = DataGridViewCellStyle14
        Me.Tong_thu.Frozen = False
        Me.Tong_thu.HeaderText = "Tổng giá trị"
        Me.Tong_thu.MinimumWidth = 80
        Me.Tong_thu.Name = "Tong_thu"
        Me.Tong_thu.Width = 80
        '
        'Da_thanh_toan
        '
        Me.Da_thanh_toan.DataPropertyName = "Da_thanh_toan"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N0"
        Me.Da_thanh_toan.DefaultCellStyle = DataGridViewCellStyle19
        Me.Da_thanh_toan.Frozen = False
        Me.Da_thanh_toan.HeaderText = "Đã thanh toán"
        Me.Da_thanh_toan.MinimumWidth = 80
        Me.Da_thanh_toan.Name = "Da_thanh_toan"
        Me.Da_thanh_toan.Width = 80
        '
        'So_tien_con_lai
        '
        Me.So_tien_con_lai.DataPropertyName = "So_tien_con_lai"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N0"
        Me.So_tien_con_lai.DefaultCellStyle = DataGridViewCellStyle20
        Me.So_tien_con_lai.Frozen = False
        Me.So_tien_con_lai.HeaderText = "Số tiền còn lại"
        Me.So_tien_con_lai.MinimumWidth = 80
        Me.So_tien_con_lai.Name = "So_tien_con_lai"
        Me.So_tien_con_lai.Width = 80
        '
        'Thanh_toan_dot1
        '
        Me.Thanh_toan_dot1.DataPropertyName = "Thanh_toan_dot1"
        Me.Thanh_toan_dot1.Frozen = False
        Me.Thanh_toan_dot1.HeaderText = "Thanh toán đợt 1"
        Me.Thanh_toan_dot1.Name = "Thanh_toan_dot1"
        '
        'Han_thanh_toan_dot1
        '
        Me.Han_thanh_toan_dot1.DataPropertyName = "Han_thanh_toan_dot1"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "dd/MM/yyyy"
        Me.Han_thanh_toan_dot1.DefaultCellStyle = DataGridViewCellStyle21
        Me.Han_thanh_toan_dot1.Frozen = False
        Me.Han_thanh_toan_dot1.HeaderText = "Hạn thanh toán đợt1"
        Me.Han_thanh_toan_dot1.MinimumWidth = 80
        Me.Han_thanh_toan_dot1.Name = "Han_thanh_toan_dot1"
        Me.Han_thanh_toan_dot1.ReadOnly = True
        Me.Han_thanh_toan_dot1.Width = 80
        '
        'Thanh_toan_dot2
        '
        Me.Thanh_toan_dot2.DataPropertyName = "Thanh_toan_dot2"
        Me.Thanh_toan_dot2.Frozen = False
        Me.Thanh_toan_dot2.HeaderText = "Thanh toán đợt 2"
        Me.Thanh_toan_dot2.Name = "Thanh_toan_dot2"
        '
        'Han_thanh_toan_dot2
        '
        Me.Han_thanh_toan_dot2.DataPropertyName = "Han_thanh_toan_dot2"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "dd/MM/yyyy"
        Me.Han_thanh_toan_dot2.DefaultCellStyle = DataGridViewCellStyle22
        Me.Han_thanh_toan_dot2.Frozen = False
        Me.Han_thanh_toan_dot2.HeaderText = "Hạn thanh toán đợt 2"
        Me.Han_thanh_toan_dot2.MinimumWidth = 80
        Me.Han_thanh_toan_dot2.Name = "Han_thanh_toan_dot2"
        Me.Han_thanh_toan_dot2.ReadOnly = True
        Me.Han_thanh_toan_dot2.Width = 80
        '
        'Thanh_toan_dot3
        '
        Me.Thanh_toan_dot3.DataPropertyName = "Thanh_toan_dot3"
        Me.Thanh_toan_dot3.Frozen = False
        Me.Thanh_toan_dot3.HeaderText = "Thanh toán đợt 3"
        Me.Thanh_toan_dot3.Name = "Thanh_toan_dot3"
        '
        'Han_thanh_toan_dot3
        '
        Me.Han_thanh_toan_dot3.DataPropertyName = "Han_thanh_toan_dot3"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "dd/MM/yyyy"
        Me.Han_thanh_toan_dot3.DefaultCellStyle = DataGridViewCellStyle23
        Me.Han_thanh_toan_dot3.Frozen = False
        Me.Han_thanh_toan_dot3.HeaderText = "Hạn thanh toán đợt 3"
        Me.Han_thanh_toan_dot3.MinimumWidth = 80
        Me.Han_thanh_toan_dot3.Name = "Han_thanh_toan_dot3"
        Me.Han_thanh_toan_dot3.ReadOnly = True
        Me.Han_thanh_toan_dot3.Width = 80
        '
        'Thanh_toan_dot4
        '
        Me.Thanh_toan_dot4.DataPropertyName = "Thanh_toan_dot4"
        Me.Thanh_toan_dot4.Frozen = False
        Me.Thanh_toan_dot4.HeaderText = "Thanh toán đợt 4"
        Me.Thanh_toan_dot4.Name = "Thanh_toan_dot4"
        '
        'Han_thanh_toan_dot4
        '
        Me.Han_thanh_toan_dot4.DataPropertyName = "Han_thanh_toan_dot4"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle24.Format = "dd/MM/yyyy"
        Me.Han_thanh_toan_dot4.DefaultCellStyle = DataGridViewCellStyle24
        Me.Han_thanh_toan_dot4.Frozen = False
        Me.Han_thanh_toan_dot4.HeaderText = "Hạn thanh toán đợt 4"
        Me.Han_thanh_toan_dot4.MinimumWidth = 80
        Me.Han_thanh_toan_dot4.Name = "Han_thanh_toan_dot4"
        Me.Han_thanh_toan_dot4.ReadOnly = True
        Me.Han_thanh_toan_dot4.Width = 80
        '
        'So_tien_tra_benA
        '
        Me.So_tien_tra_benA.DataPropertyName = "So_tien_tra_benA"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle25.Format = "N0"
        Me.So_tien_tra_benA.DefaultCellStyle = DataGridViewCellStyle25
        Me.So_tien_tra_benA.Frozen = False
        Me.So_tien_tra_benA.HeaderText = "Số tiền trả bên A"
        Me.So_tien_tra_benA.Name = "So_tien_tra_benA"
        '
        'So_tien_da_tra_benA
        '
        Me.So_tien_da_tra_benA.DataPropertyName = "So_tien_da_tra_benA"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N0"
        Me.So_tien_da_tra_benA.DefaultCellStyle = DataGridViewCellStyle26
        Me.So_tien_da_tra_benA.Frozen = False
        Me.So_tien_da_tra_benA.HeaderText = "Số tiền đã TT bên A"
        Me.So_tien_da_tra_benA.Name = "So_tien_da_tra_benA"
        '
        'So_tien_con_lai_benA
        '
        Me.So_tien_con_lai_benA.DataPropertyName = "So_tien_con_lai_benA"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle27.Format = "N0"
        Me.So_tien_con_lai_benA.DefaultCellStyle = DataGridViewCellStyle27
        Me.So_tien_con_lai_benA.Frozen = False
        Me.So_tien_con_lai_benA.HeaderText = "Số tiền còn lại bên A"
        Me.So_tien_con_lai_benA.Name = "So_tien_con_lai_benA"
        '
        'Thanh_ly_hop_dong
        '
        Me.Thanh_ly_hop_dong.DataPropertyName = "Thanh_ly_hop_dong"
        Me.Thanh_ly_hop_dong.FalseValue = "0"
        Me.Thanh_ly_hop_dong.Frozen = False
        Me.Thanh_ly_hop_dong.HeaderText = "Thanh_ly_hop_dong"
        Me.Thanh_ly_hop_dong.Name = "Thanh_ly_hop_dong"
        Me.Thanh_ly_hop_dong.ReadOnly = True
        Me.Thanh_ly_hop_dong.TrueValue = "1"
        '
        'frmHopDongDaoTaoList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1160, 505)
        Me.Controls.Add(Me.chkPrint_qua_han)
        Me.Controls.Add(Me.chkDa_thanh_ly)
        Me.Controls.Add(Me.txtSo_HD)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnPrintChungTu)
        Me.Controls.Add(Me.btnDeleteChungTu)
        Me.Controls.Add(Me.btnEditChungTu)
        Me.Controls.Add(Me.btnAddChungTu)
        Me.Controls.Add(Me.grdDanhSachChungTu)
        Me.Controls.Add(Me.dtpNgay_thong_ke)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtDia_chi)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtKhoa_hoc)
        Me.Controls.Add(Me.txtSo_hop_dong)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.grdDanhSachHopDong)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.Name = "frmHopDongDaoTaoList"
        Me.Text = "Danh sách hợp đồng"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        CType(Me.grdDanhSachHopDong, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDanhSachChungTu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAddHopDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDeleteHopDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents cmdPrintDSHopDong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdExportExcelHopDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDanhSachHopDong As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtSo_hop_dong As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDia_chi As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_thong_ke As System.Windows.Forms.DateTimePicker
    Friend WithEvents cmdEditHopDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdDanhSachChungTu As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddChungTu As System.Windows.Forms.Button
    Friend WithEvents btnEditChungTu As System.Windows.Forms.Button
    Friend WithEvents btnDeleteChungTu As System.Windows.Forms.Button
    Friend WithEvents btnPrintChungTu As System.Windows.Forms.Button
    Friend WithEvents txtSo_HD As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thu As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Chi As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents chkDa_thanh_ly As System.Windows.Forms.CheckBox
    Friend WithEvents cmdLietKeHopDong As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdBaoCaoCongNoPhaiThu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtKhoa_hoc As System.Windows.Forms.TextBox
    Friend WithEvents chkPrint_qua_han As System.Windows.Forms.CheckBox
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents So_HD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_ky_hd As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_ket_thuc_hop_dong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noi_dung_hop_dong As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ma_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Khoa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_khai_giang As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dia_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dien_thoai_lien_lac As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoc_vien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Muc_hoc_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tin_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chi_phi_tin_chi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_bo_sung1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_bo_sung2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tong_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Da_thanh_toan As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_con_lai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_toan_dot1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Han_thanh_toan_dot1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_toan_dot2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Han_thanh_toan_dot2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_toan_dot3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Han_thanh_toan_dot3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_toan_dot4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Han_thanh_toan_dot4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_tra_benA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_da_tra_benA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_con_lai_benA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Thanh_ly_hop_dong As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
