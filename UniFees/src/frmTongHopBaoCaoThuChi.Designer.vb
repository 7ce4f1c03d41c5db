<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTongHopBaoCaoThuChi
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTongHopBaoCaoThuChi))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdTongHop_LopTinChi = New System.Windows.Forms.ToolStripButton()
        Me.cmdBaoCao = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.grdViewTongHop = New System.Windows.Forms.DataGridView()
        Me.STT = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_thu_chi1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_phai_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_nop2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_hoan_tra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmbHinhthucThu = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.lblTong_hoan_tra = New System.Windows.Forms.Label()
        Me.lblTong_thieu = New System.Windows.Forms.Label()
        Me.lblTong_da_nop = New System.Windows.Forms.Label()
        Me.lblTong_phai_nop = New System.Windows.Forms.Label()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdTongHop_LopTinChi, Me.cmdBaoCao, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdTongHop_LopTinChi
        '
        Me.cmdTongHop_LopTinChi.Image = My.Resources.Resources.ThongKe
        resources.ApplyResources(Me.cmdTongHop_LopTinChi, "cmdTongHop_LopTinChi")
        Me.cmdTongHop_LopTinChi.Name = "cmdTongHop_LopTinChi"
        '
        'cmdBaoCao
        '
        Me.cmdBaoCao.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdBaoCao, "cmdBaoCao")
        Me.cmdBaoCao.Name = "cmdBaoCao"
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
        'grdViewTongHop
        '
        Me.grdViewTongHop.AllowUserToAddRows = False
        Me.grdViewTongHop.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewTongHop, "grdViewTongHop")
        Me.grdViewTongHop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewTongHop.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.AppWorkspace
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.CadetBlue
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewTongHop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.STT, Me.Ten_thu_chi1, Me.So_tien_phai_nop2, Me.So_tien_da_nop2, Me.So_tien_hoan_tra, Me.So_tien_thieu})
        Me.grdViewTongHop.Name = "grdViewTongHop"
        Me.grdViewTongHop.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.Red
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewTongHop.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        '
        'STT
        '
        Me.STT.DataPropertyName = "STT"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.STT.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.STT, "STT")
        Me.STT.Name = "STT"
        Me.STT.ReadOnly = True
        '
        'Ten_thu_chi1
        '
        Me.Ten_thu_chi1.DataPropertyName = "Ten_thu_chi"
        resources.ApplyResources(Me.Ten_thu_chi1, "Ten_thu_chi1")
        Me.Ten_thu_chi1.Name = "Ten_thu_chi1"
        Me.Ten_thu_chi1.ReadOnly = True
        '
        'So_tien_phai_nop2
        '
        Me.So_tien_phai_nop2.DataPropertyName = "So_tien_phai_nop"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N0"
        Me.So_tien_phai_nop2.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.So_tien_phai_nop2, "So_tien_phai_nop2")
        Me.So_tien_phai_nop2.Name = "So_tien_phai_nop2"
        Me.So_tien_phai_nop2.ReadOnly = True
        '
        'So_tien_da_nop2
        '
        Me.So_tien_da_nop2.DataPropertyName = "So_tien_da_nop"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N0"
        Me.So_tien_da_nop2.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.So_tien_da_nop2, "So_tien_da_nop2")
        Me.So_tien_da_nop2.Name = "So_tien_da_nop2"
        Me.So_tien_da_nop2.ReadOnly = True
        '
        'So_tien_hoan_tra
        '
        Me.So_tien_hoan_tra.DataPropertyName = "So_tien_hoan_tra"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        Me.So_tien_hoan_tra.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.So_tien_hoan_tra, "So_tien_hoan_tra")
        Me.So_tien_hoan_tra.Name = "So_tien_hoan_tra"
        Me.So_tien_hoan_tra.ReadOnly = True
        '
        'So_tien_thieu
        '
        Me.So_tien_thieu.DataPropertyName = "So_tien_thieu"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        Me.So_tien_thieu.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.So_tien_thieu, "So_tien_thieu")
        Me.So_tien_thieu.Name = "So_tien_thieu"
        Me.So_tien_thieu.ReadOnly = True
        '
        'cmbHoc_ky
        '
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbHoc_ky, "cmbHoc_ky")
        Me.cmbHoc_ky.Name = "cmbHoc_ky"
        '
        'cmbNam_hoc
        '
        Me.cmbNam_hoc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmbNam_hoc, "cmbNam_hoc")
        Me.cmbNam_hoc.Name = "cmbNam_hoc"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.Checked = False
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpTu_ngay, "dtpTu_ngay")
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        '
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.Checked = False
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        resources.ApplyResources(Me.dtpDen_ngay, "dtpDen_ngay")
        Me.dtpDen_ngay.Name = "dtpDen_ngay"
        Me.dtpDen_ngay.ShowCheckBox = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'cmbHinhthucThu
        '
        Me.cmbHinhthucThu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHinhthucThu.Items.AddRange(New Object() {resources.GetString("cmbHinhthucThu.Items"), resources.GetString("cmbHinhthucThu.Items1")})
        resources.ApplyResources(Me.cmbHinhthucThu, "cmbHinhthucThu")
        Me.cmbHinhthucThu.Name = "cmbHinhthucThu"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'lblTong_hoan_tra
        '
        resources.ApplyResources(Me.lblTong_hoan_tra, "lblTong_hoan_tra")
        Me.lblTong_hoan_tra.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_hoan_tra.ForeColor = System.Drawing.Color.Black
        Me.lblTong_hoan_tra.Name = "lblTong_hoan_tra"
        '
        'lblTong_thieu
        '
        resources.ApplyResources(Me.lblTong_thieu, "lblTong_thieu")
        Me.lblTong_thieu.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_thieu.ForeColor = System.Drawing.Color.Black
        Me.lblTong_thieu.Name = "lblTong_thieu"
        '
        'lblTong_da_nop
        '
        resources.ApplyResources(Me.lblTong_da_nop, "lblTong_da_nop")
        Me.lblTong_da_nop.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_da_nop.ForeColor = System.Drawing.Color.Black
        Me.lblTong_da_nop.Name = "lblTong_da_nop"
        '
        'lblTong_phai_nop
        '
        resources.ApplyResources(Me.lblTong_phai_nop, "lblTong_phai_nop")
        Me.lblTong_phai_nop.BackColor = System.Drawing.Color.Transparent
        Me.lblTong_phai_nop.ForeColor = System.Drawing.Color.Black
        Me.lblTong_phai_nop.Name = "lblTong_phai_nop"
        '
        'HeKhoaKhoaLop1
        '
        resources.ApplyResources(Me.HeKhoaKhoaLop1, "HeKhoaKhoaLop1")
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'frmTongHopBaoCaoThuChi
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblTong_hoan_tra)
        Me.Controls.Add(Me.lblTong_thieu)
        Me.Controls.Add(Me.lblTong_da_nop)
        Me.Controls.Add(Me.lblTong_phai_nop)
        Me.Controls.Add(Me.HeKhoaKhoaLop1)
        Me.Controls.Add(Me.cmbHinhthucThu)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.dtpTu_ngay)
        Me.Controls.Add(Me.dtpDen_ngay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.grdViewTongHop)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmTongHopBaoCaoThuChi"
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewTongHop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdTongHop_LopTinChi As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdViewTongHop As System.Windows.Forms.DataGridView
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpTu_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpDen_ngay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbHinhthucThu As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents HeKhoaKhoaLop1 As HeKhoaKhoaLop
    Friend WithEvents cmdBaoCao As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblTong_hoan_tra As System.Windows.Forms.Label
    Friend WithEvents lblTong_thieu As System.Windows.Forms.Label
    Friend WithEvents lblTong_da_nop As System.Windows.Forms.Label
    Friend WithEvents lblTong_phai_nop As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents STT As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_thu_chi1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_phai_nop2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_da_nop2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_hoan_tra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_tien_thieu As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
