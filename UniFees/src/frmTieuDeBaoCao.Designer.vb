<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTieuDeBaoCao
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdSave = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.txtTieu_de_ten_bo = New System.Windows.Forms.TextBox
        Me.txtTieu_de_Ten_truong = New System.Windows.Forms.TextBox
        Me.txtTieu_de_noi_ky = New System.Windows.Forms.TextBox
        Me.txtTieu_de_chuc_danh1 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_chuc_danh2 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_chuc_danh3 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_chuc_danh4 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_nguoi_ky1 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_nguoi_ky2 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_nguoi_ky3 = New System.Windows.Forms.TextBox
        Me.txtTieu_de_nguoi_ky4 = New System.Windows.Forms.TextBox
        Me.chkDung_chung = New System.Windows.Forms.CheckBox
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.cmdSave.Image = Global.UniFees.My.Resources.Resources.Save
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "Lưu"
        Me.cmdClose.Image = Global.UniFees.My.Resources.Resources.Close
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Đóng"
        ' One labelled text box per line: the unit, school and place in one column, positions and signers in four.
        Dim labels() As String = {"Tên bộ / cơ quan chủ quản", "Tên trường", "Nơi ký"}
        Dim boxes() As System.Windows.Forms.TextBox = {Me.txtTieu_de_ten_bo, Me.txtTieu_de_Ten_truong, Me.txtTieu_de_noi_ky}
        Dim names() As String = {"txtTieu_de_ten_bo", "txtTieu_de_Ten_truong", "txtTieu_de_noi_ky"}
        For i As Integer = 0 To 2
            Dim lab As New System.Windows.Forms.Label With {.Text = labels(i), .Location = New System.Drawing.Point(12, 42 + i * 30), .Size = New System.Drawing.Size(170, 20)}
            Me.Controls.Add(lab)
            boxes(i).Location = New System.Drawing.Point(190, 40 + i * 30)
            boxes(i).Size = New System.Drawing.Size(560, 22)
            boxes(i).Name = names(i)
            Me.Controls.Add(boxes(i))
        Next
        Dim cd() As System.Windows.Forms.TextBox = {Me.txtTieu_de_chuc_danh1, Me.txtTieu_de_chuc_danh2, Me.txtTieu_de_chuc_danh3, Me.txtTieu_de_chuc_danh4}
        Dim nk() As System.Windows.Forms.TextBox = {Me.txtTieu_de_nguoi_ky1, Me.txtTieu_de_nguoi_ky2, Me.txtTieu_de_nguoi_ky3, Me.txtTieu_de_nguoi_ky4}
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Chức danh", .Location = New System.Drawing.Point(12, 142), .Size = New System.Drawing.Size(170, 20)})
        Me.Controls.Add(New System.Windows.Forms.Label With {.Text = "Người ký", .Location = New System.Drawing.Point(12, 172), .Size = New System.Drawing.Size(170, 20)})
        For i As Integer = 0 To 3
            cd(i).Location = New System.Drawing.Point(190 + i * 142, 140)
            cd(i).Size = New System.Drawing.Size(136, 22)
            cd(i).Name = "txtTieu_de_chuc_danh" & (i + 1)
            nk(i).Location = New System.Drawing.Point(190 + i * 142, 170)
            nk(i).Size = New System.Drawing.Size(136, 22)
            nk(i).Name = "txtTieu_de_nguoi_ky" & (i + 1)
            Me.Controls.Add(cd(i))
            Me.Controls.Add(nk(i))
        Next
        Me.chkDung_chung.Location = New System.Drawing.Point(190, 205)
        Me.chkDung_chung.Size = New System.Drawing.Size(400, 22)
        Me.chkDung_chung.Name = "chkDung_chung"
        Me.chkDung_chung.Text = "Dùng chung cho mọi người dùng của đơn vị"
        Me.ClientSize = New System.Drawing.Size(770, 240)
        Me.Controls.Add(Me.chkDung_chung)
        Me.Controls.Add(Me.ToolStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmTieuDeBaoCao"
        Me.Text = "Tiêu đề báo cáo"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTieu_de_ten_bo As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_Ten_truong As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_noi_ky As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_chuc_danh1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_chuc_danh2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_chuc_danh3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_chuc_danh4 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_nguoi_ky1 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_nguoi_ky2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_nguoi_ky3 As System.Windows.Forms.TextBox
    Friend WithEvents txtTieu_de_nguoi_ky4 As System.Windows.Forms.TextBox
    Friend WithEvents chkDung_chung As System.Windows.Forms.CheckBox
End Class
