<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHopDongDaoTaoAdd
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
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtSo_HD = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.dtpNgay_HD = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtMa_lop = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTen_lop = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKhoa = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpNgay_khai_giang = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDia_chi = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDien_thoai_lien_lac = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSo_hoc_vien = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMuc_hoc_phi = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtThanh_tien = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSo_tien_bo_sung1 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDien_giai_bo_sung1 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtTong_gia_tri = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDien_giai_bo_sung2 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSo_tien_bo_sung2 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtThanh_toan_dot1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtThanh_toan_dot2 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtThanh_toan_dot3 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtThanh_toan_dot4 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtSo_tien_tra_benA = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtDien_giai_tra_benA = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtGhi_chu = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.lblTien_chu = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtTong_tien_da_thanh_toan = New System.Windows.Forms.TextBox()
        Me.lblTien_chu_thanh_toan = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.dtpHan_thanh_toan_dot1 = New System.Windows.Forms.DateTimePicker()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.dtpHan_thanh_toan_dot2 = New System.Windows.Forms.DateTimePicker()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.dtpHan_thanh_toan_dot3 = New System.Windows.Forms.DateTimePicker()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.dtpHan_thanh_toan_dot4 = New System.Windows.Forms.DateTimePicker()
        Me.chkThanh_ly_hop_dong = New System.Windows.Forms.CheckBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.dtpNgay_ket_thuc_hop_dong = New System.Windows.Forms.DateTimePicker()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.txtNoi_dung_hop_dong = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.txtSo_tin_chi = New System.Windows.Forms.TextBox()
        Me.txtChi_phi_tin_chi = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(900, 25)
        Me.ToolStrip.TabIndex = 70
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(118, 22)
        Me.cmdSave.Text = "Lưu hợp đồng"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(247, 28)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 23)
        Me.Label19.TabIndex = 169
        Me.Label19.Text = "(*)"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSo_HD
        '
        Me.txtSo_HD.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_HD.ForeColor = System.Drawing.Color.Black
        Me.txtSo_HD.Location = New System.Drawing.Point(152, 28)
        Me.txtSo_HD.MaxLength = 50
        Me.txtSo_HD.Name = "txtSo_HD"
        Me.txtSo_HD.Size = New System.Drawing.Size(89, 23)
        Me.txtSo_HD.TabIndex = 1
        Me.txtSo_HD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(73, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 23)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "Số HĐ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_HD
        '
        Me.dtpNgay_HD.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_HD.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_HD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_HD.Location = New System.Drawing.Point(366, 28)
        Me.dtpNgay_HD.Name = "dtpNgay_HD"
        Me.dtpNgay_HD.Size = New System.Drawing.Size(107, 23)
        Me.dtpNgay_HD.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(274, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 23)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Ngày ký HĐ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMa_lop
        '
        Me.txtMa_lop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMa_lop.ForeColor = System.Drawing.Color.Black
        Me.txtMa_lop.Location = New System.Drawing.Point(152, 57)
        Me.txtMa_lop.MaxLength = 10
        Me.txtMa_lop.Name = "txtMa_lop"
        Me.txtMa_lop.Size = New System.Drawing.Size(89, 23)
        Me.txtMa_lop.TabIndex = 3
        Me.txtMa_lop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(73, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 23)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Mã lớp:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTen_lop
        '
        Me.txtTen_lop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTen_lop.ForeColor = System.Drawing.Color.Black
        Me.txtTen_lop.Location = New System.Drawing.Point(366, 57)
        Me.txtTen_lop.MaxLength = 100
        Me.txtTen_lop.Name = "txtTen_lop"
        Me.txtTen_lop.Size = New System.Drawing.Size(89, 23)
        Me.txtTen_lop.TabIndex = 4
        Me.txtTen_lop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(287, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 23)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "Tên lớp:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKhoa
        '
        Me.txtKhoa.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKhoa.ForeColor = System.Drawing.Color.Black
        Me.txtKhoa.Location = New System.Drawing.Point(526, 57)
        Me.txtKhoa.MaxLength = 50
        Me.txtKhoa.Name = "txtKhoa"
        Me.txtKhoa.Size = New System.Drawing.Size(88, 23)
        Me.txtKhoa.TabIndex = 5
        Me.txtKhoa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(461, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 23)
        Me.Label5.TabIndex = 176
        Me.Label5.Text = "Khóa:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_khai_giang
        '
        Me.dtpNgay_khai_giang.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_khai_giang.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_khai_giang.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_khai_giang.Location = New System.Drawing.Point(741, 57)
        Me.dtpNgay_khai_giang.Name = "dtpNgay_khai_giang"
        Me.dtpNgay_khai_giang.Size = New System.Drawing.Size(108, 23)
        Me.dtpNgay_khai_giang.TabIndex = 6
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(617, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 23)
        Me.Label6.TabIndex = 179
        Me.Label6.Text = "Ngày khai giảng:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDia_chi
        '
        Me.txtDia_chi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDia_chi.ForeColor = System.Drawing.Color.Black
        Me.txtDia_chi.Location = New System.Drawing.Point(152, 113)
        Me.txtDia_chi.MaxLength = 500
        Me.txtDia_chi.Name = "txtDia_chi"
        Me.txtDia_chi.Size = New System.Drawing.Size(697, 23)
        Me.txtDia_chi.TabIndex = 7
        Me.txtDia_chi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(73, 115)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 23)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Địa chỉ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDien_thoai_lien_lac
        '
        Me.txtDien_thoai_lien_lac.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDien_thoai_lien_lac.ForeColor = System.Drawing.Color.Black
        Me.txtDien_thoai_lien_lac.Location = New System.Drawing.Point(152, 141)
        Me.txtDien_thoai_lien_lac.MaxLength = 200
        Me.txtDien_thoai_lien_lac.Name = "txtDien_thoai_lien_lac"
        Me.txtDien_thoai_lien_lac.Size = New System.Drawing.Size(697, 23)
        Me.txtDien_thoai_lien_lac.TabIndex = 8
        Me.txtDien_thoai_lien_lac.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(53, 143)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 23)
        Me.Label8.TabIndex = 182
        Me.Label8.Text = "ĐT liên lạc:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_hoc_vien
        '
        Me.txtSo_hoc_vien.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_hoc_vien.ForeColor = System.Drawing.Color.Black
        Me.txtSo_hoc_vien.Location = New System.Drawing.Point(152, 169)
        Me.txtSo_hoc_vien.MaxLength = 10
        Me.txtSo_hoc_vien.Name = "txtSo_hoc_vien"
        Me.txtSo_hoc_vien.Size = New System.Drawing.Size(155, 23)
        Me.txtSo_hoc_vien.TabIndex = 9
        Me.txtSo_hoc_vien.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(49, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(97, 23)
        Me.Label9.TabIndex = 184
        Me.Label9.Text = "số tiết học:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMuc_hoc_phi
        '
        Me.txtMuc_hoc_phi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMuc_hoc_phi.ForeColor = System.Drawing.Color.Black
        Me.txtMuc_hoc_phi.Location = New System.Drawing.Point(464, 169)
        Me.txtMuc_hoc_phi.MaxLength = 20
        Me.txtMuc_hoc_phi.Name = "txtMuc_hoc_phi"
        Me.txtMuc_hoc_phi.Size = New System.Drawing.Size(124, 23)
        Me.txtMuc_hoc_phi.TabIndex = 10
        Me.txtMuc_hoc_phi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(317, 169)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 23)
        Me.Label10.TabIndex = 186
        Me.Label10.Text = "Chi phí/tiết học:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThanh_tien
        '
        Me.txtThanh_tien.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanh_tien.ForeColor = System.Drawing.Color.Brown
        Me.txtThanh_tien.Location = New System.Drawing.Point(704, 169)
        Me.txtThanh_tien.MaxLength = 20
        Me.txtThanh_tien.Name = "txtThanh_tien"
        Me.txtThanh_tien.ReadOnly = True
        Me.txtThanh_tien.Size = New System.Drawing.Size(145, 23)
        Me.txtThanh_tien.TabIndex = 189
        Me.txtThanh_tien.TabStop = False
        Me.txtThanh_tien.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(604, 169)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(94, 23)
        Me.Label11.TabIndex = 188
        Me.Label11.Text = "Thành tiền:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tien_bo_sung1
        '
        Me.txtSo_tien_bo_sung1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_tien_bo_sung1.ForeColor = System.Drawing.Color.Black
        Me.txtSo_tien_bo_sung1.Location = New System.Drawing.Point(152, 198)
        Me.txtSo_tien_bo_sung1.MaxLength = 20
        Me.txtSo_tien_bo_sung1.Name = "txtSo_tien_bo_sung1"
        Me.txtSo_tien_bo_sung1.Size = New System.Drawing.Size(155, 23)
        Me.txtSo_tien_bo_sung1.TabIndex = 11
        Me.txtSo_tien_bo_sung1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(0, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(146, 23)
        Me.Label12.TabIndex = 190
        Me.Label12.Text = "Số tiền P.lục bổ sung:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDien_giai_bo_sung1
        '
        Me.txtDien_giai_bo_sung1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDien_giai_bo_sung1.ForeColor = System.Drawing.Color.Black
        Me.txtDien_giai_bo_sung1.Location = New System.Drawing.Point(464, 198)
        Me.txtDien_giai_bo_sung1.MaxLength = 500
        Me.txtDien_giai_bo_sung1.Name = "txtDien_giai_bo_sung1"
        Me.txtDien_giai_bo_sung1.Size = New System.Drawing.Size(385, 23)
        Me.txtDien_giai_bo_sung1.TabIndex = 12
        Me.txtDien_giai_bo_sung1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(311, 198)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 23)
        Me.Label13.TabIndex = 192
        Me.Label13.Text = "Diễn giải phụ lục:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTong_gia_tri
        '
        Me.txtTong_gia_tri.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTong_gia_tri.ForeColor = System.Drawing.Color.Brown
        Me.txtTong_gia_tri.Location = New System.Drawing.Point(152, 256)
        Me.txtTong_gia_tri.MaxLength = 20
        Me.txtTong_gia_tri.Name = "txtTong_gia_tri"
        Me.txtTong_gia_tri.ReadOnly = True
        Me.txtTong_gia_tri.Size = New System.Drawing.Size(155, 23)
        Me.txtTong_gia_tri.TabIndex = 195
        Me.txtTong_gia_tri.TabStop = False
        Me.txtTong_gia_tri.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Location = New System.Drawing.Point(52, 256)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(94, 23)
        Me.Label14.TabIndex = 194
        Me.Label14.Text = "Tổng giá trị:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDien_giai_bo_sung2
        '
        Me.txtDien_giai_bo_sung2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDien_giai_bo_sung2.ForeColor = System.Drawing.Color.Black
        Me.txtDien_giai_bo_sung2.Location = New System.Drawing.Point(464, 227)
        Me.txtDien_giai_bo_sung2.MaxLength = 500
        Me.txtDien_giai_bo_sung2.Name = "txtDien_giai_bo_sung2"
        Me.txtDien_giai_bo_sung2.Size = New System.Drawing.Size(385, 23)
        Me.txtDien_giai_bo_sung2.TabIndex = 14
        Me.txtDien_giai_bo_sung2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(314, 227)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(141, 23)
        Me.Label15.TabIndex = 198
        Me.Label15.Text = "Diễn giải thu khác:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tien_bo_sung2
        '
        Me.txtSo_tien_bo_sung2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_tien_bo_sung2.ForeColor = System.Drawing.Color.Black
        Me.txtSo_tien_bo_sung2.Location = New System.Drawing.Point(152, 227)
        Me.txtSo_tien_bo_sung2.MaxLength = 20
        Me.txtSo_tien_bo_sung2.Name = "txtSo_tien_bo_sung2"
        Me.txtSo_tien_bo_sung2.Size = New System.Drawing.Size(155, 23)
        Me.txtSo_tien_bo_sung2.TabIndex = 13
        Me.txtSo_tien_bo_sung2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Location = New System.Drawing.Point(0, 229)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(146, 23)
        Me.Label16.TabIndex = 196
        Me.Label16.Text = "Thu chi phí khác:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThanh_toan_dot1
        '
        Me.txtThanh_toan_dot1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanh_toan_dot1.ForeColor = System.Drawing.Color.Black
        Me.txtThanh_toan_dot1.Location = New System.Drawing.Point(152, 285)
        Me.txtThanh_toan_dot1.MaxLength = 200
        Me.txtThanh_toan_dot1.Name = "txtThanh_toan_dot1"
        Me.txtThanh_toan_dot1.Size = New System.Drawing.Size(368, 23)
        Me.txtThanh_toan_dot1.TabIndex = 15
        Me.txtThanh_toan_dot1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(12, 285)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(134, 23)
        Me.Label17.TabIndex = 200
        Me.Label17.Text = "Thanh toán đợt 1:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThanh_toan_dot2
        '
        Me.txtThanh_toan_dot2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanh_toan_dot2.ForeColor = System.Drawing.Color.Black
        Me.txtThanh_toan_dot2.Location = New System.Drawing.Point(152, 314)
        Me.txtThanh_toan_dot2.MaxLength = 200
        Me.txtThanh_toan_dot2.Name = "txtThanh_toan_dot2"
        Me.txtThanh_toan_dot2.Size = New System.Drawing.Size(368, 23)
        Me.txtThanh_toan_dot2.TabIndex = 16
        Me.txtThanh_toan_dot2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Location = New System.Drawing.Point(12, 314)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 23)
        Me.Label18.TabIndex = 202
        Me.Label18.Text = "Thanh toán đợt 2:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThanh_toan_dot3
        '
        Me.txtThanh_toan_dot3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanh_toan_dot3.ForeColor = System.Drawing.Color.Black
        Me.txtThanh_toan_dot3.Location = New System.Drawing.Point(152, 344)
        Me.txtThanh_toan_dot3.MaxLength = 200
        Me.txtThanh_toan_dot3.Name = "txtThanh_toan_dot3"
        Me.txtThanh_toan_dot3.Size = New System.Drawing.Size(368, 23)
        Me.txtThanh_toan_dot3.TabIndex = 17
        Me.txtThanh_toan_dot3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(12, 344)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 23)
        Me.Label20.TabIndex = 204
        Me.Label20.Text = "Thanh toán đợt 3:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtThanh_toan_dot4
        '
        Me.txtThanh_toan_dot4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtThanh_toan_dot4.ForeColor = System.Drawing.Color.Black
        Me.txtThanh_toan_dot4.Location = New System.Drawing.Point(152, 375)
        Me.txtThanh_toan_dot4.MaxLength = 200
        Me.txtThanh_toan_dot4.Name = "txtThanh_toan_dot4"
        Me.txtThanh_toan_dot4.Size = New System.Drawing.Size(368, 23)
        Me.txtThanh_toan_dot4.TabIndex = 18
        Me.txtThanh_toan_dot4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Location = New System.Drawing.Point(12, 375)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(134, 23)
        Me.Label21.TabIndex = 206
        Me.Label21.Text = "Thanh toán đợt 4:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tien_tra_benA
        '
        Me.txtSo_tien_tra_benA.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_tien_tra_benA.ForeColor = System.Drawing.Color.Black
        Me.txtSo_tien_tra_benA.Location = New System.Drawing.Point(154, 436)
        Me.txtSo_tien_tra_benA.MaxLength = 20
        Me.txtSo_tien_tra_benA.Name = "txtSo_tien_tra_benA"
        Me.txtSo_tien_tra_benA.Size = New System.Drawing.Size(155, 23)
        Me.txtSo_tien_tra_benA.TabIndex = 19
        Me.txtSo_tien_tra_benA.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Location = New System.Drawing.Point(0, 438)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(146, 23)
        Me.Label24.TabIndex = 208
        Me.Label24.Text = "Số tiền trả bên A:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtDien_giai_tra_benA
        '
        Me.txtDien_giai_tra_benA.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDien_giai_tra_benA.ForeColor = System.Drawing.Color.Black
        Me.txtDien_giai_tra_benA.Location = New System.Drawing.Point(466, 438)
        Me.txtDien_giai_tra_benA.MaxLength = 200
        Me.txtDien_giai_tra_benA.Name = "txtDien_giai_tra_benA"
        Me.txtDien_giai_tra_benA.Size = New System.Drawing.Size(383, 23)
        Me.txtDien_giai_tra_benA.TabIndex = 20
        Me.txtDien_giai_tra_benA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Location = New System.Drawing.Point(314, 438)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(146, 23)
        Me.Label25.TabIndex = 214
        Me.Label25.Text = "Diễn giải TT bên A:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtGhi_chu
        '
        Me.txtGhi_chu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGhi_chu.ForeColor = System.Drawing.Color.Black
        Me.txtGhi_chu.Location = New System.Drawing.Point(153, 469)
        Me.txtGhi_chu.MaxLength = 500
        Me.txtGhi_chu.Multiline = True
        Me.txtGhi_chu.Name = "txtGhi_chu"
        Me.txtGhi_chu.Size = New System.Drawing.Size(478, 21)
        Me.txtGhi_chu.TabIndex = 21
        Me.txtGhi_chu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Location = New System.Drawing.Point(46, 469)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(100, 21)
        Me.Label26.TabIndex = 216
        Me.Label26.Text = "Ghi chú:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTien_chu
        '
        Me.lblTien_chu.BackColor = System.Drawing.Color.Transparent
        Me.lblTien_chu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTien_chu.Location = New System.Drawing.Point(313, 256)
        Me.lblTien_chu.Name = "lblTien_chu"
        Me.lblTien_chu.Size = New System.Drawing.Size(536, 23)
        Me.lblTien_chu.TabIndex = 218
        Me.lblTien_chu.Text = "Bằng chữ:"
        Me.lblTien_chu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Location = New System.Drawing.Point(-3, 405)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(149, 23)
        Me.Label22.TabIndex = 194
        Me.Label22.Text = "Tổng tiền thanh toán:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTong_tien_da_thanh_toan
        '
        Me.txtTong_tien_da_thanh_toan.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTong_tien_da_thanh_toan.ForeColor = System.Drawing.Color.Brown
        Me.txtTong_tien_da_thanh_toan.Location = New System.Drawing.Point(153, 405)
        Me.txtTong_tien_da_thanh_toan.MaxLength = 20
        Me.txtTong_tien_da_thanh_toan.Name = "txtTong_tien_da_thanh_toan"
        Me.txtTong_tien_da_thanh_toan.ReadOnly = True
        Me.txtTong_tien_da_thanh_toan.Size = New System.Drawing.Size(155, 23)
        Me.txtTong_tien_da_thanh_toan.TabIndex = 195
        Me.txtTong_tien_da_thanh_toan.TabStop = False
        Me.txtTong_tien_da_thanh_toan.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblTien_chu_thanh_toan
        '
        Me.lblTien_chu_thanh_toan.BackColor = System.Drawing.Color.Transparent
        Me.lblTien_chu_thanh_toan.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTien_chu_thanh_toan.Location = New System.Drawing.Point(313, 405)
        Me.lblTien_chu_thanh_toan.Name = "lblTien_chu_thanh_toan"
        Me.lblTien_chu_thanh_toan.Size = New System.Drawing.Size(536, 23)
        Me.lblTien_chu_thanh_toan.TabIndex = 218
        Me.lblTien_chu_thanh_toan.Text = "Bằng chữ:"
        Me.lblTien_chu_thanh_toan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Location = New System.Drawing.Point(551, 285)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(167, 23)
        Me.Label23.TabIndex = 179
        Me.Label23.Text = "Hạn thanh toán đợt 1:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpHan_thanh_toan_dot1
        '
        Me.dtpHan_thanh_toan_dot1.CustomFormat = "dd/MM/yyyy"
        Me.dtpHan_thanh_toan_dot1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHan_thanh_toan_dot1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHan_thanh_toan_dot1.Location = New System.Drawing.Point(720, 285)
        Me.dtpHan_thanh_toan_dot1.Name = "dtpHan_thanh_toan_dot1"
        Me.dtpHan_thanh_toan_dot1.Size = New System.Drawing.Size(120, 23)
        Me.dtpHan_thanh_toan_dot1.TabIndex = 6
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Location = New System.Drawing.Point(551, 315)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(167, 23)
        Me.Label27.TabIndex = 179
        Me.Label27.Text = "Hạn thanh toán đợt 2:"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpHan_thanh_toan_dot2
        '
        Me.dtpHan_thanh_toan_dot2.CustomFormat = "dd/MM/yyyy"
        Me.dtpHan_thanh_toan_dot2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHan_thanh_toan_dot2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHan_thanh_toan_dot2.Location = New System.Drawing.Point(720, 315)
        Me.dtpHan_thanh_toan_dot2.Name = "dtpHan_thanh_toan_dot2"
        Me.dtpHan_thanh_toan_dot2.Size = New System.Drawing.Size(120, 23)
        Me.dtpHan_thanh_toan_dot2.TabIndex = 6
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Location = New System.Drawing.Point(551, 344)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(167, 23)
        Me.Label28.TabIndex = 179
        Me.Label28.Text = "Hạn thanh toán đợt 3:"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpHan_thanh_toan_dot3
        '
        Me.dtpHan_thanh_toan_dot3.CustomFormat = "dd/MM/yyyy"
        Me.dtpHan_thanh_toan_dot3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHan_thanh_toan_dot3.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHan_thanh_toan_dot3.Location = New System.Drawing.Point(720, 344)
        Me.dtpHan_thanh_toan_dot3.Name = "dtpHan_thanh_toan_dot3"
        Me.dtpHan_thanh_toan_dot3.Size = New System.Drawing.Size(120, 23)
        Me.dtpHan_thanh_toan_dot3.TabIndex = 6
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Location = New System.Drawing.Point(551, 375)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(167, 23)
        Me.Label29.TabIndex = 179
        Me.Label29.Text = "Hạn thanh toán đợt 4:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpHan_thanh_toan_dot4
        '
        Me.dtpHan_thanh_toan_dot4.CustomFormat = "dd/MM/yyyy"
        Me.dtpHan_thanh_toan_dot4.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpHan_thanh_toan_dot4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpHan_thanh_toan_dot4.Location = New System.Drawing.Point(720, 375)
        Me.dtpHan_thanh_toan_dot4.Name = "dtpHan_thanh_toan_dot4"
        Me.dtpHan_thanh_toan_dot4.Size = New System.Drawing.Size(120, 23)
        Me.dtpHan_thanh_toan_dot4.TabIndex = 6
        '
        'chkThanh_ly_hop_dong
        '
        Me.chkThanh_ly_hop_dong.AutoSize = True
        Me.chkThanh_ly_hop_dong.BackColor = System.Drawing.Color.Transparent
        Me.chkThanh_ly_hop_dong.Location = New System.Drawing.Point(650, 470)
        Me.chkThanh_ly_hop_dong.Name = "chkThanh_ly_hop_dong"
        Me.chkThanh_ly_hop_dong.Size = New System.Drawing.Size(147, 20)
        Me.chkThanh_ly_hop_dong.TabIndex = 219
        Me.chkThanh_ly_hop_dong.Text = "Thanh lý hợp đồng"
        Me.chkThanh_ly_hop_dong.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Location = New System.Drawing.Point(499, 28)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(137, 23)
        Me.Label30.TabIndex = 171
        Me.Label30.Text = "Ngày kết thúc HĐ:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_ket_thuc_hop_dong
        '
        Me.dtpNgay_ket_thuc_hop_dong.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_ket_thuc_hop_dong.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_ket_thuc_hop_dong.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_ket_thuc_hop_dong.Location = New System.Drawing.Point(642, 28)
        Me.dtpNgay_ket_thuc_hop_dong.Name = "dtpNgay_ket_thuc_hop_dong"
        Me.dtpNgay_ket_thuc_hop_dong.Size = New System.Drawing.Size(107, 23)
        Me.dtpNgay_ket_thuc_hop_dong.TabIndex = 2
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Location = New System.Drawing.Point(25, 85)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(121, 23)
        Me.Label31.TabIndex = 180
        Me.Label31.Text = "Nội dung HĐ:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoi_dung_hop_dong
        '
        Me.txtNoi_dung_hop_dong.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoi_dung_hop_dong.ForeColor = System.Drawing.Color.Black
        Me.txtNoi_dung_hop_dong.Location = New System.Drawing.Point(152, 85)
        Me.txtNoi_dung_hop_dong.MaxLength = 500
        Me.txtNoi_dung_hop_dong.Name = "txtNoi_dung_hop_dong"
        Me.txtNoi_dung_hop_dong.Size = New System.Drawing.Size(697, 23)
        Me.txtNoi_dung_hop_dong.TabIndex = 7
        Me.txtNoi_dung_hop_dong.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Location = New System.Drawing.Point(46, 496)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 21)
        Me.Label32.TabIndex = 220
        Me.Label32.Text = "Số tín chỉ:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSo_tin_chi
        '
        Me.txtSo_tin_chi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_tin_chi.ForeColor = System.Drawing.Color.Black
        Me.txtSo_tin_chi.Location = New System.Drawing.Point(153, 496)
        Me.txtSo_tin_chi.MaxLength = 500
        Me.txtSo_tin_chi.Multiline = True
        Me.txtSo_tin_chi.Name = "txtSo_tin_chi"
        Me.txtSo_tin_chi.Size = New System.Drawing.Size(154, 21)
        Me.txtSo_tin_chi.TabIndex = 221
        Me.txtSo_tin_chi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChi_phi_tin_chi
        '
        Me.txtChi_phi_tin_chi.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChi_phi_tin_chi.ForeColor = System.Drawing.Color.Black
        Me.txtChi_phi_tin_chi.Location = New System.Drawing.Point(477, 496)
        Me.txtChi_phi_tin_chi.MaxLength = 500
        Me.txtChi_phi_tin_chi.Multiline = True
        Me.txtChi_phi_tin_chi.Name = "txtChi_phi_tin_chi"
        Me.txtChi_phi_tin_chi.Size = New System.Drawing.Size(154, 21)
        Me.txtChi_phi_tin_chi.TabIndex = 223
        Me.txtChi_phi_tin_chi.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Location = New System.Drawing.Point(370, 496)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 21)
        Me.Label33.TabIndex = 222
        Me.Label33.Text = "Chi phí/tín chỉ:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHopDongDaoTaoAdd
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 527)
        Me.Controls.Add(Me.txtChi_phi_tin_chi)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.txtSo_tin_chi)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.chkThanh_ly_hop_dong)
        Me.Controls.Add(Me.lblTien_chu_thanh_toan)
        Me.Controls.Add(Me.lblTien_chu)
        Me.Controls.Add(Me.txtGhi_chu)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtDien_giai_tra_benA)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.txtSo_tien_tra_benA)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.txtThanh_toan_dot4)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txtThanh_toan_dot3)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtThanh_toan_dot2)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtThanh_toan_dot1)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txtDien_giai_bo_sung2)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtSo_tien_bo_sung2)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtTong_tien_da_thanh_toan)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtTong_gia_tri)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtDien_giai_bo_sung1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtSo_tien_bo_sung1)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtThanh_tien)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtMuc_hoc_phi)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtSo_hoc_vien)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDien_thoai_lien_lac)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtKhoa)
        Me.Controls.Add(Me.txtNoi_dung_hop_dong)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.txtDia_chi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.dtpHan_thanh_toan_dot4)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.dtpHan_thanh_toan_dot3)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.dtpHan_thanh_toan_dot2)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.dtpHan_thanh_toan_dot1)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.dtpNgay_khai_giang)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtTen_lop)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtMa_lop)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dtpNgay_ket_thuc_hop_dong)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.dtpNgay_HD)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtSo_HD)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.MaximizeBox = False
        Me.Name = "frmHopDongDaoTaoAdd"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Hợp đồng"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSo_HD As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_HD As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMa_lop As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTen_lop As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKhoa As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_khai_giang As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtDia_chi As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDien_thoai_lien_lac As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtSo_hoc_vien As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMuc_hoc_phi As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtThanh_tien As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tien_bo_sung1 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDien_giai_bo_sung1 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtTong_gia_tri As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDien_giai_bo_sung2 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tien_bo_sung2 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtThanh_toan_dot1 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtThanh_toan_dot2 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtThanh_toan_dot3 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtThanh_toan_dot4 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tien_tra_benA As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtDien_giai_tra_benA As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtGhi_chu As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblTien_chu As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtTong_tien_da_thanh_toan As System.Windows.Forms.TextBox
    Friend WithEvents lblTien_chu_thanh_toan As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents dtpHan_thanh_toan_dot1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents dtpHan_thanh_toan_dot2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents dtpHan_thanh_toan_dot3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents dtpHan_thanh_toan_dot4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkThanh_ly_hop_dong As System.Windows.Forms.CheckBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_ket_thuc_hop_dong As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtNoi_dung_hop_dong As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtSo_tin_chi As System.Windows.Forms.TextBox
    Friend WithEvents txtChi_phi_tin_chi As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
End Class
