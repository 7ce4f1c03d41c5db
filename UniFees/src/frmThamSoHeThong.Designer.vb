<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmThamSoHeThong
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
        Me.grdThamSo = New System.Windows.Forms.DataGridView
        Me.colTen_tham_so = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colGia_tri = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMo_ta = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdThamSo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.colTen_tham_so.DataPropertyName = "Ten_tham_so"
        Me.colTen_tham_so.HeaderText = "Tham số"
        Me.colTen_tham_so.Name = "colTen_tham_so"
        Me.colTen_tham_so.ReadOnly = True
        Me.colTen_tham_so.Width = 220
        Me.colGia_tri.DataPropertyName = "Gia_tri"
        Me.colGia_tri.HeaderText = "Giá trị"
        Me.colGia_tri.Name = "colGia_tri"
        Me.colGia_tri.Width = 260
        Me.colMo_ta.DataPropertyName = "Mo_ta"
        Me.colMo_ta.HeaderText = "Mô tả"
        Me.colMo_ta.Name = "colMo_ta"
        Me.colMo_ta.ReadOnly = True
        Me.colMo_ta.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.grdThamSo.AutoGenerateColumns = False
        Me.grdThamSo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTen_tham_so, Me.colGia_tri, Me.colMo_ta})
        Me.grdThamSo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdThamSo.Name = "grdThamSo"
        Me.ClientSize = New System.Drawing.Size(800, 500)
        Me.Controls.Add(Me.grdThamSo)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmThamSoHeThong"
        Me.Text = "Tham số hệ thống"
        CType(Me.grdThamSo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdThamSo As System.Windows.Forms.DataGridView
    Friend WithEvents colTen_tham_so As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGia_tri As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMo_ta As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
