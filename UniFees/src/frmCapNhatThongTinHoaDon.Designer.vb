<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapNhatThongTinHoaDon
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
    Me.cmdLuuNguoidung = New System.Windows.Forms.ToolStripButton
    Me.cmdClose = New System.Windows.Forms.ToolStripButton
    Me.txtMat_khau_hoa_don = New System.Windows.Forms.TextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.txtTen_dang_nhap_hoa_don = New System.Windows.Forms.TextBox
    Me.Label3 = New System.Windows.Forms.Label
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.txtMat_khau_service_hoa_don = New System.Windows.Forms.TextBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.Label2 = New System.Windows.Forms.Label
    Me.txtTen_dang_nhap_service_hoa_don = New System.Windows.Forms.TextBox
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.Label6 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.txtLinkPortalService = New System.Windows.Forms.TextBox
    Me.txtLinkPublishService = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label5 = New System.Windows.Forms.Label
    Me.txtSerialVNPT = New System.Windows.Forms.TextBox
    Me.txtPatternVNPT = New System.Windows.Forms.TextBox
    Me.GroupBox4 = New System.Windows.Forms.GroupBox
    Me.LinkLabel1 = New System.Windows.Forms.LinkLabel
    Me.Label10 = New System.Windows.Forms.Label
    Me.txtEmailPass = New System.Windows.Forms.TextBox
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.txtEmail = New System.Windows.Forms.TextBox
    Me.Label12 = New System.Windows.Forms.Label
    Me.txtLinkBusinessService = New System.Windows.Forms.TextBox
    Me.ToolStrip.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    Me.GroupBox4.SuspendLayout()
    Me.SuspendLayout()
    '
    'ToolStrip
    '
    Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
    Me.ToolStrip.ImageScalingSize = New System.Drawing.Size(20, 20)
    Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
    Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLuuNguoidung, Me.cmdClose})
    Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
    Me.ToolStrip.Name = "ToolStrip"
    Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
    Me.ToolStrip.Size = New System.Drawing.Size(910, 31)
    Me.ToolStrip.TabIndex = 71
    Me.ToolStrip.Text = "ToolStrip1"
    '
    'cmdLuuNguoidung
    '
    Me.cmdLuuNguoidung.Image = My.Resources.Resources.Save
    Me.cmdLuuNguoidung.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdLuuNguoidung.Name = "cmdLuuNguoidung"
    Me.cmdLuuNguoidung.Size = New System.Drawing.Size(129, 28)
    Me.cmdLuuNguoidung.Text = "Lưu thông tin"
    '
    'cmdClose
    '
    Me.cmdClose.Image = My.Resources.Resources.Close
    Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmdClose.Name = "cmdClose"
    Me.cmdClose.Size = New System.Drawing.Size(73, 28)
    Me.cmdClose.Text = "Thoát"
    '
    'txtMat_khau_hoa_don
    '
    Me.txtMat_khau_hoa_don.Location = New System.Drawing.Point(544, 31)
    Me.txtMat_khau_hoa_don.Name = "txtMat_khau_hoa_don"
    Me.txtMat_khau_hoa_don.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtMat_khau_hoa_don.Size = New System.Drawing.Size(313, 22)
    Me.txtMat_khau_hoa_don.TabIndex = 220
    '
    'Label11
    '
    Me.Label11.BackColor = System.Drawing.Color.Transparent
    Me.Label11.Location = New System.Drawing.Point(454, 30)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(84, 24)
    Me.Label11.TabIndex = 221
    Me.Label11.Text = "Mật khẩu:"
    Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtTen_dang_nhap_hoa_don
    '
    Me.txtTen_dang_nhap_hoa_don.Location = New System.Drawing.Point(108, 30)
    Me.txtTen_dang_nhap_hoa_don.Name = "txtTen_dang_nhap_hoa_don"
    Me.txtTen_dang_nhap_hoa_don.Size = New System.Drawing.Size(289, 22)
    Me.txtTen_dang_nhap_hoa_don.TabIndex = 218
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.Color.Transparent
    Me.Label3.Location = New System.Drawing.Point(6, 29)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(96, 24)
    Me.Label3.TabIndex = 219
    Me.Label3.Text = "Tài khoản:"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'GroupBox1
    '
    Me.GroupBox1.Controls.Add(Me.txtMat_khau_hoa_don)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.txtTen_dang_nhap_hoa_don)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 47)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(886, 74)
    Me.GroupBox1.TabIndex = 222
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Thông tin tài khoản nhân viên"
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.txtMat_khau_service_hoa_don)
    Me.GroupBox2.Controls.Add(Me.Label1)
    Me.GroupBox2.Controls.Add(Me.Label2)
    Me.GroupBox2.Controls.Add(Me.txtTen_dang_nhap_service_hoa_don)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 137)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(886, 74)
    Me.GroupBox2.TabIndex = 223
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Thông tin tài khoản Service"
    '
    'txtMat_khau_service_hoa_don
    '
    Me.txtMat_khau_service_hoa_don.Location = New System.Drawing.Point(544, 26)
    Me.txtMat_khau_service_hoa_don.Name = "txtMat_khau_service_hoa_don"
    Me.txtMat_khau_service_hoa_don.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtMat_khau_service_hoa_don.Size = New System.Drawing.Size(313, 22)
    Me.txtMat_khau_service_hoa_don.TabIndex = 224
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.Transparent
    Me.Label1.Location = New System.Drawing.Point(6, 25)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(96, 24)
    Me.Label1.TabIndex = 223
    Me.Label1.Text = "Tài khoản (*):"
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.Transparent
    Me.Label2.Location = New System.Drawing.Point(446, 25)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(92, 24)
    Me.Label2.TabIndex = 225
    Me.Label2.Text = "Mật khẩu (*):"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtTen_dang_nhap_service_hoa_don
    '
    Me.txtTen_dang_nhap_service_hoa_don.Location = New System.Drawing.Point(108, 26)
    Me.txtTen_dang_nhap_service_hoa_don.Name = "txtTen_dang_nhap_service_hoa_don"
    Me.txtTen_dang_nhap_service_hoa_don.Size = New System.Drawing.Size(289, 22)
    Me.txtTen_dang_nhap_service_hoa_don.TabIndex = 222
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.Label12)
    Me.GroupBox3.Controls.Add(Me.txtLinkBusinessService)
    Me.GroupBox3.Controls.Add(Me.Label6)
    Me.GroupBox3.Controls.Add(Me.Label7)
    Me.GroupBox3.Controls.Add(Me.txtLinkPortalService)
    Me.GroupBox3.Controls.Add(Me.txtLinkPublishService)
    Me.GroupBox3.Controls.Add(Me.Label4)
    Me.GroupBox3.Controls.Add(Me.Label5)
    Me.GroupBox3.Controls.Add(Me.txtSerialVNPT)
    Me.GroupBox3.Controls.Add(Me.txtPatternVNPT)
    Me.GroupBox3.Location = New System.Drawing.Point(12, 226)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(886, 187)
    Me.GroupBox3.TabIndex = 224
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Text = "Thông tin khác"
    '
    'Label6
    '
    Me.Label6.BackColor = System.Drawing.Color.Transparent
    Me.Label6.Location = New System.Drawing.Point(7, 86)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(207, 24)
    Me.Label6.TabIndex = 228
    Me.Label6.Text = "Địa chỉ PublishService (*):"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.Color.Transparent
    Me.Label7.Location = New System.Drawing.Point(10, 116)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(204, 24)
    Me.Label7.TabIndex = 229
    Me.Label7.Text = "Địa chỉ PortalService (*):"
    Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtLinkPortalService
    '
    Me.txtLinkPortalService.Location = New System.Drawing.Point(220, 117)
    Me.txtLinkPortalService.Name = "txtLinkPortalService"
    Me.txtLinkPortalService.Size = New System.Drawing.Size(637, 22)
    Me.txtLinkPortalService.TabIndex = 226
    '
    'txtLinkPublishService
    '
    Me.txtLinkPublishService.Location = New System.Drawing.Point(220, 87)
    Me.txtLinkPublishService.Name = "txtLinkPublishService"
    Me.txtLinkPublishService.Size = New System.Drawing.Size(637, 22)
    Me.txtLinkPublishService.TabIndex = 227
    '
    'Label4
    '
    Me.Label4.BackColor = System.Drawing.Color.Transparent
    Me.Label4.Location = New System.Drawing.Point(74, 26)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(140, 24)
    Me.Label4.TabIndex = 223
    Me.Label4.Text = "Mẫu số (*):"
    Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label5
    '
    Me.Label5.BackColor = System.Drawing.Color.Transparent
    Me.Label5.Location = New System.Drawing.Point(86, 56)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(128, 24)
    Me.Label5.TabIndex = 225
    Me.Label5.Text = "Ký hiệu (*):"
    Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtSerialVNPT
    '
    Me.txtSerialVNPT.Location = New System.Drawing.Point(220, 57)
    Me.txtSerialVNPT.Name = "txtSerialVNPT"
    Me.txtSerialVNPT.Size = New System.Drawing.Size(637, 22)
    Me.txtSerialVNPT.TabIndex = 222
    '
    'txtPatternVNPT
    '
    Me.txtPatternVNPT.Location = New System.Drawing.Point(220, 27)
    Me.txtPatternVNPT.Name = "txtPatternVNPT"
    Me.txtPatternVNPT.Size = New System.Drawing.Size(637, 22)
    Me.txtPatternVNPT.TabIndex = 222
    '
    'GroupBox4
    '
    Me.GroupBox4.Controls.Add(Me.LinkLabel1)
    Me.GroupBox4.Controls.Add(Me.Label10)
    Me.GroupBox4.Controls.Add(Me.txtEmailPass)
    Me.GroupBox4.Controls.Add(Me.Label8)
    Me.GroupBox4.Controls.Add(Me.Label9)
    Me.GroupBox4.Controls.Add(Me.txtEmail)
    Me.GroupBox4.Location = New System.Drawing.Point(12, 427)
    Me.GroupBox4.Name = "GroupBox4"
    Me.GroupBox4.Size = New System.Drawing.Size(886, 109)
    Me.GroupBox4.TabIndex = 225
    Me.GroupBox4.TabStop = False
    Me.GroupBox4.Text = "Thông tin email gửi hóa đơn"
    '
    'LinkLabel1
    '
    Me.LinkLabel1.AutoSize = True
    Me.LinkLabel1.Location = New System.Drawing.Point(569, 66)
    Me.LinkLabel1.Name = "LinkLabel1"
    Me.LinkLabel1.Size = New System.Drawing.Size(299, 17)
    Me.LinkLabel1.TabIndex = 228
    Me.LinkLabel1.TabStop = True
    Me.LinkLabel1.Text = "https://myaccount.google.com/lesssecureapps"
    '
    'Label10
    '
    Me.Label10.BackColor = System.Drawing.Color.Transparent
    Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Red
    Me.Label10.Location = New System.Drawing.Point(10, 59)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(555, 31)
    Me.Label10.TabIndex = 226
    Me.Label10.Text = "Để có thể gửi email, bạn cần bật quyền truy cập của ứng dụng kém an toàn tại đây ("& _
        "*):"
    Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtEmailPass
    '
    Me.txtEmailPass.Location = New System.Drawing.Point(544, 26)
    Me.txtEmailPass.Name = "txtEmailPass"
    Me.txtEmailPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.txtEmailPass.Size = New System.Drawing.Size(313, 22)
    Me.txtEmailPass.TabIndex = 224
    '
    'Label8
    '
    Me.Label8.BackColor = System.Drawing.Color.Transparent
    Me.Label8.Location = New System.Drawing.Point(6, 25)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(96, 24)
    Me.Label8.TabIndex = 223
    Me.Label8.Text = "Địa chỉ email:"
    Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.Color.Transparent
    Me.Label9.Location = New System.Drawing.Point(446, 25)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(92, 24)
    Me.Label9.TabIndex = 225
    Me.Label9.Text = "Mật khẩu:"
    Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtEmail
    '
    Me.txtEmail.Location = New System.Drawing.Point(108, 26)
    Me.txtEmail.Name = "txtEmail"
    Me.txtEmail.Size = New System.Drawing.Size(289, 22)
    Me.txtEmail.TabIndex = 222
    '
    'Label12
    '
    Me.Label12.BackColor = System.Drawing.Color.Transparent
    Me.Label12.Location = New System.Drawing.Point(0, 144)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(214, 24)
    Me.Label12.TabIndex = 231
    Me.Label12.Text = "Địa chỉ BusinessService (*):"
    Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
    '
    'txtLinkBusinessService
    '
    Me.txtLinkBusinessService.Location = New System.Drawing.Point(220, 145)
    Me.txtLinkBusinessService.Name = "txtLinkBusinessService"
    Me.txtLinkBusinessService.Size = New System.Drawing.Size(637, 22)
    Me.txtLinkBusinessService.TabIndex = 230
    '
    'frmCapNhatThongTinHoaDon
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(910, 548)
    Me.Controls.Add(Me.GroupBox4)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Controls.Add(Me.ToolStrip)
    Me.Name = "frmCapNhatThongTinHoaDon"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Cập nhật thông tin hóa đơn điện tử"
    Me.ToolStrip.ResumeLayout(False)
    Me.ToolStrip.PerformLayout()
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    Me.GroupBox4.ResumeLayout(False)
    Me.GroupBox4.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
  Friend WithEvents cmdLuuNguoidung As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
  Friend WithEvents txtMat_khau_hoa_don As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txtTen_dang_nhap_hoa_don As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents txtMat_khau_service_hoa_don As System.Windows.Forms.TextBox
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents txtTen_dang_nhap_service_hoa_don As System.Windows.Forms.TextBox
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents txtLinkPortalService As System.Windows.Forms.TextBox
  Friend WithEvents txtLinkPublishService As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents txtSerialVNPT As System.Windows.Forms.TextBox
  Friend WithEvents txtPatternVNPT As System.Windows.Forms.TextBox
  Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
  Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents txtEmailPass As System.Windows.Forms.TextBox
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txtEmail As System.Windows.Forms.TextBox
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents txtLinkBusinessService As System.Windows.Forms.TextBox
End Class
