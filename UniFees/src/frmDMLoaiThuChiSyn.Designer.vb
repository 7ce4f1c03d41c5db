<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMLoaiThuChiSyn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDMLoaiThuChiSyn))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.cmdSave = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdViewLoaiThuChi = New System.Windows.Forms.DataGridView
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Hoc_phi = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Kinh_phi_dao_tao = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Hoc_lai = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.So_tien = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.optThu = New System.Windows.Forms.RadioButton
        Me.optChi = New System.Windows.Forms.RadioButton
        Me.cmbKhoanThu = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolStrip.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewLoaiThuChi, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'grdViewLoaiThuChi
        '
        Me.grdViewLoaiThuChi.AllowUserToAddRows = False
        Me.grdViewLoaiThuChi.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewLoaiThuChi, "grdViewLoaiThuChi")
        Me.grdViewLoaiThuChi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewLoaiThuChi.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewLoaiThuChi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewLoaiThuChi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.DataGridViewTextBoxColumn4, Me.Hoc_phi, Me.Kinh_phi_dao_tao, Me.Hoc_lai, Me.So_tien, Me.DataGridViewTextBoxColumn5})
        Me.grdViewLoaiThuChi.Name = "grdViewLoaiThuChi"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewLoaiThuChi.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
        '
        'Chon
        '
        Me.Chon.DataPropertyName = "Chon"
        resources.ApplyResources(Me.Chon, "Chon")
        Me.Chon.Name = "Chon"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ten_thu_chi"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'Hoc_phi
        '
        Me.Hoc_phi.DataPropertyName = "Hoc_phi"
        Me.Hoc_phi.FalseValue = "false"
        resources.ApplyResources(Me.Hoc_phi, "Hoc_phi")
        Me.Hoc_phi.Name = "Hoc_phi"
        Me.Hoc_phi.ReadOnly = True
        Me.Hoc_phi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Hoc_phi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Hoc_phi.TrueValue = "True"
        '
        'Kinh_phi_dao_tao
        '
        Me.Kinh_phi_dao_tao.DataPropertyName = "Kinh_phi_DT"
        resources.ApplyResources(Me.Kinh_phi_dao_tao, "Kinh_phi_dao_tao")
        Me.Kinh_phi_dao_tao.Name = "Kinh_phi_dao_tao"
        Me.Kinh_phi_dao_tao.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Kinh_phi_dao_tao.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Hoc_lai
        '
        Me.Hoc_lai.DataPropertyName = "Hoc_lai"
        Me.Hoc_lai.FalseValue = "false"
        resources.ApplyResources(Me.Hoc_lai, "Hoc_lai")
        Me.Hoc_lai.Name = "Hoc_lai"
        Me.Hoc_lai.ReadOnly = True
        Me.Hoc_lai.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Hoc_lai.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Hoc_lai.TrueValue = "True"
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "Thi_lai"
        Me.So_tien.FalseValue = "false"
        resources.ApplyResources(Me.So_tien, "So_tien")
        Me.So_tien.Name = "So_tien"
        Me.So_tien.ReadOnly = True
        Me.So_tien.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.So_tien.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.So_tien.TrueValue = "True"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "So_tien"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'optThu
        '
        Me.optThu.BackColor = System.Drawing.Color.Transparent
        Me.optThu.Checked = True
        resources.ApplyResources(Me.optThu, "optThu")
        Me.optThu.Name = "optThu"
        Me.optThu.TabStop = True
        Me.optThu.UseVisualStyleBackColor = False
        '
        'optChi
        '
        Me.optChi.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.optChi, "optChi")
        Me.optChi.Name = "optChi"
        Me.optChi.UseVisualStyleBackColor = False
        '
        'cmbKhoanThu
        '
        resources.ApplyResources(Me.cmbKhoanThu, "cmbKhoanThu")
        Me.cmbKhoanThu.FormattingEnabled = True
        Me.cmbKhoanThu.Name = "cmbKhoanThu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'frmDMLoaiThuChiSyn
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbKhoanThu)
        Me.Controls.Add(Me.grdViewLoaiThuChi)
        Me.Controls.Add(Me.optChi)
        Me.Controls.Add(Me.optThu)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmDMLoaiThuChiSyn"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdViewLoaiThuChi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdViewLoaiThuChi As System.Windows.Forms.DataGridView
    Friend WithEvents optChi As System.Windows.Forms.RadioButton
    Friend WithEvents optThu As System.Windows.Forms.RadioButton
    Friend WithEvents cmbKhoanThu As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_phi As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Kinh_phi_dao_tao As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Hoc_lai As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
