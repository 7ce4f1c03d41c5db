' Main window of the UniFees module. On load it checks the version and signs the user in, either
' with an auto-login argument from the command line or through the login dialog. It then fills
' tree views and drop-down menus from the user's permission list and reads system parameters. Tree
' nodes and menu items carry a permission ID in Tag. A double-click or menu click passes that Tag
' to Show_form, which maps the ID to a child form and hands it to FormSelected. FormSelected
' reuses an open child with the same Name, or else shows the new form maximized and posts a usage
' log entry.
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary
Imports GarviLin.UniLibrary.Entity

Public Class frmMain
    ''' <summary>
    ''' Set to True once the signed-in user's menus are built, just before system parameters are
    ''' read.
    ''' </summary>
    Private Loader As Boolean = False
    ''' <summary>
    ''' Filled from gDon_vi_su_dung the first time a form is logged, then reused for every later log
    ''' entry.
    ''' </summary>
    Private Don_vi_su_dung As String = ""
    ''' <summary>
    ''' Read in Show_form for function 5216 to choose between the two receipt list forms.
    ''' </summary>
    Private HoaDonDienTu_CongTy_TichHop As String = ""
    ''' <summary>
    ''' Only the value "1" lets functions 521, 524, 542, 543 and 547 open. Any other value,
    ''' including the empty start value, makes them show a notice instead.
    ''' </summary>
    Private Hoc_phi_tin_chi As String = ""

    Private Sub Doc_tham_so_he_thong()
        Dim clsTSHT As New GarviLin.BLL.Business.ThamSoHeThong_BLL
        ' Parameters are loaded with argument 5, and each Doc_tham_so call then looks up one named
        ' parameter in this same view.
        Dim dtvTSHT As DataView = clsTSHT.Load_ThamSoHeThong(5).DefaultView
        ' The globals set here feed FormSelected's log entry and the feedback link.
        gDon_vi_su_dung = clsTSHT.Doc_tham_so(dtvTSHT, "Don_vi_su_dung")
        gTen_truong = clsTSHT.Doc_tham_so(dtvTSHT, "Ten_truong")
        Hoc_phi_tin_chi = clsTSHT.Doc_tham_so(dtvTSHT, "Hoc_phi_tin_chi")

        Me.HoaDonDienTu_CongTy_TichHop = clsTSHT.Doc_tham_so(dtvTSHT, "HoaDonDienTu_CongTy_TichHop")
    End Sub

    ''' <summary>
    ''' Open MDI children are matched by Name, not by instance, so a newly built form of an
    ''' already-open kind is detected. The existing child is selected and True is returned, and the
    ''' new instance is never shown.
    ''' </summary>
    Private Function CheckFormExist(ByVal frm As Form) As Boolean
        For Each f As Form In Me.MdiChildren
            If f.Name = frm.Name Then
                f.Select()
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub FormSelected(ByVal frm As Form, ByVal FunctionID As String)
        ' When a matching child is already open, no usage log is posted either.
        If CheckFormExist(frm) Then

            Exit Sub

        End If

        ' The parent must be set before Show so the form opens inside this window rather than as a
        ' separate top-level window.
        frm.MdiParent = Me
        frm.StartPosition = Windows.Forms.FormStartPosition.CenterScreen
        frm.WindowState = FormWindowState.Maximized
        frm.Show()


        Dim objLogNguoiDung As New LogNguoiDung
        Dim push As New GarviLin.UniLibrary.PushNotification
        If (Don_vi_su_dung = "") Then
            Don_vi_su_dung = gDon_vi_su_dung
        End If
        objLogNguoiDung.Ma_truong = Don_vi_su_dung
        objLogNguoiDung.Ten_truong = gTen_truong
        objLogNguoiDung.Phan_he = "UniFees"
        objLogNguoiDung.Ma_chuc_nang = FunctionID
        ' Text is read after Show, so the logged function name is the caption the form has once
        ' its Load has run.
        objLogNguoiDung.Ten_chuc_nang = frm.Text
        objLogNguoiDung.Ten_nguoi_dung = gobjUser.UserName
        objLogNguoiDung.Ho_ten_nguoi_dung = gobjUser.FullName
        objLogNguoiDung.Ten_don_vi = gobjUser.Phong_ban
        ' The log is posted after the form is visible. An exception here reaches Show_form's Catch
        ' while the form stays open.
        push.postDataSendLogNguoidung(objLogNguoiDung)
    End Sub

    ''' <summary>
    ''' Builds one tree and one menu per permission group by scanning the whole permission list once
    ''' for each group. k indexes the item just added in that group. j walks the group's image list
    ''' but stops at the last image, so extra permissions reuse the last icon. Example: with 3
    ''' images and 5 permissions in group 1, the icons are 0, 1, 2, 2, 2.
    ''' </summary>
    Private Sub Load_chuc_nang()
        Dim i, k, j As Integer
        k = 0
        j = 0
        For i = 0 To gobjUser.Quyen.Count - 1
            If gobjUser.Quyen.Quyen(i).ID_nhom_quyen = 1 Then
                tvSinhVien.Nodes.Add(New TreeNode(gobjUser.Quyen.Quyen(i).Ten_quyen, 1, 1))
                ' Indexing by k assumes the tree and menu were empty before this loop, so index k
                ' is the item just added.
                tvSinhVien.Nodes(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                tvSinhVien.Nodes(k).ImageIndex = j
                tvSinhVien.Nodes(k).SelectedImageIndex = j
                ' Menu items get the shared mnuChuc_nang_Click handler, which reads their Tag the
                ' same way the tree double-click handler reads node tags.
                mnuSinhVien.DropDownItems.Add(gobjUser.Quyen.Quyen(i).Ten_quyen, Me.imgStudent.Images.Item(j), AddressOf mnuChuc_nang_Click)
                mnuSinhVien.DropDownItems(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                k = k + 1
                If j < imgStudent.Images.Count - 1 Then j = j + 1
            End If
        Next
        k = 0
        j = 0
        For i = 0 To gobjUser.Quyen.Count - 1
            If gobjUser.Quyen.Quyen(i).ID_nhom_quyen = 2 Then
                tvHocPhi.Nodes.Add(New TreeNode(gobjUser.Quyen.Quyen(i).Ten_quyen, 1, 1))
                tvHocPhi.Nodes(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                tvHocPhi.Nodes(k).ImageIndex = j
                tvHocPhi.Nodes(k).SelectedImageIndex = j
                mnuHocPhi.DropDownItems.Add(gobjUser.Quyen.Quyen(i).Ten_quyen, Me.imgFees.Images.Item(j), AddressOf mnuChuc_nang_Click)
                mnuHocPhi.DropDownItems(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                If j < imgFees.Images.Count - 1 Then j = j + 1
                k = k + 1
            End If
        Next
        k = 0
        j = 0
        For i = 0 To gobjUser.Quyen.Count - 1
            If gobjUser.Quyen.Quyen(i).ID_nhom_quyen = 3 Then
                tvHeThong.Nodes.Add(New TreeNode(gobjUser.Quyen.Quyen(i).Ten_quyen, 1, 1))
                tvHeThong.Nodes(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                tvHeThong.Nodes(k).ImageIndex = j
                tvHeThong.Nodes(k).SelectedImageIndex = j
                mnuHeThong.DropDownItems.Add(gobjUser.Quyen.Quyen(i).Ten_quyen, Me.imgSystem.Images.Item(j), AddressOf mnuChuc_nang_Click)
                mnuHeThong.DropDownItems(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                If j < imgSystem.Images.Count - 1 Then j = j + 1
                k = k + 1
            End If
        Next
        k = 0
        j = 0
        For i = 0 To gobjUser.Quyen.Count - 1
            If gobjUser.Quyen.Quyen(i).ID_nhom_quyen = 4 Then
                trvDanhMuc.Nodes.Add(New TreeNode(gobjUser.Quyen.Quyen(i).Ten_quyen, 1, 1))
                trvDanhMuc.Nodes(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                trvDanhMuc.Nodes(k).ImageIndex = j
                trvDanhMuc.Nodes(k).SelectedImageIndex = j
                mnuDanhMuc.DropDownItems.Add(gobjUser.Quyen.Quyen(i).Ten_quyen, Me.imgCategory.Images.Item(j), AddressOf mnuChuc_nang_Click)
                mnuDanhMuc.DropDownItems(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                If j < imgCategory.Images.Count - 1 Then j = j + 1
                k = k + 1
            End If
        Next
        ' Group 5 is appended to the same trvDanhMuc tree after group 4, so its nodes are
        ' addressed by Count - 1 rather than by k. Its menu items go to mnuTimKiem, where k starts
        ' again at zero.
        k = 0
        j = 0
        For i = 0 To gobjUser.Quyen.Count - 1
            If gobjUser.Quyen.Quyen(i).ID_nhom_quyen = 5 Then
                trvDanhMuc.Nodes.Add(New TreeNode(gobjUser.Quyen.Quyen(i).Ten_quyen, 1, 1))
                trvDanhMuc.Nodes(trvDanhMuc.Nodes.Count - 1).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                ' The image index follows imgTimKiemThongKe's count, but the tree draws icons from
                ' imgCategory as set in Panel_setting.
                trvDanhMuc.Nodes(trvDanhMuc.Nodes.Count - 1).ImageIndex = j
                trvDanhMuc.Nodes(trvDanhMuc.Nodes.Count - 1).SelectedImageIndex = j
                mnuTimKiem.DropDownItems.Add(gobjUser.Quyen.Quyen(i).Ten_quyen, Me.imgTimKiemThongKe.Images.Item(j), AddressOf mnuChuc_nang_Click)
                mnuTimKiem.DropDownItems(k).Tag = gobjUser.Quyen.Quyen(i).ID_quyen
                If j < imgTimKiemThongKe.Images.Count - 1 Then j = j + 1
                k = k + 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' FunctionID arrives as a Tag string, and Select Case compares it with integer literals
    ''' through VB conversion. An ID with no matching case leaves objTmp as Nothing, so no form
    ''' opens.
    ''' </summary>
    Private Sub Show_form(ByVal FunctionID As String)
        Try
            ' This is set before the Select, so even an ID that opens no form becomes the current
            ' help topic. A non-numeric Tag throws here and is reported by the Catch.
            gFunctionID = CInt(FunctionID)
            Dim objTmp As Form = Nothing

            Select Case FunctionID
                Case 511
                    objTmp = New frmLopList()
                Case 512
                    objTmp = New frmDanhSachLop()
                Case 521
                    ' When Hoc_phi_tin_chi is not exactly "1", the notice is shown and objTmp
                    ' stays Nothing, so no form opens and nothing is logged.
                    If Me.Hoc_phi_tin_chi = "1" Then
                        objTmp = New frmDanhSachDoiTuongNopHocPhi()
                    Else
                        Thongbao("Chức năng này chỉ áp dụng cho hình thức đào tạo tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If

                Case 522
                    objTmp = New frmDanhSachMienGiamHocPhi()
                Case 523
                    objTmp = New frmLapDanhSachKhoanNopNienChe()
                Case 524
                    If Me.Hoc_phi_tin_chi = "1" Then
                        objTmp = New frmLapDanhSachKhoanThuTinChi()
                    Else
                        Thongbao("Chức năng này chỉ áp dụng cho hình thức đào tạo tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Case 525
                    objTmp = New frmBienLaiThuChiList()
                Case 526
                    objTmp = New frmTongHopThuHocPhi()
                Case 527
                    objTmp = New frmTongHopThuLePhi()
                Case 528
                    objTmp = New frmThongTinTaiChinhSinhVien()
                Case 529
                    objTmp = New frmTongHopBaoCaoThuChi()
                Case 5210
                    objTmp = New frmBienLaiThuNganHangList()
                Case 5211
                    objTmp = New frmLapDanhSachKhoanThuHocLaiThiLai()
                Case 5212
                    objTmp = New frmHopDongDaoTaoList()
                Case 5213
                    objTmp = New frmTongHopThuHocPhiMonTinChi()
                Case 5214
                    objTmp = New frmDanhSachDoiTuongNopHocPhiNganh2()
                Case 5214
                    objTmp = New frmTongHopBaoCao()
                Case 5215
                    objTmp = New frmTongHopThuHocPhiTinChi()

                Case 5216
                    ' This is an exact, case-sensitive match against one value. Anything else,
                    ' including empty, opens the general list.
                    If (HoaDonDienTu_CongTy_TichHop = "VNPT") Then
                        objTmp = New frmBienLaiThuHoaDonDienTuListVNPT()

                    Else
                        objTmp = New frmBienLaiThuHoaDonDienTuList()


                    End If
                Case 5217
                    objTmp = New frmLapDanhSachKhoanThuNienCheNganh2()

                Case 5218
                    objTmp = New frmLapChiPhiThanhToanTheoLopTinChi()
                Case 5219
                    objTmp = New frmDanhSachDuyetHoTroSinhHoatPhi()
                Case 5220
                    objTmp = New frmTongHopDoiTruHocPhi()

                Case 5221
                    objTmp = New frmTongHopThongTinHoTro()
                Case 531
                    objTmp = New frmChangePassword()
                Case 532
                    objTmp = New frmThamSoHeThong()
                Case 533
                    objTmp = New frmTieuDeBaoCao()
                Case 534
                    objTmp = New frmThietLapHienThiBaoCao()
                Case 541
                    objTmp = New frmDMLoaiThuChi()
                Case 542
                    If Me.Hoc_phi_tin_chi = "1" Then
                        objTmp = New frmDMMucHocPhiTinChi()
                    Else
                        Thongbao("Chức năng này chỉ áp dụng cho hình thức đào tạo tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Case 543
                    If Me.Hoc_phi_tin_chi = "1" Then
                        objTmp = New GarviLin.Catalogue.frmDMDoiTuongHocPhi
                    Else
                        Thongbao("Chức năng này chỉ áp dụng cho hình thức đào tạo tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Case 544
                    objTmp = New frmBienLaiHoaDon
                Case 545
                    objTmp = New frmDMKhoanThuNhapHoc
                Case 546
                    objTmp = New frmDMMucBienLaiThuSoPhieu
                Case 547
                    If Me.Hoc_phi_tin_chi = "1" Then
                        objTmp = New frmDMMucHocPhiTinChiHocPhan
                    Else
                        Thongbao("Chức năng này chỉ áp dụng cho hình thức đào tạo tín chỉ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    End If
                Case 548
                    objTmp = New frmDMNganHangThanhToanOnline
                Case 551
                    objTmp = New frmTimKiemDonGian()
                Case 552
                    objTmp = New frmTimKiemNangCao()
                Case Else

            End Select

            ' Each case builds a new instance, which FormSelected drops unshown if a form with the
            ' same Name is already open.
            If objTmp IsNot Nothing Then
                Me.FormSelected(objTmp, FunctionID)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Applies a shared font, colour, row height and image list to four trees. Load_chuc_nang has
    ''' already set image indices that point into these lists.
    ''' </summary>
    Private Sub Panel_setting()
        Dim FontPanel As New Font("Arial", 10, FontStyle.Regular)
        Dim ColorPanel As Color = Color.DarkGreen

        tvSinhVien.ForeColor = ColorPanel
        tvSinhVien.ItemHeight = 30
        tvSinhVien.Font = FontPanel
        tvSinhVien.ImageList = Me.imgStudent
        tvHocPhi.ForeColor = ColorPanel
        tvHocPhi.ItemHeight = 30
        tvHocPhi.Font = FontPanel
        tvHocPhi.ImageList = Me.imgFees
        tvHeThong.ForeColor = ColorPanel
        tvHeThong.ItemHeight = 30
        tvHeThong.Font = FontPanel
        tvHeThong.ImageList = Me.imgSystem

        trvDanhMuc.ForeColor = ColorPanel
        trvDanhMuc.ItemHeight = 30
        trvDanhMuc.Font = FontPanel
        trvDanhMuc.ImageList = Me.imgCategory

    End Sub

    Private Sub frmMain_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

    End Sub

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A second command-line argument, when present, is taken as the auto-login value.
        Dim para() As String = Environment.GetCommandLineArgs()
        Dim Ret As Boolean = False
        Dim version_new As String = ""
        If para.Length > 1 Then
            gautologin = para(1)
        End If

        'Kiem tra version
        version_new = UCheckVersion()
        ' A return of "1" ends the process at once through End. Any other value is shown as the
        ' version label.
        If version_new = "1" Then
            End
        Else
            lblPhienban.Text = "Phiên bản: " & version_new
        End If


        ' Auto-login is tried first. The login dialog appears only when there is no argument or
        ' AutoLogin returns False.
        If gautologin <> "" Then
            If AutoLogin(gautologin) Then Ret = True
        End If
        If Ret = False Then

            Dim frm As New frmLogin
            frm.ShowDialog()
            ' frmLogin reports success by setting its Tag to 1, and any other Tag counts as a
            ' failed sign-in.
            If frm.Tag = 1 Then Ret = True
            frm.Dispose()
        End If
        ' Menus and parameters are in place before the user can click anything, so the parameter
        ' checks in Show_form always see loaded values.
        If Ret = True Then
            Load_chuc_nang()
            Panel_setting()

            Loader = True
            Doc_tham_so_he_thong()
            ' If the password fails the strength check, the change-password dialog is shown
            ' modally once. Loading then finishes whether or not the password was changed.
            If Not UniSoftSecurity.ValidatePasswordSafe(gobjUser.PassWord) Then
                Thongbao("Mật khẩu của bạn không an toàn, hãy thay đổi mật khẩu khác !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Dim frmchange As New frmChangePassword()
                frmchange.ShowDialog()
                frmchange.Dispose()
            End If
        Else
            ' Without a successful sign-in, the main window closes from inside its own Load
            ' handler.
            Me.Close()
        End If
    End Sub

    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F1 Then
            ' F1 reuses the help menu handler, passing Nothing for both arguments, since that
            ' handler ignores them.
            mnuDocHelp_Click(Nothing, Nothing)
        End If
        If e.KeyCode = Keys.F2 Then
            Dim objTmp As New frmTest()
            objTmp.ShowDialog()
            objTmp.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' One handler serves several trees. Because sender is an Object, SelectedNode and Tag are
    ''' resolved late, at run time.
    ''' </summary>
    Private Sub trvChuc_nang_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvSinhVien.DoubleClick, tvDiem.DoubleClick, tvXetDuyet.DoubleClick, tvTimKiemThongKe.DoubleClick, tvHeThong.DoubleClick, trvDanhMuc.DoubleClick, tvHocPhi.DoubleClick

        If sender.SelectedNode Is Nothing = False Then
            Show_form(sender.SelectedNode.Tag)
        End If

    End Sub

    ''' <summary>
    ''' This handler is attached in Load_chuc_nang through AddressOf rather than Handles. Here
    ''' sender is the clicked menu item.
    ''' </summary>
    Private Sub mnuChuc_nang_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If sender Is Nothing = False Then
            Show_form(sender.Tag)
        End If
    End Sub

    Private Sub mnuDocHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDocHelp.Click
        Dim objDMtmp As New DanhMuc_BLL
        Dim StrSQL As String
        Dim dtbQuyen As DataTable
        Dim ID_help As String = ""
        Dim address As String = ""
        ' Looks up the permission row for the last ID passed to Show_form. The help page suffix is
        ' taken from ID_help only when a row exists and the column is present; otherwise the help
        ' index page opens.
        StrSQL = "SELECT * FROM htQuyen WHERE ID_quyen=" & gFunctionID.ToString
        dtbQuyen = objDMtmp.LoadDanhMuc(StrSQL)
        If (dtbQuyen.Rows.Count > 0) AndAlso (dtbQuyen.Columns.Contains("ID_help")) Then
            ID_help = dtbQuyen.Rows(0)("ID_help").ToString
        End If
        If (ID_help <> "") Then
            address = "http://vendor.example/help/UniFees/index.html?" & ID_help & ".html"
        Else
            address = "http://vendor.example/help/UniFees/index.html"
        End If

        ' Process.Start hands the address to the shell, which opens it with the default handler
        ' for links.
        Process.Start(address)
    End Sub

    Private Sub mnuFeedback_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuFeedback.Click
        Dim code_security As String = "<CODE_SECURITY>"
        ' The request link combines the unit code read at start-up with a fixed code value, then
        ' opens in the default browser.
        Dim address As String = "http://vendor.example/support/GuiYeuCau.html?UniCode=" & gDon_vi_su_dung & "&code_security=" & code_security
        Process.Start(address)
    End Sub

    Private Sub mnuInfo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInfo.Click
        ' Shown modally and disposed as soon as the dialog closes.
        Dim frm As New frmUniSoftInfo
        frm.ShowDialog()
        frm.Dispose()
    End Sub

End Class
