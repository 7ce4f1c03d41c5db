<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmLapDanhSachKhoanThuHocLaiThiLai
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.HeKhoaKhoaLop1 = New UniFees.HeKhoaKhoaLop()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.cmdList = New System.Windows.Forms.ToolStripButton("Liệt kê", My.Resources.Resources.search_pointer)
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton("Thêm", My.Resources.Resources.Add)
        Me.cmdRemove = New System.Windows.Forms.ToolStripButton("Xóa", My.Resources.Resources.Delete)
        Me.cmdClose = New System.Windows.Forms.ToolStripButton("Đóng", My.Resources.Resources.Close)
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.cmbDot = New System.Windows.Forms.ComboBox()
        Me.cmbKhoan_thu = New System.Windows.Forms.ComboBox()
        Me.chkAllDK = New System.Windows.Forms.CheckBox()
        Me.chkAllKN = New System.Windows.Forms.CheckBox()
        Me.grdDangKy = New System.Windows.Forms.DataGridView()
        Me.grdKhoanNop = New System.Windows.Forms.DataGridView()
        Me.txtSo_dk = New System.Windows.Forms.Label()
        Me.txtSo_sv_nop = New System.Windows.Forms.Label()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdAdd, Me.cmdRemove, Me.cmdClose})
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.HeKhoaKhoaLop1.Location = New System.Drawing.Point(8, 4)
        Me.HeKhoaKhoaLop1.Size = New System.Drawing.Size(1100, 28)
        Me.HeKhoaKhoaLop1.BackColor = System.Drawing.Color.Transparent
        Me.HeKhoaKhoaLop1.dtLop = Nothing
        Dim y As Integer = 36, x As Integer = 8
        For Each c As Object In {New Object() {"Học kỳ", Me.cmbHoc_ky, 60}, New Object() {"Năm học", Me.cmbNam_hoc, 100}, New Object() {"Đợt", Me.cmbDot, 70}, New Object() {"Khoản thu", Me.cmbKhoan_thu, 260}}
            Dim lbl As New System.Windows.Forms.Label With {.Text = CStr(c(0)), .AutoSize = True, .BackColor = System.Drawing.Color.Transparent, .Location = New System.Drawing.Point(x, y + 4)}
            Me.Controls.Add(lbl)
            Dim cmb As System.Windows.Forms.ComboBox = CType(c(1), System.Windows.Forms.ComboBox)
            cmb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            cmb.Location = New System.Drawing.Point(x + 62, y)
            cmb.Size = New System.Drawing.Size(CInt(c(2)), 24)
            Me.Controls.Add(cmb)
            x += 62 + CInt(c(2)) + 12
        Next
        Me.cmbDot.Items.AddRange(New Object() {"Đợt 1", "Đợt 2", "Đợt 3", "Đợt 4", "Đợt 5"})
        Me.chkAllDK.Text = "Chọn tất cả các môn học lại, thi lại"
        Me.chkAllDK.AutoSize = True
        Me.chkAllDK.BackColor = System.Drawing.Color.Transparent
        Me.chkAllDK.Location = New System.Drawing.Point(8, 66)
        Me.txtSo_dk.Location = New System.Drawing.Point(350, 68)
        Me.txtSo_dk.AutoSize = True
        Me.txtSo_dk.BackColor = System.Drawing.Color.Transparent
        Me.grdDangKy.Location = New System.Drawing.Point(8, 90)
        Me.grdDangKy.Size = New System.Drawing.Size(982, 220)
        Me.chkAllKN.Text = "Chọn tất cả khoản nộp"
        Me.chkAllKN.AutoSize = True
        Me.chkAllKN.BackColor = System.Drawing.Color.Transparent
        Me.chkAllKN.Location = New System.Drawing.Point(8, 318)
        Me.txtSo_sv_nop.Location = New System.Drawing.Point(350, 320)
        Me.txtSo_sv_nop.AutoSize = True
        Me.txtSo_sv_nop.BackColor = System.Drawing.Color.Transparent
        Me.grdKhoanNop.Location = New System.Drawing.Point(8, 342)
        Me.grdKhoanNop.Size = New System.Drawing.Size(982, 226)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.HeKhoaKhoaLop1, Me.chkAllDK, Me.txtSo_dk, Me.grdDangKy, Me.chkAllKN, Me.txtSo_sv_nop, Me.grdKhoanNop, Me.ToolStrip1})
        Me.ClientSize = New System.Drawing.Size(1000, 610)
        Me.KeyPreview = True
        Me.Name = "frmLapDanhSachKhoanThuHocLaiThiLai"
        Me.Text = "Lập danh sách thu học lại, thi lại"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents HeKhoaKhoaLop1 As UniFees.HeKhoaKhoaLop
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdList As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmbHoc_ky As System.Windows.Forms.ComboBox
    Friend WithEvents cmbNam_hoc As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDot As System.Windows.Forms.ComboBox
    Friend WithEvents cmbKhoan_thu As System.Windows.Forms.ComboBox
    Friend WithEvents chkAllDK As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllKN As System.Windows.Forms.CheckBox
    Friend WithEvents grdDangKy As System.Windows.Forms.DataGridView
    Friend WithEvents grdKhoanNop As System.Windows.Forms.DataGridView
    Friend WithEvents txtSo_dk As System.Windows.Forms.Label
    Friend WithEvents txtSo_sv_nop As System.Windows.Forms.Label
End Class
