<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMLoaiThuChi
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDMLoaiThuChi))
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdSyn = New System.Windows.Forms.ToolStripButton()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdCancel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.txtSo_tien = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.grdViewLoaiThuChi = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_phi = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Kinh_phi_dao_tao = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Hoc_lai = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txtTen_thu_chi = New System.Windows.Forms.TextBox()
        Me.chkHoc_phi = New System.Windows.Forms.CheckBox()
        Me.chkThi_lai = New System.Windows.Forms.CheckBox()
        Me.optThu = New System.Windows.Forms.RadioButton()
        Me.optChi = New System.Windows.Forms.RadioButton()
        Me.chkHoc_lai = New System.Windows.Forms.CheckBox()
        Me.chkKinh_phi_dao_tao = New System.Windows.Forms.CheckBox()
        Me.ToolStrip.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdViewLoaiThuChi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAdd, Me.cmdEdit, Me.cmdDelete, Me.cmdSyn, Me.cmdSave, Me.cmdCancel, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = My.Resources.Resources.Add
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = My.Resources.Resources.Edit
        resources.ApplyResources(Me.cmdEdit, "cmdEdit")
        Me.cmdEdit.Name = "cmdEdit"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = My.Resources.Resources.Remove
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdSyn
        '
        Me.cmdSyn.Image = My.Resources.Resources.RaTruong
        resources.ApplyResources(Me.cmdSyn, "cmdSyn")
        Me.cmdSyn.Name = "cmdSyn"
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdCancel
        '
        Me.cmdCancel.Image = My.Resources.Resources.Cancel
        resources.ApplyResources(Me.cmdCancel, "cmdCancel")
        Me.cmdCancel.Name = "cmdCancel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'txtSo_tien
        '
        Me.txtSo_tien.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtSo_tien, "txtSo_tien")
        Me.txtSo_tien.Name = "txtSo_tien"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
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
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewLoaiThuChi.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grdViewLoaiThuChi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.DataGridViewTextBoxColumn4, Me.Hoc_phi, Me.Kinh_phi_dao_tao, Me.Hoc_lai, Me.So_tien, Me.DataGridViewTextBoxColumn5})
        Me.grdViewLoaiThuChi.Name = "grdViewLoaiThuChi"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewLoaiThuChi.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        '
        'STT
        '
        Me.STT.DataPropertyName = "STT"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.STT, "STT")
        Me.STT.Name = "STT"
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
        'txtTen_thu_chi
        '
        Me.txtTen_thu_chi.BackColor = System.Drawing.Color.White
        resources.ApplyResources(Me.txtTen_thu_chi, "txtTen_thu_chi")
        Me.txtTen_thu_chi.Name = "txtTen_thu_chi"
        '
        'chkHoc_phi
        '
        resources.ApplyResources(Me.chkHoc_phi, "chkHoc_phi")
        Me.chkHoc_phi.BackColor = System.Drawing.Color.Transparent
        Me.chkHoc_phi.Name = "chkHoc_phi"
        Me.chkHoc_phi.UseVisualStyleBackColor = False
        '
        'chkThi_lai
        '
        resources.ApplyResources(Me.chkThi_lai, "chkThi_lai")
        Me.chkThi_lai.BackColor = System.Drawing.Color.Transparent
        Me.chkThi_lai.Name = "chkThi_lai"
        Me.chkThi_lai.UseVisualStyleBackColor = False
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
        'chkHoc_lai
        '
        resources.ApplyResources(Me.chkHoc_lai, "chkHoc_lai")
        Me.chkHoc_lai.BackColor = System.Drawing.Color.Transparent
        Me.chkHoc_lai.Name = "chkHoc_lai"
        Me.chkHoc_lai.UseVisualStyleBackColor = False
        '
        'chkKinh_phi_dao_tao
        '
        resources.ApplyResources(Me.chkKinh_phi_dao_tao, "chkKinh_phi_dao_tao")
        Me.chkKinh_phi_dao_tao.BackColor = System.Drawing.Color.Transparent
        Me.chkKinh_phi_dao_tao.Name = "chkKinh_phi_dao_tao"
        Me.chkKinh_phi_dao_tao.UseVisualStyleBackColor = False
        '
        'frmDMLoaiThuChi
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.chkThi_lai)
        Me.Controls.Add(Me.grdViewLoaiThuChi)
        Me.Controls.Add(Me.chkKinh_phi_dao_tao)
        Me.Controls.Add(Me.chkHoc_lai)
        Me.Controls.Add(Me.optChi)
        Me.Controls.Add(Me.optThu)
        Me.Controls.Add(Me.chkHoc_phi)
        Me.Controls.Add(Me.txtTen_thu_chi)
        Me.Controls.Add(Me.txtSo_tien)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmDMLoaiThuChi"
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
    Friend WithEvents txtSo_tien As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents grdViewLoaiThuChi As System.Windows.Forms.DataGridView
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtTen_thu_chi As System.Windows.Forms.TextBox
    Friend WithEvents chkHoc_phi As System.Windows.Forms.CheckBox
    Friend WithEvents optChi As System.Windows.Forms.RadioButton
    Friend WithEvents optThu As System.Windows.Forms.RadioButton
    Friend WithEvents chkThi_lai As System.Windows.Forms.CheckBox
    Friend WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkHoc_lai As System.Windows.Forms.CheckBox
    Friend WithEvents cmdCancel As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkKinh_phi_dao_tao As System.Windows.Forms.CheckBox
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_phi As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Kinh_phi_dao_tao As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Hoc_lai As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents cmdSyn As System.Windows.Forms.ToolStripButton
End Class
