<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTimKiemNangCao
    Inherits frmTimKiemDonGian

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.lblDoi_tuong_hoc_phi = New System.Windows.Forms.Label()
        Me.cmbDoi_tuong_hoc_phi = New System.Windows.Forms.ComboBox()
        Me.lblNo_hoc_phi = New System.Windows.Forms.Label()
        Me.cmbNo_hoc_phi = New System.Windows.Forms.ComboBox()
        Me.So_tien_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SuspendLayout()
        '
        'HeKhoaKhoaLop1
        '
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Me.HeKhoaKhoaLop1.Location = New System.Drawing.Point(12, 8)
        Me.HeKhoaKhoaLop1.Name = "HeKhoaKhoaLop1"
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1100, 28)
        Me.lblDoi_tuong_hoc_phi.AutoSize = True
        Me.lblDoi_tuong_hoc_phi.Location = New System.Drawing.Point(12, 45)
        Me.lblDoi_tuong_hoc_phi.Name = "lblDoi_tuong_hoc_phi"
        Me.lblDoi_tuong_hoc_phi.Text = "Đối tượng học phí"
        Me.cmbDoi_tuong_hoc_phi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDoi_tuong_hoc_phi.Location = New System.Drawing.Point(125, 42)
        Me.cmbDoi_tuong_hoc_phi.Name = "cmbDoi_tuong_hoc_phi"
        Me.cmbDoi_tuong_hoc_phi.Size = New System.Drawing.Size(220, 21)
        Me.lblNo_hoc_phi.AutoSize = True
        Me.lblNo_hoc_phi.Location = New System.Drawing.Point(360, 45)
        Me.lblNo_hoc_phi.Name = "lblNo_hoc_phi"
        Me.lblNo_hoc_phi.Text = "Công nợ"
        Me.cmbNo_hoc_phi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNo_hoc_phi.Items.AddRange(New Object() {"Tất cả", "Còn nợ học phí", "Không nợ học phí"})
        Me.cmbNo_hoc_phi.Location = New System.Drawing.Point(420, 42)
        Me.cmbNo_hoc_phi.Name = "cmbNo_hoc_phi"
        Me.cmbNo_hoc_phi.Size = New System.Drawing.Size(150, 21)
        Me.So_tien_no.DataPropertyName = "So_tien_no"
        Me.So_tien_no.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.So_tien_no.DefaultCellStyle.Format = "N0"
        Me.So_tien_no.HeaderText = "Số tiền còn nợ"
        Me.So_tien_no.Name = "So_tien_no"
        Me.So_tien_no.Width = 120
        '
        'frmTimKiemNangCao: the base form's code, name and birth-date row moves below the new criteria.
        '
        For Each c As System.Windows.Forms.Control In Me.pnlDieu_kien.Controls
            c.Top += 68
        Next
        Me.pnlDieu_kien.Height = 112
        Me.pnlDieu_kien.Controls.AddRange(New System.Windows.Forms.Control() {Me.HeKhoaKhoaLop1, Me.lblDoi_tuong_hoc_phi, Me.cmbDoi_tuong_hoc_phi, Me.lblNo_hoc_phi, Me.cmbNo_hoc_phi})
        Me.grdDanhSachSinhVien.Columns.Add(Me.So_tien_no)
        Me.ClientSize = New System.Drawing.Size(1124, 560)
        Me.Name = "frmTimKiemNangCao"
        Me.Text = "Tìm kiếm sinh viên nâng cao"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents lblDoi_tuong_hoc_phi As System.Windows.Forms.Label
    Friend WithEvents cmbDoi_tuong_hoc_phi As System.Windows.Forms.ComboBox
    Friend WithEvents lblNo_hoc_phi As System.Windows.Forms.Label
    Friend WithEvents cmbNo_hoc_phi As System.Windows.Forms.ComboBox
    Friend WithEvents So_tien_no As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
