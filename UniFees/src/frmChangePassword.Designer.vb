<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangePassword
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.lblUserName = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.lblPassWordOld = New System.Windows.Forms.Label
        Me.txtPassWordOld = New System.Windows.Forms.TextBox
        Me.lblPassWordNew = New System.Windows.Forms.Label
        Me.txtPassWordNew = New System.Windows.Forms.TextBox
        Me.lblPassWordConfirm = New System.Windows.Forms.Label
        Me.txtPassWordConfirm = New System.Windows.Forms.TextBox
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblUserName.Location = New System.Drawing.Point(20, 23)
        Me.lblUserName.Size = New System.Drawing.Size(140, 20)
        Me.lblUserName.Text = "Tên đăng nhập"
        Me.txtUserName.Location = New System.Drawing.Point(165, 20)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(190, 20)
        Me.txtUserName.TabIndex = 0
        Me.txtUserName.ReadOnly = True
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.txtUserName)
        Me.lblPassWordOld.Location = New System.Drawing.Point(20, 55)
        Me.lblPassWordOld.Size = New System.Drawing.Size(140, 20)
        Me.lblPassWordOld.Text = "Mật khẩu cũ"
        Me.txtPassWordOld.Location = New System.Drawing.Point(165, 52)
        Me.txtPassWordOld.Name = "txtPassWordOld"
        Me.txtPassWordOld.Size = New System.Drawing.Size(190, 20)
        Me.txtPassWordOld.TabIndex = 1
        Me.txtPassWordOld.UseSystemPasswordChar = True
        Me.Controls.Add(Me.lblPassWordOld)
        Me.Controls.Add(Me.txtPassWordOld)
        Me.lblPassWordNew.Location = New System.Drawing.Point(20, 87)
        Me.lblPassWordNew.Size = New System.Drawing.Size(140, 20)
        Me.lblPassWordNew.Text = "Mật khẩu mới"
        Me.txtPassWordNew.Location = New System.Drawing.Point(165, 84)
        Me.txtPassWordNew.Name = "txtPassWordNew"
        Me.txtPassWordNew.Size = New System.Drawing.Size(190, 20)
        Me.txtPassWordNew.TabIndex = 2
        Me.txtPassWordNew.UseSystemPasswordChar = True
        Me.Controls.Add(Me.lblPassWordNew)
        Me.Controls.Add(Me.txtPassWordNew)
        Me.lblPassWordConfirm.Location = New System.Drawing.Point(20, 119)
        Me.lblPassWordConfirm.Size = New System.Drawing.Size(140, 20)
        Me.lblPassWordConfirm.Text = "Nhập lại mật khẩu mới"
        Me.txtPassWordConfirm.Location = New System.Drawing.Point(165, 116)
        Me.txtPassWordConfirm.Name = "txtPassWordConfirm"
        Me.txtPassWordConfirm.Size = New System.Drawing.Size(190, 20)
        Me.txtPassWordConfirm.TabIndex = 3
        Me.txtPassWordConfirm.UseSystemPasswordChar = True
        Me.Controls.Add(Me.lblPassWordConfirm)
        Me.Controls.Add(Me.txtPassWordConfirm)
        Me.cmdSave.Location = New System.Drawing.Point(165, 152)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(90, 26)
        Me.cmdSave.TabIndex = 4
        Me.cmdSave.Text = "Đổi mật khẩu"
        Me.Controls.Add(Me.cmdSave)
        Me.cmdClose.Location = New System.Drawing.Point(265, 152)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(90, 26)
        Me.cmdClose.TabIndex = 5
        Me.cmdClose.Text = "Đóng"
        Me.Controls.Add(Me.cmdClose)
        Me.AcceptButton = Me.cmdSave
        Me.CancelButton = Me.cmdClose
        Me.ClientSize = New System.Drawing.Size(380, 195)
        Me.Name = "frmChangePassword"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Đổi mật khẩu"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblPassWordOld As System.Windows.Forms.Label
    Friend WithEvents txtPassWordOld As System.Windows.Forms.TextBox
    Friend WithEvents lblPassWordNew As System.Windows.Forms.Label
    Friend WithEvents txtPassWordNew As System.Windows.Forms.TextBox
    Friend WithEvents lblPassWordConfirm As System.Windows.Forms.Label
    Friend WithEvents txtPassWordConfirm As System.Windows.Forms.TextBox
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
End Class
