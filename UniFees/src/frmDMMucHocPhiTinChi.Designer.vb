<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDMMucHocPhiTinChi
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDMMucHocPhiTinChi))
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdCopy = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbID_he = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbDot = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.grdDonGiaTinChi = New System.Windows.Forms.DataGridView()
        Me.Ten_doi_tuong_hoc_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Khoa_hoc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nganh2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Hoc_lai = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ngoai_gio = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Mien_giam = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thuc_hanh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bu_kinh_phi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tinh_chat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbDoi_tuong_hoc_phi = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkNganh2 = New System.Windows.Forms.CheckBox()
        Me.chkHoc_lai = New System.Windows.Forms.CheckBox()
        Me.chkMien_giam = New System.Windows.Forms.CheckBox()
        Me.chkNgoai_gio = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtKhoa_hoc = New System.Windows.Forms.TextBox()
        Me.lblKhoa_hoc = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdDonGiaTinChi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdCopy, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdSave
        '
        Me.cmdSave.Image = Global.UniFees.My.Resources.Resources.Save
        resources.ApplyResources(Me.cmdSave, "cmdSave")
        Me.cmdSave.Name = "cmdSave"
        '
        'cmdCopy
        '
        Me.cmdCopy.Image = Global.UniFees.My.Resources.Resources.ChuyenLop
        resources.ApplyResources(Me.cmdCopy, "cmdCopy")
        Me.cmdCopy.Name = "cmdCopy"
        '
        'cmdClose
        '
        Me.cmdClose.Image = Global.UniFees.My.Resources.Resources.Close
        resources.ApplyResources(Me.cmdClose, "cmdClose")
        Me.cmdClose.Name = "cmdClose"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'cmbID_he
        '
        Me.cmbID_he.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbID_he, "cmbID_he")
        Me.cmbID_he.Name = "cmbID_he"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNam_hoc, "cmbNam_hoc")
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'cmbDot
        '
        Me.cmbDot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbDot, "cmbDot")
        Me.cmbDot.Items.AddRange(New Object() {resources.GetString("cmbDot.Items"), resources.GetString("cmbDot.Items1"), resources.GetString("cmbDot.Items2"), resources.GetString("cmbDot.Items3"), resources.GetString("cmbDot.Items4"), resources.GetString("cmbDot.Items5"), resources.GetString("cmbDot.Items6"), resources.GetString("cmbDot.Items7"), resources.GetString("cmbDot.Items8"), resources.GetString("cmbDot.Items9"), resources.GetString("cmbDot.Items10"), resources.GetString("cmbDot.Items11"), resources.GetString("cmbDot.Items12"), resources.GetString("cmbDot.Items13"), resources.GetString("cmbDot.Items14"), resources.GetString("cmbDot.Items15"), resources.GetString("cmbDot.Items16"), resources.GetString("cmbDot.Items17"), resources.GetString("cmbDot.Items18"), resources.GetString("cmbDot.Items19")})
        Me.cmbDot.Name = "cmbDot"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbHoc_ky, "cmbHoc_ky")
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        '
        'grdDonGiaTinChi
        '
        Me.grdDonGiaTinChi.AllowUserToAddRows = False
        Me.grdDonGiaTinChi.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdDonGiaTinChi, "grdDonGiaTinChi")
        Me.grdDonGiaTinChi.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdDonGiaTinChi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ten_doi_tuong_hoc_phi, Me.Khoa_hoc, Me.Nganh2, Me.Hoc_lai, Me.Ngoai_gio, Me.Mien_giam, Me.So_tien, Me.So_tien_thuc_hanh, Me.Bu_kinh_phi, Me.Tinh_chat})
        Me.grdDonGiaTinChi.Name = "grdDonGiaTinChi"
        '
        'Ten_doi_tuong_hoc_phi
        '
        Me.Ten_doi_tuong_hoc_phi.DataPropertyName = "Ten_doi_tuong_hoc_phi"
        resources.ApplyResources(Me.Ten_doi_tuong_hoc_phi, "Ten_doi_tuong_hoc_phi")
        Me.Ten_doi_tuong_hoc_phi.Name = "Ten_doi_tuong_hoc_phi"
        Me.Ten_doi_tuong_hoc_phi.ReadOnly = True
        '
        'Khoa_hoc
        '
        Me.Khoa_hoc.DataPropertyName = "Khoa_hoc"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Khoa_hoc.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.Khoa_hoc, "Khoa_hoc")
        Me.Khoa_hoc.Name = "Khoa_hoc"
        Me.Khoa_hoc.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Khoa_hoc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Nganh2
        '
        Me.Nganh2.DataPropertyName = "Nganh2"
        resources.ApplyResources(Me.Nganh2, "Nganh2")
        Me.Nganh2.Name = "Nganh2"
        Me.Nganh2.ReadOnly = True
        Me.Nganh2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nganh2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Hoc_lai
        '
        Me.Hoc_lai.DataPropertyName = "Hoc_lai"
        resources.ApplyResources(Me.Hoc_lai, "Hoc_lai")
        Me.Hoc_lai.Name = "Hoc_lai"
        Me.Hoc_lai.ReadOnly = True
        Me.Hoc_lai.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Hoc_lai.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Ngoai_gio
        '
        Me.Ngoai_gio.DataPropertyName = "Ngoai_gio"
        resources.ApplyResources(Me.Ngoai_gio, "Ngoai_gio")
        Me.Ngoai_gio.Name = "Ngoai_gio"
        '
        'Mien_giam
        '
        Me.Mien_giam.DataPropertyName = "Mien_giam"
        resources.ApplyResources(Me.Mien_giam, "Mien_giam")
        Me.Mien_giam.Name = "Mien_giam"
        Me.Mien_giam.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mien_giam.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle14.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.So_tien, "So_tien")
        Me.So_tien.Name = "So_tien"
        '
        'So_tien_thuc_hanh
        '
        Me.So_tien_thuc_hanh.DataPropertyName = "So_tien_thuc_hanh"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle15.Format = "N0"
        Me.So_tien_thuc_hanh.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.So_tien_thuc_hanh, "So_tien_thuc_hanh")
        Me.So_tien_thuc_hanh.Name = "So_tien_thuc_hanh"
        '
        'Bu_kinh_phi
        '
        Me.Bu_kinh_phi.DataPropertyName = "Bu_kinh_phi"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle16.Format = "N0"
        Me.Bu_kinh_phi.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.Bu_kinh_phi, "Bu_kinh_phi")
        Me.Bu_kinh_phi.Name = "Bu_kinh_phi"
        Me.Bu_kinh_phi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Bu_kinh_phi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Tinh_chat
        '
        Me.Tinh_chat.DataPropertyName = "Tinh_chat"
        resources.ApplyResources(Me.Tinh_chat, "Tinh_chat")
        Me.Tinh_chat.Name = "Tinh_chat"
        Me.Tinh_chat.ReadOnly = True
        '
        'cmbDoi_tuong_hoc_phi
        '
        Me.cmbDoi_tuong_hoc_phi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoi_tuong_hoc_phi.Items.AddRange(New Object() {resources.GetString("cmbDoi_tuong_hoc_phi.Items"), resources.GetString("cmbDoi_tuong_hoc_phi.Items1"), resources.GetString("cmbDoi_tuong_hoc_phi.Items2")})
        resources.ApplyResources(Me.cmbDoi_tuong_hoc_phi, "cmbDoi_tuong_hoc_phi")
        Me.cmbDoi_tuong_hoc_phi.Name = "cmbDoi_tuong_hoc_phi"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'chkNganh2
        '
        Me.chkNganh2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkNganh2, "chkNganh2")
        Me.chkNganh2.Name = "chkNganh2"
        Me.chkNganh2.UseVisualStyleBackColor = False
        '
        'chkHoc_lai
        '
        Me.chkHoc_lai.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkHoc_lai, "chkHoc_lai")
        Me.chkHoc_lai.Name = "chkHoc_lai"
        Me.chkHoc_lai.UseVisualStyleBackColor = False
        '
        'chkMien_giam
        '
        Me.chkMien_giam.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkMien_giam, "chkMien_giam")
        Me.chkMien_giam.Name = "chkMien_giam"
        Me.chkMien_giam.UseVisualStyleBackColor = False
        '
        'chkNgoai_gio
        '
        Me.chkNgoai_gio.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkNgoai_gio, "chkNgoai_gio")
        Me.chkNgoai_gio.Name = "chkNgoai_gio"
        Me.chkNgoai_gio.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'txtKhoa_hoc
        '
        resources.ApplyResources(Me.txtKhoa_hoc, "txtKhoa_hoc")
        Me.txtKhoa_hoc.Name = "txtKhoa_hoc"
        '
        'lblKhoa_hoc
        '
        Me.lblKhoa_hoc.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblKhoa_hoc, "lblKhoa_hoc")
        Me.lblKhoa_hoc.Name = "lblKhoa_hoc"
        '
        'frmDMMucHocPhiTinChi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ControlBox = False
        Me.Controls.Add(Me.txtKhoa_hoc)
        Me.Controls.Add(Me.lblKhoa_hoc)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.chkNgoai_gio)
        Me.Controls.Add(Me.chkMien_giam)
        Me.Controls.Add(Me.chkHoc_lai)
        Me.Controls.Add(Me.chkNganh2)
        Me.Controls.Add(Me.cmbDoi_tuong_hoc_phi)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.grdDonGiaTinChi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbDot)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbID_he)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmDMMucHocPhiTinChi"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdDonGiaTinChi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbID_he As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbDot As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents grdDonGiaTinChi As System.Windows.Forms.DataGridView
    Friend WithEvents cmdCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbDoi_tuong_hoc_phi As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkNgoai_gio As System.Windows.Forms.CheckBox
    Friend WithEvents chkMien_giam As System.Windows.Forms.CheckBox
    Friend WithEvents chkHoc_lai As System.Windows.Forms.CheckBox
    Friend WithEvents chkNganh2 As System.Windows.Forms.CheckBox
    Friend WithEvents txtKhoa_hoc As System.Windows.Forms.TextBox
    Friend WithEvents lblKhoa_hoc As System.Windows.Forms.Label
    Friend WithEvents Ten_doi_tuong_hoc_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Khoa_hoc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nganh2 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Hoc_lai As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ngoai_gio As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Mien_giam As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents So_tien As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thuc_hanh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bu_kinh_phi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tinh_chat As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
