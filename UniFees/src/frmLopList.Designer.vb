<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLopList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLopList))
        Me.grdViewLop = New System.Windows.Forms.DataGridView
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.So_sv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nien_khoa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Ten_khoa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Chuyen_nganh = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.labSo_lop = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkRa_truong = New System.Windows.Forms.CheckBox
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.cmdAdd = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.cmdEdit = New System.Windows.Forms.ToolStripButton
        Me.cmdDelete = New System.Windows.Forms.ToolStripButton
        Me.cmdOut = New System.Windows.Forms.ToolStripButton
        Me.cmdIn = New System.Windows.Forms.ToolStripButton
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton
        Me.cmdPrint = New System.Windows.Forms.ToolStripButton
        Me.cmdClose = New System.Windows.Forms.ToolStripButton
        Me.txtSo_qd = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdLuu = New System.Windows.Forms.Button
        Me.TreeViewChuyenNganh = New UniFees.TreeViewChuyenNganh
        CType(Me.grdViewLop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdViewLop
        '
        Me.grdViewLop.AllowUserToAddRows = False
        Me.grdViewLop.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewLop, "grdViewLop")
        Me.grdViewLop.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdViewLop.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdViewLop.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ten_lop, Me.So_sv, Me.Nien_khoa, Me.Ten_khoa, Me.Chuyen_nganh})
        Me.grdViewLop.Name = "grdViewLop"
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        resources.ApplyResources(Me.Ten_lop, "Ten_lop")
        Me.Ten_lop.Name = "Ten_lop"
        Me.Ten_lop.ReadOnly = True
        '
        'So_sv
        '
        Me.So_sv.DataPropertyName = "So_sv"
        resources.ApplyResources(Me.So_sv, "So_sv")
        Me.So_sv.Name = "So_sv"
        Me.So_sv.ReadOnly = True
        '
        'Nien_khoa
        '
        Me.Nien_khoa.DataPropertyName = "Nien_khoa"
        resources.ApplyResources(Me.Nien_khoa, "Nien_khoa")
        Me.Nien_khoa.Name = "Nien_khoa"
        Me.Nien_khoa.ReadOnly = True
        '
        'Ten_khoa
        '
        Me.Ten_khoa.DataPropertyName = "Ten_khoa"
        resources.ApplyResources(Me.Ten_khoa, "Ten_khoa")
        Me.Ten_khoa.Name = "Ten_khoa"
        Me.Ten_khoa.ReadOnly = True
        '
        'Chuyen_nganh
        '
        Me.Chuyen_nganh.DataPropertyName = "Chuyen_nganh"
        resources.ApplyResources(Me.Chuyen_nganh, "Chuyen_nganh")
        Me.Chuyen_nganh.Name = "Chuyen_nganh"
        Me.Chuyen_nganh.ReadOnly = True
        '
        'labSo_lop
        '
        resources.ApplyResources(Me.labSo_lop, "labSo_lop")
        Me.labSo_lop.BackColor = System.Drawing.Color.Transparent
        Me.labSo_lop.ForeColor = System.Drawing.Color.Brown
        Me.labSo_lop.Name = "labSo_lop"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Name = "Label11"
        '
        'chkRa_truong
        '
        Me.chkRa_truong.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkRa_truong, "chkRa_truong")
        Me.chkRa_truong.Name = "chkRa_truong"
        Me.chkRa_truong.UseVisualStyleBackColor = False
        '
        'ToolStrip1
        '
        resources.ApplyResources(Me.ToolStrip1, "ToolStrip1")
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdAdd, Me.ToolStripButton2, Me.ToolStripButton1, Me.cmdEdit, Me.cmdDelete, Me.cmdOut, Me.cmdIn, Me.cmdExcel, Me.cmdPrint, Me.cmdClose})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdAdd
        '
        Me.cmdAdd.Image = My.Resources.Resources.Add
        resources.ApplyResources(Me.cmdAdd, "cmdAdd")
        Me.cmdAdd.Name = "cmdAdd"
        '
        'ToolStripButton2
        '
        resources.ApplyResources(Me.ToolStripButton2, "ToolStripButton2")
        Me.ToolStripButton2.Image = My.Resources.Resources.Edit
        Me.ToolStripButton2.Name = "ToolStripButton2"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.Image = My.Resources.Resources.Add
        resources.ApplyResources(Me.ToolStripButton1, "ToolStripButton1")
        Me.ToolStripButton1.Name = "ToolStripButton1"
        '
        'cmdEdit
        '
        resources.ApplyResources(Me.cmdEdit, "cmdEdit")
        Me.cmdEdit.Image = My.Resources.Resources.Edit
        Me.cmdEdit.Name = "cmdEdit"
        '
        'cmdDelete
        '
        Me.cmdDelete.Image = My.Resources.Resources.Delete
        resources.ApplyResources(Me.cmdDelete, "cmdDelete")
        Me.cmdDelete.Name = "cmdDelete"
        '
        'cmdOut
        '
        Me.cmdOut.Image = My.Resources.Resources.RaTruong
        resources.ApplyResources(Me.cmdOut, "cmdOut")
        Me.cmdOut.Name = "cmdOut"
        '
        'cmdIn
        '
        Me.cmdIn.Image = My.Resources.Resources.NhapTruong
        resources.ApplyResources(Me.cmdIn, "cmdIn")
        Me.cmdIn.Name = "cmdIn"
        '
        'cmdExcel
        '
        Me.cmdExcel.Image = My.Resources.Resources.Excel
        resources.ApplyResources(Me.cmdExcel, "cmdExcel")
        Me.cmdExcel.Name = "cmdExcel"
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
        'txtSo_qd
        '
        resources.ApplyResources(Me.txtSo_qd, "txtSo_qd")
        Me.txtSo_qd.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.txtSo_qd.Name = "txtSo_qd"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmdLuu
        '
        Me.cmdLuu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.cmdLuu, "cmdLuu")
        Me.cmdLuu.ForeColor = System.Drawing.Color.Brown
        Me.cmdLuu.Image = My.Resources.Resources.Save
        Me.cmdLuu.Name = "cmdLuu"
        Me.cmdLuu.UseVisualStyleBackColor = False
        '
        'TreeViewChuyenNganh
        '
        resources.ApplyResources(Me.TreeViewChuyenNganh, "TreeViewChuyenNganh")
        Me.TreeViewChuyenNganh.BackColor = System.Drawing.Color.Transparent
        Me.TreeViewChuyenNganh.dtLop = Nothing
        Me.TreeViewChuyenNganh.Name = "TreeViewChuyenNganh"
        '
        'frmLopList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.grdViewLop)
        Me.Controls.Add(Me.chkRa_truong)
        Me.Controls.Add(Me.labSo_lop)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.TreeViewChuyenNganh)
        Me.Controls.Add(Me.cmdLuu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtSo_qd)
        Me.Name = "frmLopList"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.grdViewLop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdViewLop As System.Windows.Forms.DataGridView
    Friend WithEvents TreeViewChuyenNganh As UniFees.TreeViewChuyenNganh
    Friend WithEvents labSo_lop As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkRa_truong As System.Windows.Forms.CheckBox
    Friend WithEvents Ten_lop As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents So_sv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nien_khoa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ten_khoa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Chuyen_nganh As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdAdd As System.Windows.Forms.ToolStripButton
    Public WithEvents cmdEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdClose As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSo_qd As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdPrint As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLuu As System.Windows.Forms.Button
    Friend WithEvents cmdExcel As System.Windows.Forms.ToolStripButton
    Public WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
End Class
