<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThietLapHienThiBaoCao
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
        Me.grdBaoCao = New System.Windows.Forms.DataGridView
        Me.colForm_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colItem_text = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHien_thi = New System.Windows.Forms.DataGridViewCheckBoxColumn
        CType(Me.grdBaoCao, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.colForm_name.DataPropertyName = "Form_name"
        Me.colForm_name.HeaderText = "Màn hình"
        Me.colForm_name.Name = "colForm_name"
        Me.colForm_name.ReadOnly = True
        Me.colForm_name.Width = 250
        Me.colItem_text.DataPropertyName = "Item_text"
        Me.colItem_text.HeaderText = "Báo cáo"
        Me.colItem_text.Name = "colItem_text"
        Me.colItem_text.ReadOnly = True
        Me.colItem_text.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colHien_thi.DataPropertyName = "Hien_thi"
        Me.colHien_thi.HeaderText = "Hiển thị"
        Me.colHien_thi.Name = "colHien_thi"
        Me.colHien_thi.Width = 70
        Me.grdBaoCao.AutoGenerateColumns = False
        Me.grdBaoCao.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colForm_name, Me.colItem_text, Me.colHien_thi})
        Me.grdBaoCao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdBaoCao.Name = "grdBaoCao"
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdBaoCao)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmThietLapHienThiBaoCao"
        Me.Text = "Thiết lập hiển thị báo cáo"
        CType(Me.grdBaoCao, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdBaoCao As System.Windows.Forms.DataGridView
    Friend WithEvents colForm_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colItem_text As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHien_thi As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
