<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLapDanhSachKhoanThuTinChiMonDangKy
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLapDanhSachKhoanThuTinChiMonDangKy))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdDanhSachMonDangKy = New System.Windows.Forms.DataGridView()
        Me.Ky_hieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_mon = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_sinh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.He_so = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hoc_lai = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Chuyen_nganh2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ngoai_gio = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Khoa_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Khoa_hoc2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_doi_tuong_hoc_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_doi_tuong_hoc_phi_nganh2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        CType(Me.grdDanhSachMonDangKy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDanhSachMonDangKy
        '
        Me.grdDanhSachMonDangKy.AllowUserToAddRows = False
        Me.grdDanhSachMonDangKy.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdDanhSachMonDangKy, "grdDanhSachMonDangKy")
        Me.grdDanhSachMonDangKy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDanhSachMonDangKy.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachMonDangKy.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdDanhSachMonDangKy.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ky_hieu, Me.Ten_mon, Me.Ngay_sinh, Me.He_so, Me.Hoc_lai, Me.Chuyen_nganh2, Me.Ngoai_gio, Me.Khoa_hoc, Me.Khoa_hoc2, Me.Ten_doi_tuong_hoc_phi, Me.Ten_doi_tuong_hoc_phi_nganh2})
        Me.grdDanhSachMonDangKy.Name = "grdDanhSachMonDangKy"
        Me.grdDanhSachMonDangKy.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(163, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdDanhSachMonDangKy.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        '
        'Ky_hieu
        '
        Me.Ky_hieu.DataPropertyName = "Ky_hieu"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ky_hieu.DefaultCellStyle = DataGridViewCellStyle2
        Me.Ky_hieu.Frozen = True
        resources.ApplyResources(Me.Ky_hieu, "Ky_hieu")
        Me.Ky_hieu.Name = "Ky_hieu"
        Me.Ky_hieu.ReadOnly = True
        '
        'Ten_mon
        '
        Me.Ten_mon.DataPropertyName = "Ten_mon"
        Me.Ten_mon.Frozen = True
        resources.ApplyResources(Me.Ten_mon, "Ten_mon")
        Me.Ten_mon.Name = "Ten_mon"
        Me.Ten_mon.ReadOnly = True
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.DataPropertyName = "So_tin_chi"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.Format = "N1"
        Me.Ngay_sinh.DefaultCellStyle = DataGridViewCellStyle3
        Me.Ngay_sinh.Frozen = True
        resources.ApplyResources(Me.Ngay_sinh, "Ngay_sinh")
        Me.Ngay_sinh.Name = "Ngay_sinh"
        Me.Ngay_sinh.ReadOnly = True
        '
        'He_so
        '
        Me.He_so.DataPropertyName = "He_so"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "N1"
        Me.He_so.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.He_so, "He_so")
        Me.He_so.Name = "He_so"
        '
        'Hoc_lai
        '
        Me.Hoc_lai.DataPropertyName = "Hoc_lai"
        resources.ApplyResources(Me.Hoc_lai, "Hoc_lai")
        Me.Hoc_lai.Name = "Hoc_lai"
        '
        'Chuyen_nganh2
        '
        Me.Chuyen_nganh2.DataPropertyName = "Chuyen_nganh2"
        resources.ApplyResources(Me.Chuyen_nganh2, "Chuyen_nganh2")
        Me.Chuyen_nganh2.Name = "Chuyen_nganh2"
        '
        'Ngoai_gio
        '
        Me.Ngoai_gio.DataPropertyName = "Ngoai_gio"
        resources.ApplyResources(Me.Ngoai_gio, "Ngoai_gio")
        Me.Ngoai_gio.Name = "Ngoai_gio"
        '
        'Khoa_hoc
        '
        Me.Khoa_hoc.DataPropertyName = "Khoa_hoc"
        resources.ApplyResources(Me.Khoa_hoc, "Khoa_hoc")
        Me.Khoa_hoc.Name = "Khoa_hoc"
        Me.Khoa_hoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Khoa_hoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Khoa_hoc2
        '
        Me.Khoa_hoc2.DataPropertyName = "Khoa_hoc2"
        resources.ApplyResources(Me.Khoa_hoc2, "Khoa_hoc2")
        Me.Khoa_hoc2.Name = "Khoa_hoc2"
        Me.Khoa_hoc2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Khoa_hoc2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Ten_doi_tuong_hoc_phi
        '
        Me.Ten_doi_tuong_hoc_phi.DataPropertyName = "Ten_doi_tuong_hoc_phi"
        resources.ApplyResources(Me.Ten_doi_tuong_hoc_phi, "Ten_doi_tuong_hoc_phi")
        Me.Ten_doi_tuong_hoc_phi.Name = "Ten_doi_tuong_hoc_phi"
        '
        'Ten_doi_tuong_hoc_phi_nganh2
        '
        Me.Ten_doi_tuong_hoc_phi_nganh2.DataPropertyName = "Ten_doi_tuong_hoc_phi_nganh2"
        resources.ApplyResources(Me.Ten_doi_tuong_hoc_phi_nganh2, "Ten_doi_tuong_hoc_phi_nganh2")
        Me.Ten_doi_tuong_hoc_phi_nganh2.Name = "Ten_doi_tuong_hoc_phi_nganh2"
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcel, "cmdExcel")
        Me.cmdExcel.Name = "cmdExcel"
        '
        'cmdClose
        '
        Me.cmdClose.Image = My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'frmLapDanhSachKhoanThuTinChiMonDangKy
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grdDanhSachMonDangKy)
        Me.Name = "frmLapDanhSachKhoanThuTinChiMonDangKy"
        CType(Me.grdDanhSachMonDangKy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdDanhSachMonDangKy As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents Ky_hieu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_mon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ngay_sinh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents He_so As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hoc_lai As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Chuyen_nganh2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ngoai_gio As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Khoa_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Khoa_hoc2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_doi_tuong_hoc_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_doi_tuong_hoc_phi_nganh2 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
