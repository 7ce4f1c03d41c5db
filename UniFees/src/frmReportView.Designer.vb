<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportView
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton
        Me.cmdPrev = New System.Windows.Forms.ToolStripButton
        Me.labPage = New System.Windows.Forms.ToolStripLabel
        Me.cmdNext = New System.Windows.Forms.ToolStripButton
        Me.cmdZoom = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.ppvReport = New System.Windows.Forms.PrintPreviewControl
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrint, Me.cmdPrev, Me.labPage, Me.cmdNext, Me.cmdZoom, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.cmdPrint.Image = Global.UniFees.My.Resources.Resources.Print
        Me.cmdPrint.Name = "cmdPrint"
        Me.cmdPrint.Text = "In"
        Me.cmdPrev.Name = "cmdPrev"
        Me.cmdPrev.Text = "<"
        Me.labPage.Name = "labPage"
        Me.labPage.Text = ""
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Text = ">"
        Me.cmdZoom.CheckOnClick = True
        Me.cmdZoom.Name = "cmdZoom"
        Me.cmdZoom.Text = "Cả trang"
        Me.cmdClose.Image = Global.UniFees.My.Resources.Resources.Close
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Đóng"
        Me.ppvReport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ppvReport.Name = "ppvReport"
        Me.ppvReport.UseAntiAlias = True
        Me.ppvReport.Zoom = 1.0R
        Me.ClientSize = New System.Drawing.Size(900, 650)
        Me.Controls.Add(Me.ppvReport)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Name = "frmReportView"
        Me.Text = "Xem báo cáo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdPrev As System.Windows.Forms.ToolStripButton
    Friend WithEvents labPage As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdNext As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdZoom As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents ppvReport As System.Windows.Forms.PrintPreviewControl
End Class
