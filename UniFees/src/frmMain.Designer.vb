<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.staInfo = New System.Windows.Forms.StatusStrip()
        Me.staInfo1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.staInfo2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPhienban = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.mnuUniSoft = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSinhVien = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHocPhi = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTimKiem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHeThong = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDanhMuc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTroGiup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFeedback = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDocHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInfo = New System.Windows.Forms.ToolStripMenuItem()
        Me.UiPanelManager1 = New Janus.Windows.UI.Dock.UIPanelManager(Me.components)
        Me.uiUniFees = New Janus.Windows.UI.Dock.UIPanelGroup()
        Me.uiSinhVien = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiNhapTruongContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.tvSinhVien = New System.Windows.Forms.TreeView()
        Me.uiHocPhi = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiPanel0Container = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.tvHocPhi = New System.Windows.Forms.TreeView()
        Me.imgFees = New System.Windows.Forms.ImageList(Me.components)
        Me.uiHeThong = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiBaoCaoContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.tvHeThong = New System.Windows.Forms.TreeView()
        Me.uiDanhMuc = New Janus.Windows.UI.Dock.UIPanel()
        Me.uiDanhMucContainer = New Janus.Windows.UI.Dock.UIPanelInnerContainer()
        Me.trvDanhMuc = New System.Windows.Forms.TreeView()
        Me.tvDiem = New System.Windows.Forms.TreeView()
        Me.tvXetDuyet = New System.Windows.Forms.TreeView()
        Me.tvTimKiemThongKe = New System.Windows.Forms.TreeView()
        Me.tvDanhGiaGiangVien = New System.Windows.Forms.TreeView()
        Me.imgSystem = New System.Windows.Forms.ImageList(Me.components)
        Me.imgStudent = New System.Windows.Forms.ImageList(Me.components)
        Me.imgCategory = New System.Windows.Forms.ImageList(Me.components)
        Me.imgTimKiemThongKe = New System.Windows.Forms.ImageList(Me.components)
        Me.staInfo.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uiUniFees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiUniFees.SuspendLayout()
        CType(Me.uiSinhVien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiSinhVien.SuspendLayout()
        Me.uiNhapTruongContainer.SuspendLayout()
        CType(Me.uiHocPhi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiHocPhi.SuspendLayout()
        Me.uiPanel0Container.SuspendLayout()
        CType(Me.uiHeThong, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiHeThong.SuspendLayout()
        Me.uiBaoCaoContainer.SuspendLayout()
        CType(Me.uiDanhMuc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uiDanhMuc.SuspendLayout()
        Me.uiDanhMucContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'staInfo
        '
        Me.staInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.staInfo1, Me.staInfo2, Me.ToolStripStatusLabel1, Me.lblPhienban})
        resources.ApplyResources(Me.staInfo, "staInfo")
        Me.staInfo.Name = "staInfo"
        Me.staInfo.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'staInfo1
        '
        Me.staInfo1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.staInfo1.LinkBehavior = System.Windows.Forms.LinkBehavior.AlwaysUnderline
        Me.staInfo1.Name = "staInfo1"
        resources.ApplyResources(Me.staInfo1, "staInfo1")
        '
        'staInfo2
        '
        Me.staInfo2.Name = "staInfo2"
        resources.ApplyResources(Me.staInfo2, "staInfo2")
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        '
        'lblPhienban
        '
        resources.ApplyResources(Me.lblPhienban, "lblPhienban")
        Me.lblPhienban.Name = "lblPhienban"
        '
        'MenuStrip1
        '
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUniSoft, Me.mnuSinhVien, Me.mnuHocPhi, Me.mnuTimKiem, Me.mnuHeThong, Me.mnuDanhMuc, Me.mnuTroGiup})
        Me.MenuStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'mnuUniSoft
        '
        resources.ApplyResources(Me.mnuUniSoft, "mnuUniSoft")
        Me.mnuUniSoft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.mnuUniSoft.Image = Global.UniFees.My.Resources.Resources.LogoEvrenia
        Me.mnuUniSoft.Name = "mnuUniSoft"
        Me.mnuUniSoft.Padding = New System.Windows.Forms.Padding(0)
        '
        'mnuSinhVien
        '
        resources.ApplyResources(Me.mnuSinhVien, "mnuSinhVien")
        Me.mnuSinhVien.Name = "mnuSinhVien"
        '
        'mnuHocPhi
        '
        resources.ApplyResources(Me.mnuHocPhi, "mnuHocPhi")
        Me.mnuHocPhi.Name = "mnuHocPhi"
        '
        'mnuTimKiem
        '
        Me.mnuTimKiem.Image = Global.UniFees.My.Resources.Resources.search_pointer
        Me.mnuTimKiem.Name = "mnuTimKiem"
        resources.ApplyResources(Me.mnuTimKiem, "mnuTimKiem")
        '
        'mnuHeThong
        '
        resources.ApplyResources(Me.mnuHeThong, "mnuHeThong")
        Me.mnuHeThong.Name = "mnuHeThong"
        '
        'mnuDanhMuc
        '
        resources.ApplyResources(Me.mnuDanhMuc, "mnuDanhMuc")
        Me.mnuDanhMuc.Name = "mnuDanhMuc"
        '
        'mnuTroGiup
        '
        Me.mnuTroGiup.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFeedback, Me.mnuDocHelp, Me.mnuInfo})
        resources.ApplyResources(Me.mnuTroGiup, "mnuTroGiup")
        Me.mnuTroGiup.Name = "mnuTroGiup"
        '
        'mnuFeedback
        '
        resources.ApplyResources(Me.mnuFeedback, "mnuFeedback")
        Me.mnuFeedback.Name = "mnuFeedback"
        '
        'mnuDocHelp
        '
        resources.ApplyResources(Me.mnuDocHelp, "mnuDocHelp")
        Me.mnuDocHelp.Name = "mnuDocHelp"
        '
        'mnuInfo
        '
        resources.ApplyResources(Me.mnuInfo, "mnuInfo")
        Me.mnuInfo.Name = "mnuInfo"
        '
        'UiPanelManager1
        '
        Me.UiPanelManager1.ContainerControl = Me
        Me.UiPanelManager1.PanelPadding.Bottom = CType(resources.GetObject("UiPanelManager1.PanelPadding.Bottom"), Integer)
        Me.UiPanelManager1.PanelPadding.Left = CType(resources.GetObject("UiPanelManager1.PanelPadding.Left"), Integer)
        Me.UiPanelManager1.PanelPadding.Right = CType(resources.GetObject("UiPanelManager1.PanelPadding.Right"), Integer)
        Me.UiPanelManager1.PanelPadding.Top = CType(resources.GetObject("UiPanelManager1.PanelPadding.Top"), Integer)
        resources.ApplyResources(Me.UiPanelManager1, "UiPanelManager1")
        Me.UiPanelManager1.VisualStyle = CType(3, Janus.Windows.UI.Dock.PanelVisualStyle)
        Me.uiUniFees.Id = New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b")
        Me.uiUniFees.StaticGroup = True
        Me.uiSinhVien.Id = New System.Guid("ff74cab3-27f2-4b18-854a-29a03dc03a3e")
        Me.uiUniFees.Panels.Add(Me.uiSinhVien)
        Me.uiHocPhi.Id = New System.Guid("ff578138-7edd-4bd1-a0e6-480d38bca4b5")
        Me.uiUniFees.Panels.Add(Me.uiHocPhi)
        Me.uiHeThong.Id = New System.Guid("8a1fd126-a11b-47ac-9086-b43b6c756090")
        Me.uiUniFees.Panels.Add(Me.uiHeThong)
        Me.uiDanhMuc.Id = New System.Guid("d7246853-190f-40ef-8bd0-6737b23410f7")
        Me.uiUniFees.Panels.Add(Me.uiDanhMuc)
        Me.UiPanelManager1.Panels.Add(Me.uiUniFees)
        Me.UiPanelManager1.BeginPanelInfo()
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), CType(0, Janus.Windows.UI.Dock.PanelDockStyle), True, New System.Drawing.Size(220, 509), True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ff74cab3-27f2-4b18-854a-29a03dc03a3e"), New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("ff578138-7edd-4bd1-a0e6-480d38bca4b5"), New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("8a1fd126-a11b-47ac-9086-b43b6c756090"), New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("d7246853-190f-40ef-8bd0-6737b23410f7"), New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), -1, True)
        Me.UiPanelManager1.AddDockPanelInfo(New System.Guid("7540e398-9d20-4f6b-9c0f-fa0b63fc89df"), CType(1, Janus.Windows.UI.Dock.PanelDockStyle), New System.Drawing.Size(592, 200), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("a10cc575-6ad6-4c91-a191-4fe7f2165d6b"), CType(4, Janus.Windows.UI.Dock.PanelGroupStyle), True, New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ff74cab3-27f2-4b18-854a-29a03dc03a3e"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("5a58ab10-3a81-4051-b98a-85590b982d72"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("de2964f9-0a6f-4f34-a819-116f727d28b3"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("29759ca1-2253-43c6-acb2-6cdd775af895"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("8a1fd126-a11b-47ac-9086-b43b6c756090"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("d7246853-190f-40ef-8bd0-6737b23410f7"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("90e44702-82ec-484a-882f-c80261df9cae"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.AddFloatingPanelInfo(New System.Guid("ff578138-7edd-4bd1-a0e6-480d38bca4b5"), New System.Drawing.Point(-1, -1), New System.Drawing.Size(-1, -1), False)
        Me.UiPanelManager1.EndPanelInfo()
        '
        'uiUniFees
        '
        resources.ApplyResources(Me.uiUniFees, "uiUniFees")
        Me.uiUniFees.GroupStyle = CType(4, Janus.Windows.UI.Dock.PanelGroupStyle)
        Me.uiUniFees.Name = "uiUniFees"
        Me.uiUniFees.SelectedPanel = Me.uiSinhVien
        '
        'uiSinhVien
        '
        resources.ApplyResources(Me.uiSinhVien, "uiSinhVien")
        Me.uiSinhVien.InnerContainer = Me.uiNhapTruongContainer
        Me.uiSinhVien.Name = "uiSinhVien"
        Me.uiSinhVien.Tag = "1"
        '
        'uiNhapTruongContainer
        '
        Me.uiNhapTruongContainer.Controls.Add(Me.tvSinhVien)
        resources.ApplyResources(Me.uiNhapTruongContainer, "uiNhapTruongContainer")
        Me.uiNhapTruongContainer.Name = "uiNhapTruongContainer"
        '
        'tvSinhVien
        '
        Me.tvSinhVien.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvSinhVien, "tvSinhVien")
        Me.tvSinhVien.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvSinhVien.FullRowSelect = True
        Me.tvSinhVien.HideSelection = False
        Me.tvSinhVien.ItemHeight = 40
        Me.tvSinhVien.Name = "tvSinhVien"
        Me.tvSinhVien.ShowLines = False
        Me.tvSinhVien.ShowPlusMinus = False
        Me.tvSinhVien.ShowRootLines = False
        '
        'uiHocPhi
        '
        resources.ApplyResources(Me.uiHocPhi, "uiHocPhi")
        Me.uiHocPhi.InnerContainer = Me.uiPanel0Container
        Me.uiHocPhi.Name = "uiHocPhi"
        Me.uiHocPhi.Tag = "3"
        '
        'uiPanel0Container
        '
        Me.uiPanel0Container.Controls.Add(Me.tvHocPhi)
        resources.ApplyResources(Me.uiPanel0Container, "uiPanel0Container")
        Me.uiPanel0Container.Name = "uiPanel0Container"
        '
        'tvHocPhi
        '
        Me.tvHocPhi.BackColor = System.Drawing.SystemColors.Window
        Me.tvHocPhi.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvHocPhi, "tvHocPhi")
        Me.tvHocPhi.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvHocPhi.FullRowSelect = True
        Me.tvHocPhi.HideSelection = False
        Me.tvHocPhi.ImageList = Me.imgFees
        Me.tvHocPhi.ItemHeight = 40
        Me.tvHocPhi.Name = "tvHocPhi"
        Me.tvHocPhi.ShowLines = False
        Me.tvHocPhi.ShowPlusMinus = False
        Me.tvHocPhi.ShowRootLines = False
        '
        'imgFees
        '
        Me.imgFees.ImageStream = CType(resources.GetObject("imgFees.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgFees.TransparentColor = System.Drawing.Color.Transparent
        Me.imgFees.Images.SetKeyName(0, "msn.png")
        Me.imgFees.Images.SetKeyName(1, "free_for_job.png")
        Me.imgFees.Images.SetKeyName(2, "acrobat.png")
        Me.imgFees.Images.SetKeyName(3, "notepad.png")
        Me.imgFees.Images.SetKeyName(4, "vlc.png")
        Me.imgFees.Images.SetKeyName(5, "antivirus.png")
        Me.imgFees.Images.SetKeyName(6, "recycling_bin_empty.png")
        Me.imgFees.Images.SetKeyName(7, "rss.png")
        Me.imgFees.Images.SetKeyName(8, "calc.png")
        Me.imgFees.Images.SetKeyName(9, "canary.png")
        Me.imgFees.Images.SetKeyName(10, "paint.png")
        Me.imgFees.Images.SetKeyName(11, "forms.png")
        Me.imgFees.Images.SetKeyName(12, "billing.png")
        Me.imgFees.Images.SetKeyName(13, "report_check.png")
        Me.imgFees.Images.SetKeyName(14, "category_small.png")
        Me.imgFees.Images.SetKeyName(15, "directory_object_class.ico")
        Me.imgFees.Images.SetKeyName(16, "mail.png")
        Me.imgFees.Images.SetKeyName(17, "control_panel.png")
        Me.imgFees.Images.SetKeyName(18, "documents.png")
        Me.imgFees.Images.SetKeyName(19, "winrar.png")
        Me.imgFees.Images.SetKeyName(20, "picasa_ico.png")
        Me.imgFees.Images.SetKeyName(21, "coordinate.png")
        Me.imgFees.Images.SetKeyName(22, "research.png")
        Me.imgFees.Images.SetKeyName(23, "news.png")
        Me.imgFees.Images.SetKeyName(24, "scratchpad.png")
        Me.imgFees.Images.SetKeyName(25, "contacts.png")
        Me.imgFees.Images.SetKeyName(26, "control_panel.png")
        Me.imgFees.Images.SetKeyName(27, "documents.png")
        Me.imgFees.Images.SetKeyName(28, "winrar.png")
        Me.imgFees.Images.SetKeyName(29, "picasa_ico.png")
        Me.imgFees.Images.SetKeyName(30, "coordinate.png")
        Me.imgFees.Images.SetKeyName(31, "news.png")
        '
        'uiHeThong
        '
        resources.ApplyResources(Me.uiHeThong, "uiHeThong")
        Me.uiHeThong.InnerContainer = Me.uiBaoCaoContainer
        Me.uiHeThong.Name = "uiHeThong"
        Me.uiHeThong.Tag = "6"
        '
        'uiBaoCaoContainer
        '
        Me.uiBaoCaoContainer.Controls.Add(Me.tvHeThong)
        resources.ApplyResources(Me.uiBaoCaoContainer, "uiBaoCaoContainer")
        Me.uiBaoCaoContainer.Name = "uiBaoCaoContainer"
        '
        'tvHeThong
        '
        Me.tvHeThong.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvHeThong, "tvHeThong")
        Me.tvHeThong.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvHeThong.FullRowSelect = True
        Me.tvHeThong.HideSelection = False
        Me.tvHeThong.ItemHeight = 40
        Me.tvHeThong.Name = "tvHeThong"
        Me.tvHeThong.ShowLines = False
        Me.tvHeThong.ShowPlusMinus = False
        Me.tvHeThong.ShowRootLines = False
        '
        'uiDanhMuc
        '
        resources.ApplyResources(Me.uiDanhMuc, "uiDanhMuc")
        Me.uiDanhMuc.InnerContainer = Me.uiDanhMucContainer
        Me.uiDanhMuc.Name = "uiDanhMuc"
        Me.uiDanhMuc.Tag = "7"
        '
        'uiDanhMucContainer
        '
        Me.uiDanhMucContainer.Controls.Add(Me.trvDanhMuc)
        resources.ApplyResources(Me.uiDanhMucContainer, "uiDanhMucContainer")
        Me.uiDanhMucContainer.Name = "uiDanhMucContainer"
        '
        'trvDanhMuc
        '
        Me.trvDanhMuc.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.trvDanhMuc, "trvDanhMuc")
        Me.trvDanhMuc.ForeColor = System.Drawing.Color.DarkGreen
        Me.trvDanhMuc.FullRowSelect = True
        Me.trvDanhMuc.HideSelection = False
        Me.trvDanhMuc.ItemHeight = 40
        Me.trvDanhMuc.Name = "trvDanhMuc"
        Me.trvDanhMuc.ShowLines = False
        Me.trvDanhMuc.ShowPlusMinus = False
        Me.trvDanhMuc.ShowRootLines = False
        '
        'tvDiem
        '
        Me.tvDiem.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvDiem, "tvDiem")
        Me.tvDiem.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvDiem.FullRowSelect = True
        Me.tvDiem.HideSelection = False
        Me.tvDiem.ItemHeight = 40
        Me.tvDiem.LineColor = System.Drawing.Color.Empty
        Me.tvDiem.Name = "tvDiem"
        Me.tvDiem.ShowLines = False
        Me.tvDiem.ShowPlusMinus = False
        Me.tvDiem.ShowRootLines = False
        '
        'tvXetDuyet
        '
        Me.tvXetDuyet.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvXetDuyet, "tvXetDuyet")
        Me.tvXetDuyet.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvXetDuyet.FullRowSelect = True
        Me.tvXetDuyet.HideSelection = False
        Me.tvXetDuyet.ItemHeight = 40
        Me.tvXetDuyet.LineColor = System.Drawing.Color.Empty
        Me.tvXetDuyet.Name = "tvXetDuyet"
        Me.tvXetDuyet.ShowLines = False
        Me.tvXetDuyet.ShowPlusMinus = False
        Me.tvXetDuyet.ShowRootLines = False
        '
        'tvTimKiemThongKe
        '
        Me.tvTimKiemThongKe.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvTimKiemThongKe, "tvTimKiemThongKe")
        Me.tvTimKiemThongKe.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvTimKiemThongKe.FullRowSelect = True
        Me.tvTimKiemThongKe.HideSelection = False
        Me.tvTimKiemThongKe.ItemHeight = 40
        Me.tvTimKiemThongKe.LineColor = System.Drawing.Color.Empty
        Me.tvTimKiemThongKe.Name = "tvTimKiemThongKe"
        Me.tvTimKiemThongKe.ShowLines = False
        Me.tvTimKiemThongKe.ShowPlusMinus = False
        Me.tvTimKiemThongKe.ShowRootLines = False
        '
        'tvDanhGiaGiangVien
        '
        Me.tvDanhGiaGiangVien.BorderStyle = System.Windows.Forms.BorderStyle.None
        resources.ApplyResources(Me.tvDanhGiaGiangVien, "tvDanhGiaGiangVien")
        Me.tvDanhGiaGiangVien.ForeColor = System.Drawing.Color.DarkGreen
        Me.tvDanhGiaGiangVien.FullRowSelect = True
        Me.tvDanhGiaGiangVien.HideSelection = False
        Me.tvDanhGiaGiangVien.ItemHeight = 40
        Me.tvDanhGiaGiangVien.LineColor = System.Drawing.Color.Empty
        Me.tvDanhGiaGiangVien.Name = "tvDanhGiaGiangVien"
        Me.tvDanhGiaGiangVien.ShowLines = False
        Me.tvDanhGiaGiangVien.ShowPlusMinus = False
        Me.tvDanhGiaGiangVien.ShowRootLines = False
        '
        'imgSystem
        '
        Me.imgSystem.ImageStream = CType(resources.GetObject("imgSystem.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgSystem.TransparentColor = System.Drawing.Color.Transparent
        Me.imgSystem.Images.SetKeyName(0, "key_yellow.png")
        Me.imgSystem.Images.SetKeyName(1, "applications_system (1).png")
        Me.imgSystem.Images.SetKeyName(2, "report.png")
        Me.imgSystem.Images.SetKeyName(3, "checkmark (1).png")
        '
        'imgStudent
        '
        Me.imgStudent.ImageStream = CType(resources.GetObject("imgStudent.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgStudent.TransparentColor = System.Drawing.Color.Transparent
        Me.imgStudent.Images.SetKeyName(0, "student_id24.png")
        Me.imgStudent.Images.SetKeyName(1, "directory_object_class.ico")
        Me.imgStudent.Images.SetKeyName(2, "checkmark (1).png")
        '
        'imgCategory
        '
        Me.imgCategory.ImageStream = CType(resources.GetObject("imgCategory.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgCategory.TransparentColor = System.Drawing.Color.Transparent
        Me.imgCategory.Images.SetKeyName(0, "documents.png")
        Me.imgCategory.Images.SetKeyName(1, "tasks.png")
        Me.imgCategory.Images.SetKeyName(2, "recycling_bin_full.png")
        Me.imgCategory.Images.SetKeyName(3, "paint.png")
        Me.imgCategory.Images.SetKeyName(4, "billing.png")
        Me.imgCategory.Images.SetKeyName(5, "vlc.png")
        Me.imgCategory.Images.SetKeyName(6, "documents.png")
        Me.imgCategory.Images.SetKeyName(7, "msn.png")
        Me.imgCategory.Images.SetKeyName(8, "report_check.png")
        Me.imgCategory.Images.SetKeyName(9, "rss.png")
        Me.imgCategory.Images.SetKeyName(10, "checkmark (1).png")
        '
        'imgTimKiemThongKe
        '
        Me.imgTimKiemThongKe.ImageStream = CType(resources.GetObject("imgTimKiemThongKe.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgTimKiemThongKe.TransparentColor = System.Drawing.Color.Transparent
        Me.imgTimKiemThongKe.Images.SetKeyName(0, "search (1).png")
        Me.imgTimKiemThongKe.Images.SetKeyName(1, "binoculars.png")
        Me.imgTimKiemThongKe.Images.SetKeyName(2, "music.png")
        Me.imgTimKiemThongKe.Images.SetKeyName(3, "calculator (1).png")
        Me.imgTimKiemThongKe.Images.SetKeyName(4, "flipchart.png")
        Me.imgTimKiemThongKe.Images.SetKeyName(5, "tunein.png")
        Me.imgTimKiemThongKe.Images.SetKeyName(6, "paint (1).png")
        Me.imgTimKiemThongKe.Images.SetKeyName(7, "tasks (2).png")
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        resources.ApplyResources(Me, "$this")
        Me.Controls.Add(Me.uiUniFees)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.staInfo)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.staInfo.ResumeLayout(False)
        Me.staInfo.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.UiPanelManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uiUniFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiUniFees.ResumeLayout(False)
        CType(Me.uiSinhVien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiSinhVien.ResumeLayout(False)
        Me.uiNhapTruongContainer.ResumeLayout(False)
        CType(Me.uiHocPhi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiHocPhi.ResumeLayout(False)
        Me.uiPanel0Container.ResumeLayout(False)
        CType(Me.uiHeThong, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiHeThong.ResumeLayout(False)
        Me.uiBaoCaoContainer.ResumeLayout(False)
        CType(Me.uiDanhMuc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uiDanhMuc.ResumeLayout(False)
        Me.uiDanhMucContainer.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents staInfo As System.Windows.Forms.StatusStrip
    Friend WithEvents mnuSinhVien As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHeThong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents uiUniFees As Janus.Windows.UI.Dock.UIPanelGroup
    Friend WithEvents uiPanel1 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiNhapTruongContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents uiPanel2 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel3 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel4 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel5 As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiBaoCaoContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents tvSinhVien As System.Windows.Forms.TreeView
    Friend WithEvents tvDiem As System.Windows.Forms.TreeView
    Friend WithEvents tvXetDuyet As System.Windows.Forms.TreeView
    Friend WithEvents tvTimKiemThongKe As System.Windows.Forms.TreeView
    Friend WithEvents tvHeThong As System.Windows.Forms.TreeView
    Friend WithEvents imgFees As System.Windows.Forms.ImageList
    Friend WithEvents imgSystem As System.Windows.Forms.ImageList
    Friend WithEvents imgStudent As System.Windows.Forms.ImageList
    Friend WithEvents uiSinhVien As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiHeThong As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents staInfo1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents staInfo2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents uiDanhMuc As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiDanhMucContainer As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents trvDanhMuc As System.Windows.Forms.TreeView
    Friend WithEvents mnuDanhMuc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgCategory As System.Windows.Forms.ImageList
    Friend WithEvents mnuUniSoft As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents tvDanhGiaGiangVien As System.Windows.Forms.TreeView
    Friend WithEvents uiHocPhi As Janus.Windows.UI.Dock.UIPanel
    Friend WithEvents uiPanel0Container As Janus.Windows.UI.Dock.UIPanelInnerContainer
    Friend WithEvents mnuHocPhi As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tvHocPhi As System.Windows.Forms.TreeView
    Friend WithEvents mnuTroGiup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuInfo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDocHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFeedback As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTimKiem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents imgTimKiemThongKe As System.Windows.Forms.ImageList
    Friend WithEvents UiPanelManager1 As Janus.Windows.UI.Dock.UIPanelManager
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPhienban As System.Windows.Forms.ToolStripStatusLabel

End Class
