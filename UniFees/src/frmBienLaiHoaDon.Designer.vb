<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBienLaiHoaDon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBienLaiHoaDon))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton()
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ky_hieu_mau_bien_lai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ky_hieu_bien_lai = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_ton_tu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_ton_den = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_phat_hanh_tu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_phat_hanh_den = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_xoa_bo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoa_don_xoa_bo_so = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_hoa_don_mat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoa_don_mat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbNam = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdAdd, Me.cmdDelete, Me.cmdPrint, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdSave
        '
        Me.cmdSave.Image = My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = My.Resources.Resources.Add
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = My.Resources.Resources.Remove
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdPrint
        '
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'grdViewBienLai
        '
        Me.grdViewBienLai.AllowUserToAddRows = False
        Me.grdViewBienLai.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewBienLai, "grdViewBienLai")
        Me.grdViewBienLai.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewBienLai.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.DataGridViewTextBoxColumn4, Me.Ky_hieu_mau_bien_lai, Me.Ky_hieu_bien_lai, Me.So_hoa_don_ton_tu, Me.So_hoa_don_ton_den, Me.So_hoa_don_phat_hanh_tu, Me.So_hoa_don_phat_hanh_den, Me.So_hoa_don_xoa_bo, Me.Hoa_don_xoa_bo_so, Me.So_hoa_don_mat, Me.Hoa_don_mat})
        Me.grdViewBienLai.Name = "grdViewBienLai"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdViewBienLai.RowHeadersVisible = False
        '
        'STT
        '
        Me.STT.DataPropertyName = "STT"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.STT, "STT")
        Me.STT.Name = "STT"
        Me.STT.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Ten_loai_bien_lai"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'Ky_hieu_mau_bien_lai
        '
        Me.Ky_hieu_mau_bien_lai.DataPropertyName = "Ky_hieu_mau_bien_lai"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ky_hieu_mau_bien_lai.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.Ky_hieu_mau_bien_lai, "Ky_hieu_mau_bien_lai")
        Me.Ky_hieu_mau_bien_lai.Name = "Ky_hieu_mau_bien_lai"
        '
        'Ky_hieu_bien_lai
        '
        Me.Ky_hieu_bien_lai.DataPropertyName = "Ky_hieu_bien_lai"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ky_hieu_bien_lai.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Ky_hieu_bien_lai, "Ky_hieu_bien_lai")
        Me.Ky_hieu_bien_lai.Name = "Ky_hieu_bien_lai"
        '
        'So_hoa_don_ton_tu
        '
        Me.So_hoa_don_ton_tu.DataPropertyName = "So_hoa_don_ton_tu"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle17.Format = "N0"
        Me.So_hoa_don_ton_tu.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.So_hoa_don_ton_tu, "So_hoa_don_ton_tu")
        Me.So_hoa_don_ton_tu.Name = "So_hoa_don_ton_tu"
        '
        'So_hoa_don_ton_den
        '
        Me.So_hoa_don_ton_den.DataPropertyName = "So_hoa_don_ton_den"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle18.Format = "N0"
        Me.So_hoa_don_ton_den.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.So_hoa_don_ton_den, "So_hoa_don_ton_den")
        Me.So_hoa_don_ton_den.Name = "So_hoa_don_ton_den"
        '
        'So_hoa_don_phat_hanh_tu
        '
        Me.So_hoa_don_phat_hanh_tu.DataPropertyName = "So_hoa_don_phat_hanh_tu"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle19.Format = "N0"
        Me.So_hoa_don_phat_hanh_tu.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.So_hoa_don_phat_hanh_tu, "So_hoa_don_phat_hanh_tu")
        Me.So_hoa_don_phat_hanh_tu.Name = "So_hoa_don_phat_hanh_tu"
        '
        'So_hoa_don_phat_hanh_den
        '
        Me.So_hoa_don_phat_hanh_den.DataPropertyName = "So_hoa_don_phat_hanh_den"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle20.Format = "N0"
        Me.So_hoa_don_phat_hanh_den.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.So_hoa_don_phat_hanh_den, "So_hoa_don_phat_hanh_den")
        Me.So_hoa_don_phat_hanh_den.Name = "So_hoa_don_phat_hanh_den"
        '
        'So_hoa_don_xoa_bo
        '
        Me.So_hoa_don_xoa_bo.DataPropertyName = "So_hoa_don_xoa_bo"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.Format = "N0"
        Me.So_hoa_don_xoa_bo.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.So_hoa_don_xoa_bo, "So_hoa_don_xoa_bo")
        Me.So_hoa_don_xoa_bo.Name = "So_hoa_don_xoa_bo"
        '
        'Hoa_don_xoa_bo_so
        '
        Me.Hoa_don_xoa_bo_so.DataPropertyName = "Hoa_don_xoa_bo_so"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Hoa_don_xoa_bo_so.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.Hoa_don_xoa_bo_so, "Hoa_don_xoa_bo_so")
        Me.Hoa_don_xoa_bo_so.Name = "Hoa_don_xoa_bo_so"
        '
        'So_hoa_don_mat
        '
        Me.So_hoa_don_mat.DataPropertyName = "So_hoa_don_mat"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N0"
        Me.So_hoa_don_mat.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.So_hoa_don_mat, "So_hoa_don_mat")
        Me.So_hoa_don_mat.Name = "So_hoa_don_mat"
        '
        'Hoa_don_mat
        '
        Me.Hoa_don_mat.DataPropertyName = "Hoa_don_mat"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Hoa_don_mat.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Hoa_don_mat, "Hoa_don_mat")
        Me.Hoa_don_mat.Name = "Hoa_don_mat"
        '
        'cmbNam
        '
        Me.cmbNam.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNam, "cmbNam")
        Me.cmbNam.Name = "cmbNam"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'frmBienLaiHoaDon
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbNam)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.grdViewBienLai)
        Me.Controls.Add(Me.ToolStrip)
        Me.Name = "frmBienLaiHoaDon"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdViewBienLai As System.Windows.Forms.DataGridView
    Friend WithEvents cmbNam As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ky_hieu_mau_bien_lai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ky_hieu_bien_lai As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_ton_tu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_ton_den As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_phat_hanh_tu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_phat_hanh_den As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_xoa_bo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoa_don_xoa_bo_so As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_hoa_don_mat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoa_don_mat As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
