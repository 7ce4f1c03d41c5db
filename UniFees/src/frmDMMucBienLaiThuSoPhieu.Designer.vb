<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMMucBienLaiThuSoPhieu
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDMMucBienLaiThuSoPhieu))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdSave = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdViewSoPhieu = New System.Windows.Forms.DataGridView
        Me.Ten_loai_thu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_phieu_bat_dau = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.radTruc_thu = New System.Windows.Forms.RadioButton
        Me.radGian_thu = New System.Windows.Forms.RadioButton
        Me.ToolStrip.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewSoPhieu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'grdViewSoPhieu
        '
        Me.grdViewSoPhieu.AllowUserToAddRows = False
        Me.grdViewSoPhieu.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewSoPhieu, "grdViewSoPhieu")
        Me.grdViewSoPhieu.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewSoPhieu.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ten_loai_thu, Me.So_phieu_header, Me.So_phieu_bat_dau})
        Me.grdViewSoPhieu.Name = "grdViewSoPhieu"
        '
        'Ten_loai_thu
        '
        Me.Ten_loai_thu.DataPropertyName = "Ten_loai_thu"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ten_loai_thu.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.Ten_loai_thu, "Ten_loai_thu")
        Me.Ten_loai_thu.Name = "Ten_loai_thu"
        Me.Ten_loai_thu.ReadOnly = True
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        resources.ApplyResources(Me.So_phieu_header, "So_phieu_header")
        Me.So_phieu_header.Name = "So_phieu_header"
        '
        'So_phieu_bat_dau
        '
        Me.So_phieu_bat_dau.DataPropertyName = "So_phieu_bat_dau"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_bat_dau.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.So_phieu_bat_dau, "So_phieu_bat_dau")
        Me.So_phieu_bat_dau.Name = "So_phieu_bat_dau"
        Me.So_phieu_bat_dau.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.So_phieu_bat_dau.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'radTruc_thu
        '
        resources.ApplyResources(Me.radTruc_thu, "radTruc_thu")
        Me.radTruc_thu.BackColor = System.Drawing.Color.Transparent
        Me.radTruc_thu.Checked = True
        Me.radTruc_thu.Name = "radTruc_thu"
        Me.radTruc_thu.TabStop = True
        Me.radTruc_thu.UseVisualStyleBackColor = False
        '
        'radGian_thu
        '
        resources.ApplyResources(Me.radGian_thu, "radGian_thu")
        Me.radGian_thu.BackColor = System.Drawing.Color.Transparent
        Me.radGian_thu.Name = "radGian_thu"
        Me.radGian_thu.UseVisualStyleBackColor = False
        '
        'frmDMMucBienLaiThuSoPhieu
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.radGian_thu)
        Me.Controls.Add(Me.radTruc_thu)
        Me.Controls.Add(Me.grdViewSoPhieu)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmDMMucBienLaiThuSoPhieu"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewSoPhieu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdViewSoPhieu As System.Windows.Forms.DataGridView
    Friend WithEvents Ten_loai_thu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu_header As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_phieu_bat_dau As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents radGian_thu As System.Windows.Forms.RadioButton
    Friend WithEvents radTruc_thu As System.Windows.Forms.RadioButton
End Class
