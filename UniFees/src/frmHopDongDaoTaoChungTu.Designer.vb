<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHopDongDaoTaoChungTu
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
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdSave = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.txtSo_HD = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.dtpNgay_HD = New System.Windows.Forms.DateTimePicker
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMa_lop = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtTen_lop = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtKhoa = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.dtpNgay_khai_giang = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtDia_chi = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNguoi_nop = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNoi_dung = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.lblTien_chu = New System.Windows.Forms.Label
        Me.txtSo_tien = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.dtpNgay_chung_tu = New System.Windows.Forms.DateTimePicker
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSo_chung_tu = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.radThu = New System.Windows.Forms.RadioButton
        Me.radChi = New System.Windows.Forms.RadioButton
        Me.txtGhi_chu = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdPrint, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(806, 25)
        Me.ToolStrip.TabIndex = 70
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        Me.cmdSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(114, 22)
        Me.cmdSave.Text = "Lưu chứng từ"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        Me.cmdPrint.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Size = New System.Drawing.Size(78, 22)
        Me.cmdPrint.Text = "In phiếu"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(65, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'txtSo_HD
        '
        Me.txtSo_HD.Enabled = False
        Me.txtSo_HD.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_HD.ForeColor = System.Drawing.Color.Brown
        Me.txtSo_HD.Location = New System.Drawing.Point(86, 19)
        Me.txtSo_HD.MaxLength = 10
        Me.txtSo_HD.Name = "txtSo_HD"
        Me.txtSo_HD.ReadOnly = True
        Me.txtSo_HD.Size = New System.Drawing.Size(89, 23)
        Me.txtSo_HD.TabIndex = 168
        Me.txtSo_HD.TabStop = False
        Me.txtSo_HD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(7, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 23)
        Me.Label2.TabIndex = 167
        Me.Label2.Text = "Số HĐ:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_HD
        '
        Me.dtpNgay_HD.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_HD.Enabled = False
        Me.dtpNgay_HD.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_HD.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_HD.Location = New System.Drawing.Point(300, 19)
        Me.dtpNgay_HD.Name = "dtpNgay_HD"
        Me.dtpNgay_HD.Size = New System.Drawing.Size(111, 23)
        Me.dtpNgay_HD.TabIndex = 170
        Me.dtpNgay_HD.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(208, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 23)
        Me.Label3.TabIndex = 171
        Me.Label3.Text = "Ngày ký HĐ:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMa_lop
        '
        Me.txtMa_lop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMa_lop.ForeColor = System.Drawing.Color.Brown
        Me.txtMa_lop.Location = New System.Drawing.Point(86, 48)
        Me.txtMa_lop.MaxLength = 10
        Me.txtMa_lop.Name = "txtMa_lop"
        Me.txtMa_lop.ReadOnly = True
        Me.txtMa_lop.Size = New System.Drawing.Size(89, 23)
        Me.txtMa_lop.TabIndex = 173
        Me.txtMa_lop.TabStop = False
        Me.txtMa_lop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(7, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 23)
        Me.Label1.TabIndex = 172
        Me.Label1.Text = "Mã lớp:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTen_lop
        '
        Me.txtTen_lop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTen_lop.ForeColor = System.Drawing.Color.Brown
        Me.txtTen_lop.Location = New System.Drawing.Point(300, 48)
        Me.txtTen_lop.MaxLength = 10
        Me.txtTen_lop.Name = "txtTen_lop"
        Me.txtTen_lop.ReadOnly = True
        Me.txtTen_lop.Size = New System.Drawing.Size(111, 23)
        Me.txtTen_lop.TabIndex = 175
        Me.txtTen_lop.TabStop = False
        Me.txtTen_lop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(221, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 23)
        Me.Label4.TabIndex = 174
        Me.Label4.Text = "Tên lớp:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtKhoa
        '
        Me.txtKhoa.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKhoa.ForeColor = System.Drawing.Color.Brown
        Me.txtKhoa.Location = New System.Drawing.Point(554, 48)
        Me.txtKhoa.MaxLength = 10
        Me.txtKhoa.Name = "txtKhoa"
        Me.txtKhoa.ReadOnly = True
        Me.txtKhoa.Size = New System.Drawing.Size(108, 23)
        Me.txtKhoa.TabIndex = 177
        Me.txtKhoa.TabStop = False
        Me.txtKhoa.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(489, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(59, 23)
        Me.Label5.TabIndex = 176
        Me.Label5.Text = "Khóa:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_khai_giang
        '
        Me.dtpNgay_khai_giang.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_khai_giang.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_khai_giang.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_khai_giang.Location = New System.Drawing.Point(554, 19)
        Me.dtpNgay_khai_giang.Name = "dtpNgay_khai_giang"
        Me.dtpNgay_khai_giang.Size = New System.Drawing.Size(108, 23)
        Me.dtpNgay_khai_giang.TabIndex = 178
        Me.dtpNgay_khai_giang.TabStop = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(430, 19)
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
        Me.txtDia_chi.Location = New System.Drawing.Point(128, 187)
        Me.txtDia_chi.MaxLength = 500
        Me.txtDia_chi.Name = "txtDia_chi"
        Me.txtDia_chi.Size = New System.Drawing.Size(667, 23)
        Me.txtDia_chi.TabIndex = 181
        Me.txtDia_chi.TabStop = False
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(13, 187)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(109, 23)
        Me.Label7.TabIndex = 180
        Me.Label7.Text = "Địa chỉ:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNguoi_nop
        '
        Me.txtNguoi_nop.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNguoi_nop.ForeColor = System.Drawing.Color.Black
        Me.txtNguoi_nop.Location = New System.Drawing.Point(128, 158)
        Me.txtNguoi_nop.MaxLength = 200
        Me.txtNguoi_nop.Name = "txtNguoi_nop"
        Me.txtNguoi_nop.Size = New System.Drawing.Size(667, 23)
        Me.txtNguoi_nop.TabIndex = 183
        Me.txtNguoi_nop.TabStop = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(-1, 160)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(123, 23)
        Me.Label8.TabIndex = 182
        Me.Label8.Text = "Người nộp/nhận:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNoi_dung
        '
        Me.txtNoi_dung.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNoi_dung.ForeColor = System.Drawing.Color.Black
        Me.txtNoi_dung.Location = New System.Drawing.Point(128, 216)
        Me.txtNoi_dung.MaxLength = 500
        Me.txtNoi_dung.Multiline = True
        Me.txtNoi_dung.Name = "txtNoi_dung"
        Me.txtNoi_dung.Size = New System.Drawing.Size(667, 50)
        Me.txtNoi_dung.TabIndex = 185
        Me.txtNoi_dung.TabStop = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(49, 216)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(73, 23)
        Me.Label9.TabIndex = 184
        Me.Label9.Text = "Nội dung:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTien_chu
        '
        Me.lblTien_chu.BackColor = System.Drawing.Color.Transparent
        Me.lblTien_chu.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTien_chu.Location = New System.Drawing.Point(289, 272)
        Me.lblTien_chu.Name = "lblTien_chu"
        Me.lblTien_chu.Size = New System.Drawing.Size(506, 23)
        Me.lblTien_chu.TabIndex = 186
        Me.lblTien_chu.Text = "(Số tiền bằng chữ)"
        Me.lblTien_chu.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSo_tien
        '
        Me.txtSo_tien.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_tien.ForeColor = System.Drawing.Color.Black
        Me.txtSo_tien.Location = New System.Drawing.Point(128, 272)
        Me.txtSo_tien.MaxLength = 20
        Me.txtSo_tien.Name = "txtSo_tien"
        Me.txtSo_tien.Size = New System.Drawing.Size(155, 23)
        Me.txtSo_tien.TabIndex = 191
        Me.txtSo_tien.TabStop = False
        Me.txtSo_tien.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(32, 272)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 23)
        Me.Label12.TabIndex = 190
        Me.Label12.Text = "Số tiền:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dtpNgay_chung_tu
        '
        Me.dtpNgay_chung_tu.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_chung_tu.Enabled = False
        Me.dtpNgay_chung_tu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpNgay_chung_tu.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_chung_tu.Location = New System.Drawing.Point(410, 127)
        Me.dtpNgay_chung_tu.Name = "dtpNgay_chung_tu"
        Me.dtpNgay_chung_tu.Size = New System.Drawing.Size(111, 23)
        Me.dtpNgay_chung_tu.TabIndex = 219
        Me.dtpNgay_chung_tu.TabStop = False
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(287, 129)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(117, 23)
        Me.Label17.TabIndex = 220
        Me.Label17.Text = "Ngày chứng từ:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.Label18.ForeColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(223, 129)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(21, 23)
        Me.Label18.TabIndex = 218
        Me.Label18.Text = "(*)"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSo_chung_tu
        '
        Me.txtSo_chung_tu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSo_chung_tu.ForeColor = System.Drawing.Color.Black
        Me.txtSo_chung_tu.Location = New System.Drawing.Point(128, 129)
        Me.txtSo_chung_tu.MaxLength = 50
        Me.txtSo_chung_tu.Name = "txtSo_chung_tu"
        Me.txtSo_chung_tu.Size = New System.Drawing.Size(89, 23)
        Me.txtSo_chung_tu.TabIndex = 217
        Me.txtSo_chung_tu.TabStop = False
        Me.txtSo_chung_tu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Location = New System.Drawing.Point(15, 129)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(107, 23)
        Me.Label20.TabIndex = 216
        Me.Label20.Text = "Số chứng từ:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtSo_HD)
        Me.GroupBox1.Controls.Add(Me.dtpNgay_HD)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtMa_lop)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtTen_lop)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.dtpNgay_khai_giang)
        Me.GroupBox1.Controls.Add(Me.txtKhoa)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(783, 82)
        Me.GroupBox1.TabIndex = 221
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thông tin hợp đồng"
        '
        'radThu
        '
        Me.radThu.AutoSize = True
        Me.radThu.BackColor = System.Drawing.Color.Transparent
        Me.radThu.Checked = True
        Me.radThu.Location = New System.Drawing.Point(596, 127)
        Me.radThu.Name = "radThu"
        Me.radThu.Size = New System.Drawing.Size(86, 20)
        Me.radThu.TabIndex = 222
        Me.radThu.TabStop = True
        Me.radThu.Text = "Phiếu thu"
        Me.radThu.UseVisualStyleBackColor = False
        '
        'radChi
        '
        Me.radChi.AutoSize = True
        Me.radChi.BackColor = System.Drawing.Color.Transparent
        Me.radChi.Location = New System.Drawing.Point(711, 127)
        Me.radChi.Name = "radChi"
        Me.radChi.Size = New System.Drawing.Size(84, 20)
        Me.radChi.TabIndex = 223
        Me.radChi.Text = "Phiếu chi"
        Me.radChi.UseVisualStyleBackColor = False
        '
        'txtGhi_chu
        '
        Me.txtGhi_chu.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGhi_chu.ForeColor = System.Drawing.Color.Black
        Me.txtGhi_chu.Location = New System.Drawing.Point(128, 301)
        Me.txtGhi_chu.MaxLength = 500
        Me.txtGhi_chu.Name = "txtGhi_chu"
        Me.txtGhi_chu.Size = New System.Drawing.Size(666, 23)
        Me.txtGhi_chu.TabIndex = 225
        Me.txtGhi_chu.TabStop = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(32, 301)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 23)
        Me.Label11.TabIndex = 224
        Me.Label11.Text = "Ghi chú:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmHopDongDaoTaoChungTu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(806, 334)
        Me.Controls.Add(Me.txtGhi_chu)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.radChi)
        Me.Controls.Add(Me.radThu)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.dtpNgay_chung_tu)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtSo_chung_tu)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.txtSo_tien)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblTien_chu)
        Me.Controls.Add(Me.txtNoi_dung)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNguoi_nop)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtDia_chi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        Me.MaximizeBox = False
        Me.Name = "frmHopDongDaoTaoChungTu"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Chứng từ"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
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
    Friend WithEvents txtNguoi_nop As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNoi_dung As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblTien_chu As System.Windows.Forms.Label
    Friend WithEvents txtSo_tien As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents dtpNgay_chung_tu As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSo_chung_tu As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radThu As System.Windows.Forms.RadioButton
    Friend WithEvents radChi As System.Windows.Forms.RadioButton
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtGhi_chu As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
