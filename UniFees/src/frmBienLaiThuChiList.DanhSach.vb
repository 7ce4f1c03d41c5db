Imports GarviLin.BLL.Business

' The receipt list's own handlers: filters, listing,
' viewing, cancelling, approving and writing receipts and vouchers.
Partial Public Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    Private Sub frmBienLaiThuChiList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            Load_DanhMucLoaiThuChi_List()
            LoadComboBox()
            cmbHoc_ky.SelectedIndex = -1
            cmbNam_hoc.SelectedIndex = -1
            Dim objThamSo As New ThamSoHeThong_BLL
            Dim dv As DataView = objThamSo.Load_ThamSoHeThong(5).DefaultView
            Don_vi_su_dung = objThamSo.Doc_tham_so(dv, "Don_vi_su_dung")
            UserName = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_UserName")
            PassWord = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_PassWord")
            Url_address = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_Url")
            templateNo = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_templateNo")
            serialNo_Chinhquy = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Chinhquy")
            serialNo_Hoclai = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Hoclai")
            serialNo_Saudaihoc = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Saudaihoc")
            serialNo_Lienthong = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_serialNo_Lienthong")
            base64 = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_base64_string")
            Id_form_release = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_id_form_release")
            HoaDonDienTu_CongTy_TichHop = objThamSo.Doc_tham_so(dv, "HoaDonDienTu_CongTy_TichHop")
            FillCombo(cmbID_thu_chi, New BienLaiThu_BLL().Load_DanhMucLoaiThuChi_List(), "ID_thu_chi", "Ten_thu_chi")
            cmbID_thu_chi.SelectedIndex = -1
            trvLop.Load_HeKhoaKhoa()
            SetUpDataGridView(grdViewBienLai)
            grdViewBienLai.AutoGenerateColumns = False
            ' Only the approval tick is edited in the grid.
            For Each c As DataGridViewColumn In grdViewBienLai.Columns
                c.ReadOnly = c IsNot Duyet_phieu
            Next
            SetQuyenTruyCap(cmdDuyetPhieu, cmdLapPhieuThu, cmdDuyetPhieu, cmdHuyPhieu)
            dtpTu_ngay.Value = Now.AddDays(-30)
            dtpDen_ngay.Value = Now
            dtpTu_ngay.Checked = True
            dtpDen_ngay.Checked = True
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ' Term, year, fee item and category filters: frmBienLaiThuChiList.DoiTuong.vb.
    Partial Private Sub LoadComboBox()
    End Sub

    Private Sub frmBienLaiThuChiList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Width, Height)
        Dim filBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(filBrush, 0, 0, Width, Height)
        filBrush.Dispose()
    End Sub

    Private Sub frmBienLaiThuChiList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then HandleCombo_Delkey(Me)
    End Sub

    ''' <summary>
    ''' Loads the receipts of the chosen classes and dates (both dates must be ticked) and shows
    ''' them under the screen's filters.
    ''' </summary>
    Private Sub Load_BienLai()
        If Not Loader Then Exit Sub
        If Not (dtpTu_ngay.Checked And dtpDen_ngay.Checked) Then
            Thongbao("Bạn phải chọn từ ngày, đến ngày !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Exit Sub
        End If
        clsBL = New BienLaiThu_BLL
        ' A chosen class lists that class alone; else ("-1,..." of the programme, faculty and intake) class 0
        ' stands for receipts of students with no class, and no programme chosen = every class.
        Dim strID_lop As String = trvLop.ID_lop_list
        If strID_lop.StartsWith("-1") Then
            strID_lop &= ",0"
            If trvLop.ID_he = 0 And trvLop.ID_khoa = 0 And trvLop.Khoa_hoc = 0 Then strID_lop = ""
        End If
        Dim dt As DataTable = clsBL.Load_BienLaiThu_List(strID_lop, dtpTu_ngay.Value, dtpDen_ngay.Value)
        grdViewBienLai.DataSource = dt.DefaultView
        Loc_BienLai()
    End Sub

    ' The screen's filters on the loaded list, with the counts and the VND total.
    Private Sub Loc_BienLai()
        Dim dv As DataView = TryCast(grdViewBienLai.DataSource, DataView)
        If dv Is Nothing Then Exit Sub
        Dim f As String = "1=1"
        f &= If(optPhieu_thu.Checked, " AND Thu_chi=1", " AND Thu_chi=0")
        f &= If(chkPhieu_huy.Checked, " AND Huy_phieu=1", " AND Huy_phieu=0")
        If chkPhieu_duyet.Checked Then f &= " AND Duyet_phieu=1"
        If cmbHinhthucThu.SelectedIndex >= 0 Then f &= " AND Gian_thu=" & cmbHinhthucThu.SelectedIndex
        If cmbLoai_thu.SelectedIndex >= 0 Then f &= If(cmbLoai_thu.SelectedIndex = 0, " AND Nhap_hoc=1", " AND Nhap_hoc=0")
        If cmbHoc_ky.SelectedIndex >= 0 Then f &= " AND Hoc_ky=" & (cmbHoc_ky.SelectedIndex + 1)
        If cmbNam_hoc.Text <> "" Then f &= " AND Nam_hoc='" & cmbNam_hoc.Text.Replace("'", "''") & "'"
        If cmbLan_thu.SelectedIndex >= 0 Then f &= " AND Lan_thu=" & (cmbLan_thu.SelectedIndex + 1)
        If cmbDot_thu.SelectedIndex >= 0 Then f &= " AND Dot_thu=" & (cmbDot_thu.SelectedIndex + 1)
        If txtNguoi_thu.Text.Trim <> "" Then f &= " AND Nguoi_thu LIKE '%" & LikeText(txtNguoi_thu.Text.Trim) & "%'"
        If txtNguoi_tao.Text.Trim <> "" Then f &= " AND CreateUserName LIKE '%" & LikeText(txtNguoi_tao.Text.Trim) & "%'"
        If txtMa_sv.Text.Trim <> "" Then f &= " AND Ma_sv LIKE '" & LikeText(txtMa_sv.Text.Trim) & "%'"
        If txtKy_hieu.Text.Trim <> "" Then f &= " AND So_phieu_header='" & txtKy_hieu.Text.Trim.Replace("'", "''") & "'"
        If IsNumeric(txtSo_phieu.Text) Then f &= " AND So_phieu=" & CInt(txtSo_phieu.Text)
        If cmbID_doi_tuong_CS.SelectedIndex >= 0 AndAlso IsNumeric(cmbID_doi_tuong_CS.SelectedValue) Then f &= " AND ID_dt=" & CInt(cmbID_doi_tuong_CS.SelectedValue)
        If cmbID_doi_tuong_hoc_phi.SelectedIndex >= 0 AndAlso dv.Table.Columns.Contains("ID_doi_tuong_hoc_phi") Then
            f &= " AND ID_doi_tuong_hoc_phi=" & CInt(cmbID_doi_tuong_hoc_phi.SelectedValue)
        End If
        If cmbID_thu_chi.SelectedIndex >= 0 Then
            Dim col As String = "KT" & cmbID_thu_chi.SelectedValue.ToString()
            f &= If(dv.Table.Columns.Contains(col), " AND " & col & "<>0", " AND 1=0")
        End If
        dv.RowFilter = f
        mstrFillter = f
        Dim tong As Double = 0
        Dim sv As New HashSet(Of Integer)
        For i As Integer = 0 To dv.Count - 1
            If dv(i)("Ngoai_te").ToString() = "VND" Then tong += CDbl(dv(i)("So_tien"))
            sv.Add(CInt(dv(i)("ID_sv")))
        Next
        lblSo_phieu.Text = CStr(dv.Count)
        lblVND.Text = Format(tong, "###,###0")
        lblSo_sv.Text = CStr(sv.Count)
    End Sub

    Private Sub cmdList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub txtMa_sv_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMa_sv.TextChanged
        Try
            Loc_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub chkAllKhoanThu_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllKhoanThu.CheckedChanged
        For Each it As ListViewItem In lvKhoanLePhi.Items
            it.Checked = chkAllKhoanThu.Checked
        Next
    End Sub

    ' The current row of the list, or Nothing with a message.
    Private Function BienLaiChon(ByVal loi As String) As DataRowView
        Dim dv As DataView = TryCast(grdViewBienLai.DataSource, DataView)
        If dv Is Nothing OrElse grdViewBienLai.CurrentRow Is Nothing OrElse grdViewBienLai.CurrentRow.Index >= dv.Count Then
            Thongbao(loi, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Return Nothing
        End If
        Return dv(grdViewBienLai.CurrentRow.Index)
    End Function

    Private Sub cmdXemBienLai_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdXemBienLai.Click
        Try
            Dim r As DataRowView = BienLaiChon("Bạn phải chọn biên lai để xem !")
            If r Is Nothing Then Exit Sub
            If CBool(r("Thu_chi")) Then
                Dim frm As New frmBienLaiThu()
                frm.ShowDialog(CInt(r("ID_bien_lai")), CInt(r("ID_sv")), CInt(r("Loai_thu")), CBool(r("Nhap_hoc")))
                frm.Dispose()
            Else
                Dim frm As New frmBienLaiChi()
                frm.ShowDialog(CInt(r("ID_bien_lai")), CInt(r("ID_sv")))
                frm.Dispose()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Cancels the current receipt with a reason; it stays in the list of cancelled receipts.</summary>
    Private Sub cmdHuyPhieu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHuyPhieu.Click
        Try
            Dim r As DataRowView = BienLaiChon("Bạn phải chọn biên lai để hủy !")
            If r Is Nothing Then Exit Sub
            If CBool(r("Huy_phieu")) Then
                Thongbao("Biên lai này đã hủy !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If Thongbao("Bạn có muốn hủy phiếu không ?", MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.No Then Exit Sub
            Dim LyDo As String = InputBox("Bạn hãy nhập lý do huỷ phiếu:", "Lý do huỷ phiếu", "").Trim
            If LyDo = "" Then
                Thongbao("Bạn phải nhập lý do hủy phiếu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            If LyDo.Length > 100 Then LyDo = Mid(LyDo, 1, 100)
            clsBL = New BienLaiThu_BLL
            clsBL.Update_BienLaiThu_HuyPhieu(CInt(r("ID_bien_lai")), gobjUser.UserName, LyDo)
            SaveLog(mdlEnumNConst.LoaiSuKien.Xoa, "Hủy biên lai, số phiếu: " & r("So_phieu_header").ToString() & r("So_phieu").ToString())
            Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>Saves the approval ticks changed in the grid.</summary>
    Private Sub cmdDuyetPhieu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDuyetPhieu.Click
        Try
            Dim dv As DataView = TryCast(grdViewBienLai.DataSource, DataView)
            If dv Is Nothing Then Exit Sub
            grdViewBienLai.EndEdit()
            clsBL = New BienLaiThu_BLL
            Dim n As Integer = 0
            For Each r As DataRow In dv.Table.Rows
                If r.RowState = DataRowState.Modified AndAlso Not r("Duyet_phieu", DataRowVersion.Original).Equals(r("Duyet_phieu")) Then
                    clsBL.Update_BienLaiThu_DuyetPhieu(CInt(r("ID_bien_lai")), CBool(r("Duyet_phieu")), gobjUser.UserName)
                    n += 1
                End If
            Next
            If n > 0 Then SaveLog(mdlEnumNConst.LoaiSuKien.Sua, "Duyệt " & n & " biên lai")
            Thongbao("Đã cập nhật duyệt " & n & " phiếu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Writes a new receipt of the menu item's kind (Loai_thu 0 all, 1 tuition, 2 fees, 3 training
    ''' fund, 4 courses, 5 first major, 6 second major, 7 re-exams, 8 retakes); the _NhapHoc items
    ''' are for newly admitted students.
    ''' </summary>
    Private Sub cmdLapPhieuThu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLapPhieuThuAll.Click, cmdLapPhieuThuHocPhi.Click,
            cmdLapPhieuThuLePhi.Click, cmdLapPhieuThuLKinhPhi.Click, cmdLapPhieuThuHocPhan.Click, cmdLapPhieuThuHocPhanNganh1.Click,
            cmdLapPhieuThuHocPhanNganh2.Click, cmdLapPhieuThuThiLai.Click, cmdLapPhieuThuHocLai.Click, cmdLapPhieuThuAll_NhapHoc.Click,
            cmdLapPhieuThuHocPhi_NhapHoc.Click, cmdLapPhieuThuLePhi_NhapHoc.Click
        Try
            Dim Loai_thu As Integer
            Select Case CType(sender, ToolStripItem).Name
                Case "cmdLapPhieuThuHocPhi", "cmdLapPhieuThuHocPhi_NhapHoc" : Loai_thu = 1
                Case "cmdLapPhieuThuLePhi", "cmdLapPhieuThuLePhi_NhapHoc" : Loai_thu = 2
                Case "cmdLapPhieuThuLKinhPhi" : Loai_thu = 3
                Case "cmdLapPhieuThuHocPhan" : Loai_thu = 4
                Case "cmdLapPhieuThuHocPhanNganh1" : Loai_thu = 5
                Case "cmdLapPhieuThuHocPhanNganh2" : Loai_thu = 6
                Case "cmdLapPhieuThuThiLai" : Loai_thu = 7
                Case "cmdLapPhieuThuHocLai" : Loai_thu = 8
                Case Else : Loai_thu = 0
            End Select
            Dim frm As New frmBienLaiThu()
            frm.ShowDialog(0, 0, Loai_thu, CType(sender, ToolStripItem).Name.EndsWith("_NhapHoc"))
            frm.Dispose()
            If grdViewBienLai.DataSource IsNot Nothing Then Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdLapPhieuChi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLapPhieuChi.Click
        Try
            Dim frm As New frmBienLaiChi()
            frm.ShowDialog(0, 0)
            frm.Dispose()
            If grdViewBienLai.DataSource IsNot Nothing Then Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
