<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapNhatThongTinHoaDonViettel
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
        Me.cmdLuuNguoidung = New System.Windows.Forms.ToolStripButton()
        Me.cmdCheckLogin = New System.Windows.Forms.ToolStripButton()
        Me.cmdTestCreateInvoice = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPassWord = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txttemplateCode = New System.Windows.Forms.TextBox()
        Me.txtLinkAPI = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtinvoiceSeries = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtsellerBankAccount = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtsellerBankName = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtsellerEmail = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtsellerAddressLine = New System.Windows.Forms.TextBox()
        Me.txtsellerTaxCode = New System.Windows.Forms.TextBox()
        Me.txtsellerLegalName = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtsellerPhoneNumber = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSupplier = New System.Windows.Forms.ComboBox()
        Me.ToolStrip.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        Me.ToolStrip.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.ToolStrip.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLuuNguoidung, Me.cmdCheckLogin, Me.cmdTestCreateInvoice, Me.cmdClose})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip.Size = New System.Drawing.Size(796, 25)
        Me.ToolStrip.TabIndex = 71
        Me.ToolStrip.Text = "ToolStrip1"
        '
        'cmdLuuNguoidung
        '
        Me.cmdLuuNguoidung.Image = My.Resources.Resources.Save
        Me.cmdLuuNguoidung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLuuNguoidung.Name = "cmdLuuNguoidung"
        Me.cmdLuuNguoidung.Size = New System.Drawing.Size(111, 22)
        Me.cmdLuuNguoidung.Text = "Lưu thông tin"
        '
        'cmdCheckLogin
        '
        Me.cmdCheckLogin.Image = My.Resources.Resources.key_yellow
        Me.cmdCheckLogin.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdCheckLogin.Name = "cmdCheckLogin"
        Me.cmdCheckLogin.Size = New System.Drawing.Size(155, 22)
        Me.cmdCheckLogin.Text = "Kiểm thử đăng nhập"
        '
        'cmdTestCreateInvoice
        '
        Me.cmdTestCreateInvoice.Image = My.Resources.Resources.checkmark
        Me.cmdTestCreateInvoice.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdTestCreateInvoice.Name = "cmdTestCreateInvoice"
        Me.cmdTestCreateInvoice.Size = New System.Drawing.Size(164, 22)
        Me.cmdTestCreateInvoice.Text = "Kiểm thử tạo hóa đơn"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        Me.cmdClose.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(64, 22)
        Me.cmdClose.Text = "Thoát"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtPassWord)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtUserName)
        Me.GroupBox2.Controls.Add(Me.txttemplateCode)
        Me.GroupBox2.Controls.Add(Me.txtLinkAPI)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtinvoiceSeries)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 66)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(775, 157)
        Me.GroupBox2.TabIndex = 223
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Thiết lập thông tin tích hợp hóa đơn điện tử do đối tác cung cấp"
        '
        'txtPassWord
        '
        Me.txtPassWord.Location = New System.Drawing.Point(583, 66)
        Me.txtPassWord.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPassWord.Name = "txtPassWord"
        Me.txtPassWord.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassWord.Size = New System.Drawing.Size(167, 23)
        Me.txtPassWord.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(79, 66)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 23)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "Tài khoản (*):"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(6, 39)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 23)
        Me.Label6.TabIndex = 228
        Me.Label6.Text = "Địa chỉ Link API (*):"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(472, 66)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 23)
        Me.Label2.TabIndex = 225
        Me.Label2.Text = "Mật khẩu (*):"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(191, 66)
        Me.txtUserName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(211, 23)
        Me.txtUserName.TabIndex = 1
        '
        'txttemplateCode
        '
        Me.txttemplateCode.Location = New System.Drawing.Point(191, 93)
        Me.txttemplateCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txttemplateCode.Name = "txttemplateCode"
        Me.txttemplateCode.Size = New System.Drawing.Size(558, 23)
        Me.txttemplateCode.TabIndex = 3
        '
        'txtLinkAPI
        '
        Me.txtLinkAPI.Location = New System.Drawing.Point(191, 39)
        Me.txtLinkAPI.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLinkAPI.Name = "txtLinkAPI"
        Me.txtLinkAPI.Size = New System.Drawing.Size(558, 23)
        Me.txtLinkAPI.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(9, 93)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(178, 23)
        Me.Label4.TabIndex = 223
        Me.Label4.Text = "Mẫu hóa đơn số(*):"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(27, 120)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 23)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Ký hiệu hóa đơn (*):"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtinvoiceSeries
        '
        Me.txtinvoiceSeries.Location = New System.Drawing.Point(191, 120)
        Me.txtinvoiceSeries.Margin = New System.Windows.Forms.Padding(2)
        Me.txtinvoiceSeries.Name = "txtinvoiceSeries"
        Me.txtinvoiceSeries.Size = New System.Drawing.Size(558, 23)
        Me.txtinvoiceSeries.TabIndex = 4
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtsellerBankAccount)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtsellerBankName)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtsellerEmail)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtsellerAddressLine)
        Me.GroupBox1.Controls.Add(Me.txtsellerTaxCode)
        Me.GroupBox1.Controls.Add(Me.txtsellerLegalName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.txtsellerPhoneNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 240)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(775, 238)
        Me.GroupBox1.TabIndex = 224
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Thiết lập thông tin đơn vị phát hành hóa đơn do Nhà trường cung cấp"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(32, 201)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(156, 23)
        Me.Label12.TabIndex = 234
        Me.Label12.Text = "Tài khoản ngân hàng:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsellerBankAccount
        '
        Me.txtsellerBankAccount.Location = New System.Drawing.Point(191, 201)
        Me.txtsellerBankAccount.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerBankAccount.Name = "txtsellerBankAccount"
        Me.txtsellerBankAccount.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerBankAccount.TabIndex = 6
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(76, 174)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 23)
        Me.Label11.TabIndex = 232
        Me.Label11.Text = "Tên ngân hàng:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsellerBankName
        '
        Me.txtsellerBankName.Location = New System.Drawing.Point(191, 174)
        Me.txtsellerBankName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerBankName.Name = "txtsellerBankName"
        Me.txtsellerBankName.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerBankName.TabIndex = 5
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(76, 147)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(112, 23)
        Me.Label8.TabIndex = 230
        Me.Label8.Text = "Email:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsellerEmail
        '
        Me.txtsellerEmail.Location = New System.Drawing.Point(191, 147)
        Me.txtsellerEmail.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerEmail.Name = "txtsellerEmail"
        Me.txtsellerEmail.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerEmail.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(79, 66)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 23)
        Me.Label3.TabIndex = 223
        Me.Label3.Text = "Địa chỉ (*):"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 39)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 23)
        Me.Label7.TabIndex = 228
        Me.Label7.Text = "Tên trường (*):"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsellerAddressLine
        '
        Me.txtsellerAddressLine.Location = New System.Drawing.Point(191, 66)
        Me.txtsellerAddressLine.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerAddressLine.Name = "txtsellerAddressLine"
        Me.txtsellerAddressLine.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerAddressLine.TabIndex = 1
        '
        'txtsellerTaxCode
        '
        Me.txtsellerTaxCode.Location = New System.Drawing.Point(191, 93)
        Me.txtsellerTaxCode.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerTaxCode.Name = "txtsellerTaxCode"
        Me.txtsellerTaxCode.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerTaxCode.TabIndex = 2
        '
        'txtsellerLegalName
        '
        Me.txtsellerLegalName.Location = New System.Drawing.Point(191, 39)
        Me.txtsellerLegalName.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerLegalName.Name = "txtsellerLegalName"
        Me.txtsellerLegalName.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerLegalName.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(65, 93)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 23)
        Me.Label9.TabIndex = 223
        Me.Label9.Text = "Mã số thuế (*):"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(76, 120)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(112, 23)
        Me.Label10.TabIndex = 225
        Me.Label10.Text = "Số điện thoại:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtsellerPhoneNumber
        '
        Me.txtsellerPhoneNumber.Location = New System.Drawing.Point(191, 120)
        Me.txtsellerPhoneNumber.Margin = New System.Windows.Forms.Padding(2)
        Me.txtsellerPhoneNumber.Name = "txtsellerPhoneNumber"
        Me.txtsellerPhoneNumber.Size = New System.Drawing.Size(558, 23)
        Me.txtsellerPhoneNumber.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(22, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(173, 23)
        Me.Label13.TabIndex = 226
        Me.Label13.Text = "Đơn vị cung cấp hóa đơn:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbSupplier
        '
        Me.cmbSupplier.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSupplier.Items.AddRange(New Object() {"Viettel", "BKAV"})
        Me.cmbSupplier.Location = New System.Drawing.Point(201, 29)
        Me.cmbSupplier.MaxDropDownItems = 5
        Me.cmbSupplier.Name = "cmbSupplier"
        Me.cmbSupplier.Size = New System.Drawing.Size(211, 24)
        Me.cmbSupplier.TabIndex = 225
        '
        'frmCapNhatThongTinHoaDonViettel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 493)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbSupplier)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ToolStrip)
        Me.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "frmCapNhatThongTinHoaDonViettel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cập nhật thông tin hóa đơn điện tử"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdLuuNguoidung As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassWord As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLinkAPI As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtinvoiceSeries As System.Windows.Forms.TextBox
    Friend WithEvents txttemplateCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtsellerAddressLine As System.Windows.Forms.TextBox
    Friend WithEvents txtsellerTaxCode As System.Windows.Forms.TextBox
    Friend WithEvents txtsellerLegalName As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtsellerPhoneNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtsellerBankAccount As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtsellerBankName As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtsellerEmail As System.Windows.Forms.TextBox
    Friend WithEvents cmdCheckLogin As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdTestCreateInvoice As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSupplier As System.Windows.Forms.ComboBox
End Class
