Partial Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBienLaiThuChiList))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.cmdList = New System.Windows.Forms.ToolStripButton()
        Me.cmdLapPhieuThuNhapHoc = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdLapPhieuThuAll_NhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocPhi_NhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuLePhi_NhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThu = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdLapPhieuThuAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocPhan = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocPhanNganh1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocPhanNganh2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocPhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuLKinhPhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuLePhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuThiLai = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuThuHocLai = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLapPhieuChi = New System.Windows.Forms.ToolStripButton()
        Me.cmdXemBienLai = New System.Windows.Forms.ToolStripButton()
        Me.cmdHuyPhieu = New System.Windows.Forms.ToolStripButton()
        Me.cmdDuyetPhieu = New System.Windows.Forms.ToolStripButton()
        Me.cmdPrint = New System.Windows.Forms.ToolStripDropDownButton()
        Me.cmdPrintChiTiet = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintChiTietMau2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintChiTietMau3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopThu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintChiTietKhoanThu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopNgay = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopKhoanThu = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopNhapHoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopLop = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdPrintTongHopKhoanChDALSAZO = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdImportExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdExcel = New System.Windows.Forms.ToolStripButton()
        Me.cmdClose = New System.Windows.Forms.ToolStripButton()
        Me.cmbHoc_ky = New System.Windows.Forms.ComboBox()
        Me.cmbNam_hoc = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpDen_ngay = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dtpTu_ngay = New System.Windows.Forms.DateTimePicker()
        Me.optPhieu_chi = New System.Windows.Forms.RadioButton()
        Me.optPhieu_thu = New System.Windows.Forms.RadioButton()
        Me.txtNguoi_thu = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkPhieu_huy = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblVND = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbLan_thu = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblSo_phieu = New System.Windows.Forms.Label()
        Me.grdViewBienLai = New System.Windows.Forms.DataGridView()
        Me.So_phieu_header = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_phieu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ma_sv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ho_ten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ngay_sinh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gioi_tinh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ten_lop = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.So_tien = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noi_dung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nguoi_thu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Duyet_phieu = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Ghi_chu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.CreateUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.optTrucThu = New System.Windows.Forms.RadioButton()
        Me.cmbHinhthucThu = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtSo_phieu = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbID_thu_chi = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmbID_doi_tuong_hoc_phi = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtMa_sv = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbLoai_thu = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lvKhoanLePhi = New System.Windows.Forms.ListView()
        Me.Ten_thu_chi = New System.Windows.Forms.ColumnHeader()
        Me.cmbDot_thu = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtKy_hieu = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkAllKhoanThu = New System.Windows.Forms.CheckBox()
        Me.chkPhieu_duyet = New System.Windows.Forms.CheckBox()
        Me.lblSo_sv = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmbID_doi_tuong_CS = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtNguoi_tao = New System.Windows.Forms.TextBox()
        Me.lblNguoi_tao = New System.Windows.Forms.Label()
        Me.trvLop = New UniFees.HeKhoaKhoaLop()
        Me.ToolStrip.SuspendLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip
        '
        resources.ApplyResources(Me.ToolStrip, "ToolStrip")
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdList, Me.cmdLapPhieuThuNhapHoc, Me.cmdLapPhieuThu, Me.cmdLapPhieuChi, Me.cmdXemBienLai, Me.cmdHuyPhieu, Me.cmdDuyetPhieu, Me.cmdPrint, Me.cmdImportExcel, Me.cmdExcel, Me.cmdClose})
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'cmdList
        '
        Me.cmdList.Image = My.Resources.Resources.search_pointer
        resources.ApplyResources(Me.cmdList, "cmdList")
        Me.cmdList.Name = "cmdList"
        '
        'cmdLapPhieuThuNhapHoc
        '
        Me.cmdLapPhieuThuNhapHoc.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLapPhieuThuAll_NhapHoc, Me.cmdLapPhieuThuHocPhi_NhapHoc, Me.cmdLapPhieuThuLePhi_NhapHoc})
        Me.cmdLapPhieuThuNhapHoc.Image = My.Resources.Resources.user_male_add
        resources.ApplyResources(Me.cmdLapPhieuThuNhapHoc, "cmdLapPhieuThuNhapHoc")
        Me.cmdLapPhieuThuNhapHoc.Name = "cmdLapPhieuThuNhapHoc"
        '
        'cmdLapPhieuThuAll_NhapHoc
        '
        Me.cmdLapPhieuThuAll_NhapHoc.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuAll_NhapHoc.Name = "cmdLapPhieuThuAll_NhapHoc"
        resources.ApplyResources(Me.cmdLapPhieuThuAll_NhapHoc, "cmdLapPhieuThuAll_NhapHoc")
        '
        'cmdLapPhieuThuHocPhi_NhapHoc
        '
        Me.cmdLapPhieuThuHocPhi_NhapHoc.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocPhi_NhapHoc.Name = "cmdLapPhieuThuHocPhi_NhapHoc"
        resources.ApplyResources(Me.cmdLapPhieuThuHocPhi_NhapHoc, "cmdLapPhieuThuHocPhi_NhapHoc")
        '
        'cmdLapPhieuThuLePhi_NhapHoc
        '
        Me.cmdLapPhieuThuLePhi_NhapHoc.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuLePhi_NhapHoc.Name = "cmdLapPhieuThuLePhi_NhapHoc"
        resources.ApplyResources(Me.cmdLapPhieuThuLePhi_NhapHoc, "cmdLapPhieuThuLePhi_NhapHoc")
        '
        'cmdLapPhieuThu
        '
        Me.cmdLapPhieuThu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdLapPhieuThuAll, Me.cmdLapPhieuThuHocPhan, Me.cmdLapPhieuThuHocPhanNganh1, Me.cmdLapPhieuThuHocPhanNganh2, Me.cmdLapPhieuThuHocPhi, Me.cmdLapPhieuThuLKinhPhi, Me.cmdLapPhieuThuLePhi, Me.cmdLapPhieuThuThiLai, Me.cmdLapPhieuThuHocLai})
        Me.cmdLapPhieuThu.Image = My.Resources.Resources.student_id1
        resources.ApplyResources(Me.cmdLapPhieuThu, "cmdLapPhieuThu")
        Me.cmdLapPhieuThu.Name = "cmdLapPhieuThu"
        '
        'cmdLapPhieuThuAll
        '
        Me.cmdLapPhieuThuAll.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuAll.Name = "cmdLapPhieuThuAll"
        resources.ApplyResources(Me.cmdLapPhieuThuAll, "cmdLapPhieuThuAll")
        '
        'cmdLapPhieuThuHocPhan
        '
        Me.cmdLapPhieuThuHocPhan.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocPhan.Name = "cmdLapPhieuThuHocPhan"
        resources.ApplyResources(Me.cmdLapPhieuThuHocPhan, "cmdLapPhieuThuHocPhan")
        '
        'cmdLapPhieuThuHocPhanNganh1
        '
        Me.cmdLapPhieuThuHocPhanNganh1.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocPhanNganh1.Name = "cmdLapPhieuThuHocPhanNganh1"
        resources.ApplyResources(Me.cmdLapPhieuThuHocPhanNganh1, "cmdLapPhieuThuHocPhanNganh1")
        '
        'cmdLapPhieuThuHocPhanNganh2
        '
        Me.cmdLapPhieuThuHocPhanNganh2.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocPhanNganh2.Name = "cmdLapPhieuThuHocPhanNganh2"
        resources.ApplyResources(Me.cmdLapPhieuThuHocPhanNganh2, "cmdLapPhieuThuHocPhanNganh2")
        '
        'cmdLapPhieuThuHocPhi
        '
        Me.cmdLapPhieuThuHocPhi.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocPhi.Name = "cmdLapPhieuThuHocPhi"
        resources.ApplyResources(Me.cmdLapPhieuThuHocPhi, "cmdLapPhieuThuHocPhi")
        '
        'cmdLapPhieuThuLKinhPhi
        '
        Me.cmdLapPhieuThuLKinhPhi.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuLKinhPhi.Name = "cmdLapPhieuThuLKinhPhi"
        resources.ApplyResources(Me.cmdLapPhieuThuLKinhPhi, "cmdLapPhieuThuLKinhPhi")
        '
        'cmdLapPhieuThuLePhi
        '
        Me.cmdLapPhieuThuLePhi.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuLePhi.Name = "cmdLapPhieuThuLePhi"
        resources.ApplyResources(Me.cmdLapPhieuThuLePhi, "cmdLapPhieuThuLePhi")
        '
        'cmdLapPhieuThuThiLai
        '
        Me.cmdLapPhieuThuThiLai.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuThiLai.Name = "cmdLapPhieuThuThiLai"
        resources.ApplyResources(Me.cmdLapPhieuThuThiLai, "cmdLapPhieuThuThiLai")
        '
        'cmdLapPhieuThuHocLai
        '
        Me.cmdLapPhieuThuHocLai.Image = My.Resources.Resources.Add
        Me.cmdLapPhieuThuHocLai.Name = "cmdLapPhieuThuHocLai"
        resources.ApplyResources(Me.cmdLapPhieuThuHocLai, "cmdLapPhieuThuHocLai")
        '
        'cmdLapPhieuChi
        '
        Me.cmdLapPhieuChi.Image = My.Resources.Resources.Remove
        resources.ApplyResources(Me.cmdLapPhieuChi, "cmdLapPhieuChi")
        Me.cmdLapPhieuChi.Name = "cmdLapPhieuChi"
        '
        'cmdXemBienLai
        '
        Me.cmdXemBienLai.Image = My.Resources.Resources.View
        resources.ApplyResources(Me.cmdXemBienLai, "cmdXemBienLai")
        Me.cmdXemBienLai.Name = "cmdXemBienLai"
        '
        'cmdHuyPhieu
        '
        Me.cmdHuyPhieu.Image = My.Resources.Resources.Cancel
        resources.ApplyResources(Me.cmdHuyPhieu, "cmdHuyPhieu")
        Me.cmdHuyPhieu.Name = "cmdHuyPhieu"
        '
        'cmdDuyetPhieu
        '
        Me.cmdDuyetPhieu.Image = My.Resources.Resources.checkmark
        resources.ApplyResources(Me.cmdDuyetPhieu, "cmdDuyetPhieu")
        Me.cmdDuyetPhieu.Name = "cmdDuyetPhieu"
        '
        'cmdPrint
        '
        Me.cmdPrint.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmdPrintChiTiet, Me.cmdPrintChiTietMau2, Me.cmdPrintChiTietMau3, Me.cmdPrintTongHopThu, Me.cmdPrintChiTietKhoanThu, Me.cmdPrintTongHopNgay, Me.cmdPrintTongHopKhoanThu, Me.cmdPrintTongHopNhapHoc, Me.cmdPrintTongHopLop, Me.cmdPrintTongHopKhoanChDALSAZO})
        Me.cmdPrint.Image = My.Resources.Resources.Print
        resources.ApplyResources(Me.cmdPrint, "cmdPrint")
        Me.cmdPrint.Name = "cmdPrint"
        '
        'cmdPrintChiTiet
        '
        Me.cmdPrintChiTiet.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTiet.Name = "cmdPrintChiTiet"
        resources.ApplyResources(Me.cmdPrintChiTiet, "cmdPrintChiTiet")
        '
        'cmdPrintChiTietMau2
        '
        Me.cmdPrintChiTietMau2.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietMau2.Name = "cmdPrintChiTietMau2"
        resources.ApplyResources(Me.cmdPrintChiTietMau2, "cmdPrintChiTietMau2")
        '
        'cmdPrintChiTietMau3
        '
        Me.cmdPrintChiTietMau3.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietMau3.Name = "cmdPrintChiTietMau3"
        resources.ApplyResources(Me.cmdPrintChiTietMau3, "cmdPrintChiTietMau3")
        '
        'cmdPrintTongHopThu
        '
        Me.cmdPrintTongHopThu.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopThu.Name = "cmdPrintTongHopThu"
        resources.ApplyResources(Me.cmdPrintTongHopThu, "cmdPrintTongHopThu")
        '
        'cmdPrintChiTietKhoanThu
        '
        Me.cmdPrintChiTietKhoanThu.Image = My.Resources.Resources.Print
        Me.cmdPrintChiTietKhoanThu.Name = "cmdPrintChiTietKhoanThu"
        resources.ApplyResources(Me.cmdPrintChiTietKhoanThu, "cmdPrintChiTietKhoanThu")
        '
        'cmdPrintTongHopNgay
        '
        Me.cmdPrintTongHopNgay.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopNgay.Name = "cmdPrintTongHopNgay"
        resources.ApplyResources(Me.cmdPrintTongHopNgay, "cmdPrintTongHopNgay")
        '
        'cmdPrintTongHopKhoanThu
        '
        Me.cmdPrintTongHopKhoanThu.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopKhoanThu.Name = "cmdPrintTongHopKhoanThu"
        resources.ApplyResources(Me.cmdPrintTongHopKhoanThu, "cmdPrintTongHopKhoanThu")
        '
        'cmdPrintTongHopNhapHoc
        '
        Me.cmdPrintTongHopNhapHoc.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopNhapHoc.Name = "cmdPrintTongHopNhapHoc"
        resources.ApplyResources(Me.cmdPrintTongHopNhapHoc, "cmdPrintTongHopNhapHoc")
        '
        'cmdPrintTongHopLop
        '
        Me.cmdPrintTongHopLop.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopLop.Name = "cmdPrintTongHopLop"
        resources.ApplyResources(Me.cmdPrintTongHopLop, "cmdPrintTongHopLop")
        '
        'cmdPrintTongHopKhoanChDALSAZO
        '
        Me.cmdPrintTongHopKhoanChDALSAZO.Image = My.Resources.Resources.Print
        Me.cmdPrintTongHopKhoanChDALSAZO.Name = "cmdPrintTongHopKhoanChDALSAZO"
        resources.ApplyResources(Me.cmdPrintTongHopKhoanChDALSAZO, "cmdPrintTongHopKhoanChDALSAZO")
        '
        'cmdImportExcel
        '
        Me.cmdImportExcel.Image = My.Resources.Resources.Import
        resources.ApplyResources(Me.cmdImportExcel, "cmdImportExcel")
        Me.cmdImportExcel.Name = "cmdImportExcel"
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
        'dtpDen_ngay
        '
        Me.dtpDen_ngay.Checked = False
        resources.ApplyResources(Me.dtpDen_ngay, "dtpDen_ngay")
        Me.dtpDen_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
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
        'dtpTu_ngay
        '
        Me.dtpTu_ngay.Checked = False
        resources.ApplyResources(Me.dtpTu_ngay, "dtpTu_ngay")
        Me.dtpTu_ngay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTu_ngay.Name = "dtpTu_ngay"
        Me.dtpTu_ngay.ShowCheckBox = True
        '
        'optPhieu_chi
        '
        Me.optPhieu_chi.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.optPhieu_chi, "optPhieu_chi")
        Me.optPhieu_chi.Name = "optPhieu_chi"
        Me.optPhieu_chi.UseVisualStyleBackColor = False
        '
        'optPhieu_thu
        '
        Me.optPhieu_thu.BackColor = System.Drawing.Color.Transparent
        Me.optPhieu_thu.Checked = True
        resources.ApplyResources(Me.optPhieu_thu, "optPhieu_thu")
        Me.optPhieu_thu.Name = "optPhieu_thu"
        Me.optPhieu_thu.TabStop = True
        Me.optPhieu_thu.UseVisualStyleBackColor = False
        '
        'txtNguoi_thu
        '
        resources.ApplyResources(Me.txtNguoi_thu, "txtNguoi_thu")
        Me.txtNguoi_thu.Name = "txtNguoi_thu"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'chkPhieu_huy
        '
        Me.chkPhieu_huy.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkPhieu_huy, "chkPhieu_huy")
        Me.chkPhieu_huy.Name = "chkPhieu_huy"
        Me.chkPhieu_huy.UseVisualStyleBackColor = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'lblVND
        '
        Me.lblVND.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblVND, "lblVND")
        Me.lblVND.ForeColor = System.Drawing.Color.Brown
        Me.lblVND.Name = "lblVND"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'cmbLan_thu
        '
        Me.cmbLan_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLan_thu.Items.AddRange(New Object() {resources.GetString("cmbLan_thu.Items"), resources.GetString("cmbLan_thu.Items1"), resources.GetString("cmbLan_thu.Items2"), resources.GetString("cmbLan_thu.Items3"), resources.GetString("cmbLan_thu.Items4")})
        resources.ApplyResources(Me.cmbLan_thu, "cmbLan_thu")
        Me.cmbLan_thu.Name = "cmbLan_thu"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'lblSo_phieu
        '
        Me.lblSo_phieu.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_phieu, "lblSo_phieu")
        Me.lblSo_phieu.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_phieu.Name = "lblSo_phieu"
        '
        'grdViewBienLai
        '
        Me.grdViewBienLai.AllowUserToAddRows = False
        Me.grdViewBienLai.AllowUserToDeleteRows = False
        resources.ApplyResources(Me.grdViewBienLai, "grdViewBienLai")
        Me.grdViewBienLai.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!)
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdViewBienLai.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdViewBienLai.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.So_phieu_header, Me.So_phieu, Me.Ngay_thu, Me.Ma_sv, Me.Ho_ten, Me.Ngay_sinh, Me.Gioi_tinh, Me.Ten_lop, Me.So_tien, Me.Noi_dung, Me.Nguoi_thu, Me.Duyet_phieu, Me.Ghi_chu, Me.CreateUserName})
        Me.grdViewBienLai.Name = "grdViewBienLai"
        '
        'So_phieu_header
        '
        Me.So_phieu_header.DataPropertyName = "So_phieu_header"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu_header.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.So_phieu_header, "So_phieu_header")
        Me.So_phieu_header.Name = "So_phieu_header"
        '
        'So_phieu
        '
        Me.So_phieu.DataPropertyName = "So_phieu"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.So_phieu.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.So_phieu, "So_phieu")
        Me.So_phieu.Name = "So_phieu"
        '
        'Ngay_thu
        '
        Me.Ngay_thu.DataPropertyName = "Ngay_thu"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Format = "dd/MM/yyyy"
        Me.Ngay_thu.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.Ngay_thu, "Ngay_thu")
        Me.Ngay_thu.Name = "Ngay_thu"
        Me.Ngay_thu.ReadOnly = True
        '
        'Ma_sv
        '
        Me.Ma_sv.DataPropertyName = "Ma_sv"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ma_sv.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.Ma_sv, "Ma_sv")
        Me.Ma_sv.Name = "Ma_sv"
        Me.Ma_sv.ReadOnly = True
        '
        'Ho_ten
        '
        Me.Ho_ten.DataPropertyName = "Ho_ten"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ho_ten.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.Ho_ten, "Ho_ten")
        Me.Ho_ten.Name = "Ho_ten"
        Me.Ho_ten.ReadOnly = True
        '
        'Ngay_sinh
        '
        Me.Ngay_sinh.DataPropertyName = "Ngay_sinh"
        resources.ApplyResources(Me.Ngay_sinh, "Ngay_sinh")
        Me.Ngay_sinh.Name = "Ngay_sinh"
        '
        'Gioi_tinh
        '
        Me.Gioi_tinh.DataPropertyName = "Gioi_tinh"
        resources.ApplyResources(Me.Gioi_tinh, "Gioi_tinh")
        Me.Gioi_tinh.Name = "Gioi_tinh"
        '
        'Ten_lop
        '
        Me.Ten_lop.DataPropertyName = "Ten_lop"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Ten_lop.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.Ten_lop, "Ten_lop")
        Me.Ten_lop.Name = "Ten_lop"
        '
        'So_tien
        '
        Me.So_tien.DataPropertyName = "So_tien"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle11.Format = "N0"
        Me.So_tien.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.So_tien, "So_tien")
        Me.So_tien.Name = "So_tien"
        Me.So_tien.ReadOnly = True
        '
        'Noi_dung
        '
        Me.Noi_dung.DataPropertyName = "Noi_dung"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Noi_dung.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.Noi_dung, "Noi_dung")
        Me.Noi_dung.Name = "Noi_dung"
        '
        'Nguoi_thu
        '
        Me.Nguoi_thu.DataPropertyName = "Nguoi_thu"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Nguoi_thu.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.Nguoi_thu, "Nguoi_thu")
        Me.Nguoi_thu.Name = "Nguoi_thu"
        '
        'Duyet_phieu
        '
        Me.Duyet_phieu.DataPropertyName = "Duyet_phieu"
        resources.ApplyResources(Me.Duyet_phieu, "Duyet_phieu")
        Me.Duyet_phieu.Name = "Duyet_phieu"
        Me.Duyet_phieu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Duyet_phieu.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Ghi_chu
        '
        Me.Ghi_chu.DataPropertyName = "Ghi_chu"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ghi_chu.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.Ghi_chu, "Ghi_chu")
        Me.Ghi_chu.Name = "Ghi_chu"
        '
        'CreateUserName
        '
        Me.CreateUserName.DataPropertyName = "CreateUserName"
        resources.ApplyResources(Me.CreateUserName, "CreateUserName")
        Me.CreateUserName.Name = "CreateUserName"
        Me.CreateUserName.ReadOnly = True
        '
        'optTrucThu
        '
        resources.ApplyResources(Me.optTrucThu, "optTrucThu")
        Me.optTrucThu.BackColor = System.Drawing.Color.Transparent
        Me.optTrucThu.Checked = True
        Me.optTrucThu.Name = "optTrucThu"
        Me.optTrucThu.TabStop = True
        Me.optTrucThu.UseVisualStyleBackColor = False
        '
        'cmbHinhthucThu
        '
        Me.cmbHinhthucThu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHinhthucThu.Items.AddRange(New Object() {resources.GetString("cmbHinhthucThu.Items"), resources.GetString("cmbHinhthucThu.Items1"), resources.GetString("cmbHinhthucThu.Items2")})
        resources.ApplyResources(Me.cmbHinhthucThu, "cmbHinhthucThu")
        Me.cmbHinhthucThu.Name = "cmbHinhthucThu"
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.Name = "Label24"
        '
        'txtSo_phieu
        '
        resources.ApplyResources(Me.txtSo_phieu, "txtSo_phieu")
        Me.txtSo_phieu.Name = "txtSo_phieu"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'cmbID_thu_chi
        '
        resources.ApplyResources(Me.cmbID_thu_chi, "cmbID_thu_chi")
        Me.cmbID_thu_chi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_thu_chi.Name = "cmbID_thu_chi"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cmbID_doi_tuong_hoc_phi
        '
        Me.cmbID_doi_tuong_hoc_phi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_doi_tuong_hoc_phi.DropDownWidth = 250
        resources.ApplyResources(Me.cmbID_doi_tuong_hoc_phi, "cmbID_doi_tuong_hoc_phi")
        Me.cmbID_doi_tuong_hoc_phi.Name = "cmbID_doi_tuong_hoc_phi"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'txtMa_sv
        '
        resources.ApplyResources(Me.txtMa_sv, "txtMa_sv")
        Me.txtMa_sv.Name = "txtMa_sv"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
        '
        'cmbLoai_thu
        '
        Me.cmbLoai_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbLoai_thu.Items.AddRange(New Object() {resources.GetString("cmbLoai_thu.Items"), resources.GetString("cmbLoai_thu.Items1")})
        resources.ApplyResources(Me.cmbLoai_thu, "cmbLoai_thu")
        Me.cmbLoai_thu.Name = "cmbLoai_thu"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'lvKhoanLePhi
        '
        resources.ApplyResources(Me.lvKhoanLePhi, "lvKhoanLePhi")
        Me.lvKhoanLePhi.CheckBoxes = True
        Me.lvKhoanLePhi.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Ten_thu_chi})
        Me.lvKhoanLePhi.FullRowSelect = True
        Me.lvKhoanLePhi.GridLines = True
        Me.lvKhoanLePhi.Name = "lvKhoanLePhi"
        Me.lvKhoanLePhi.UseCompatibleStateImageBehavior = False
        Me.lvKhoanLePhi.View = System.Windows.Forms.View.Details
        '
        'Ten_thu_chi
        '
        resources.ApplyResources(Me.Ten_thu_chi, "Ten_thu_chi")
        '
        'cmbDot_thu
        '
        Me.cmbDot_thu.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDot_thu.Items.AddRange(New Object() {resources.GetString("cmbDot_thu.Items"), resources.GetString("cmbDot_thu.Items1"), resources.GetString("cmbDot_thu.Items2"), resources.GetString("cmbDot_thu.Items3"), resources.GetString("cmbDot_thu.Items4"), resources.GetString("cmbDot_thu.Items5"), resources.GetString("cmbDot_thu.Items6"), resources.GetString("cmbDot_thu.Items7"), resources.GetString("cmbDot_thu.Items8"), resources.GetString("cmbDot_thu.Items9")})
        resources.ApplyResources(Me.cmbDot_thu, "cmbDot_thu")
        Me.cmbDot_thu.Name = "cmbDot_thu"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'txtKy_hieu
        '
        resources.ApplyResources(Me.txtKy_hieu, "txtKy_hieu")
        Me.txtKy_hieu.Name = "txtKy_hieu"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.Name = "Label13"
        '
        'chkAllKhoanThu
        '
        resources.ApplyResources(Me.chkAllKhoanThu, "chkAllKhoanThu")
        Me.chkAllKhoanThu.BackColor = System.Drawing.SystemColors.Window
        Me.chkAllKhoanThu.Name = "chkAllKhoanThu"
        Me.chkAllKhoanThu.UseVisualStyleBackColor = False
        '
        'chkPhieu_duyet
        '
        Me.chkPhieu_duyet.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.chkPhieu_duyet, "chkPhieu_duyet")
        Me.chkPhieu_duyet.Name = "chkPhieu_duyet"
        Me.chkPhieu_duyet.UseVisualStyleBackColor = False
        '
        'lblSo_sv
        '
        Me.lblSo_sv.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblSo_sv, "lblSo_sv")
        Me.lblSo_sv.ForeColor = System.Drawing.Color.Brown
        Me.lblSo_sv.Name = "lblSo_sv"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'cmbID_doi_tuong_CS
        '
        Me.cmbID_doi_tuong_CS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbID_doi_tuong_CS.DropDownWidth = 250
        resources.ApplyResources(Me.cmbID_doi_tuong_CS, "cmbID_doi_tuong_CS")
        Me.cmbID_doi_tuong_CS.Name = "cmbID_doi_tuong_CS"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'txtNguoi_tao
        '
        resources.ApplyResources(Me.txtNguoi_tao, "txtNguoi_tao")
        Me.txtNguoi_tao.Name = "txtNguoi_tao"
        '
        'lblNguoi_tao
        '
        Me.lblNguoi_tao.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.lblNguoi_tao, "lblNguoi_tao")
        Me.lblNguoi_tao.Name = "lblNguoi_tao"
        '
        'trvLop
        '
        resources.ApplyResources(Me.trvLop, "trvLop")
        Me.trvLop.BackColor = System.Drawing.Color.Transparent
        Me.trvLop.dtLop = Nothing
        Me.trvLop.Name = "trvLop"
        '
        'frmBienLaiThuChiList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.txtNguoi_tao)
        Me.Controls.Add(Me.lblNguoi_tao)
        Me.Controls.Add(Me.cmbID_doi_tuong_CS)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.lblSo_sv)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.chkPhieu_duyet)
        Me.Controls.Add(Me.chkAllKhoanThu)
        Me.Controls.Add(Me.txtKy_hieu)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.grdViewBienLai)
        Me.Controls.Add(Me.cmbDot_thu)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lvKhoanLePhi)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.cmbLoai_thu)
        Me.Controls.Add(Me.txtMa_sv)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbID_doi_tuong_hoc_phi)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbID_thu_chi)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtNguoi_thu)
        Me.Controls.Add(Me.txtSo_phieu)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbHinhthucThu)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.trvLop)
        Me.Controls.Add(Me.optTrucThu)
        Me.Controls.Add(Me.cmbLan_thu)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblSo_phieu)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblVND)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.chkPhieu_huy)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.optPhieu_chi)
        Me.Controls.Add(Me.optPhieu_thu)
        Me.Controls.Add(Me.dtpTu_ngay)
        Me.Controls.Add(Me.dtpDen_ngay)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmbHoc_ky)
        Me.Controls.Add(Me.cmbNam_hoc)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.ToolStrip)
        Me.KeyPreview = True
        Me.Name = "frmBienLaiThuChiList"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        CType(Me.grdViewBienLai, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
