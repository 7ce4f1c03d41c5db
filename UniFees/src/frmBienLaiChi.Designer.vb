<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmBienLaiChi
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdSave = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.labHo_ten = New System.Windows.Forms.Label()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.dtpNgay_chi = New System.Windows.Forms.DateTimePicker()
        Me.txtSo_phieu = New System.Windows.Forms.TextBox()
        Me.txtNoi_dung = New System.Windows.Forms.TextBox()
        Me.grdViewBienLaiSub = New System.Windows.Forms.DataGridView()
        Me.Chon = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ten_thu_chi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_da_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thieu_thua = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien_thuc_nop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.labTong_so_tien = New System.Windows.Forms.Label()
        Dim Label1 As New System.Windows.Forms.Label()
        Dim Label2 As New System.Windows.Forms.Label()
        Dim Label3 As New System.Windows.Forms.Label()
        Dim Label4 As New System.Windows.Forms.Label()
        Dim Label5 As New System.Windows.Forms.Label()
        CType(Me.grdViewBienLaiSub, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdSave, Me.cmdClose})
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "Lưu"
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "Đóng"
        Label1.Text = "Mã SV"
        Label1.SetBounds(12, 40, 70, 20)
        Me.txtMa_sv.SetBounds(90, 38, 120, 22)
        Me.labHo_ten.SetBounds(220, 40, 420, 20)
        Label2.Text = "Học kỳ"
        Label2.SetBounds(12, 70, 70, 20)
        Me.cmbHoc_ky.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHoc_ky.SetBounds(90, 68, 60, 22)
        Label3.Text = "Năm học"
        Label3.SetBounds(160, 70, 60, 20)
        Me.cmbNam_hoc.SetBounds(220, 68, 100, 22)
        Label4.Text = "Ngày chi"
        Label4.SetBounds(330, 70, 60, 20)
        Me.dtpNgay_chi.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpNgay_chi.CustomFormat = "dd/MM/yyyy"
        Me.dtpNgay_chi.SetBounds(390, 68, 110, 22)
        Me.txtSo_phieu.ReadOnly = True
        Me.txtSo_phieu.SetBounds(510, 68, 130, 22)
        Label5.Text = "Nội dung"
        Label5.SetBounds(12, 100, 70, 20)
        Me.txtNoi_dung.SetBounds(90, 98, 550, 22)
        Me.grdViewBienLaiSub.AllowUserToAddRows = False
        Me.grdViewBienLaiSub.AllowUserToDeleteRows = False
        Me.grdViewBienLaiSub.AutoGenerateColumns = False
        Me.grdViewBienLaiSub.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Chon, Me.Ten_thu_chi, Me.So_tien_da_nop, Me.So_tien_thieu_thua, Me.So_tien_thuc_nop})
        Me.grdViewBienLaiSub.SetBounds(12, 130, 628, 240)
        Me.Chon.DataPropertyName = "Chon"
        Me.Chon.HeaderText = "Chọn"
        Me.Chon.Width = 50
        Me.Ten_thu_chi.DataPropertyName = "Ten_thu_chi"
        Me.Ten_thu_chi.HeaderText = "Khoản thu"
        Me.Ten_thu_chi.ReadOnly = True
        Me.Ten_thu_chi.Width = 220
        Me.So_tien_da_nop.DataPropertyName = "So_tien_da_nop"
        Me.So_tien_da_nop.HeaderText = "Đã nộp"
        Me.So_tien_da_nop.ReadOnly = True
        Me.So_tien_da_nop.DefaultCellStyle.Format = "N0"
        Me.So_tien_thieu_thua.DataPropertyName = "So_tien_thieu_thua"
        Me.So_tien_thieu_thua.HeaderText = "Thừa/thiếu"
        Me.So_tien_thieu_thua.ReadOnly = True
        Me.So_tien_thieu_thua.DefaultCellStyle.Format = "N0"
        Me.So_tien_thuc_nop.DataPropertyName = "So_tien_thuc_nop"
        Me.So_tien_thuc_nop.HeaderText = "Số tiền chi"
        Me.So_tien_thuc_nop.DefaultCellStyle.Format = "N0"
        Me.labTong_so_tien.SetBounds(12, 378, 628, 20)
        Me.ClientSize = New System.Drawing.Size(652, 408)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.labTong_so_tien, Me.grdViewBienLaiSub, Me.txtNoi_dung, Label5, Me.txtSo_phieu,
            Me.dtpNgay_chi, Label4, Me.cmbNam_hoc, Label3, Me.cmbHoc_ky, Label2, Me.labHo_ten, Me.txtMa_sv, Label1, Me.ToolStrip})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Name = "frmBienLaiChi"
        Me.Text = "Phiếu chi"
        CType(Me.grdViewBienLaiSub, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtMa_sv As System.Windows.Forms.TextBox
    Friend WithEvents labHo_ten As System.Windows.Forms.Label
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents dtpNgay_chi As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtSo_phieu As System.Windows.Forms.TextBox
    Friend WithEvents txtNoi_dung As System.Windows.Forms.TextBox
    Friend WithEvents grdViewBienLaiSub As System.Windows.Forms.DataGridView
    Friend WithEvents Chon As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Ten_thu_chi, So_tien_da_nop, So_tien_thieu_thua, So_tien_thuc_nop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents labTong_so_tien As System.Windows.Forms.Label
End Class
