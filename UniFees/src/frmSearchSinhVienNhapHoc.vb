' Lets the user search for a student and pick one, and here also saves that student's admission
' programme and major. A caller can preset both lists through the ShowDialog overload. Load fills
' the lists and restores those presets, and any selection change in either list copies both list
' values back into mID_he_nhap_hoc and mID_nganh_nhap_hoc. Search fetches students from the
' business layer, limited to the user's accessible classes, then narrows them with a client-side
' RowFilter. Moving through the grid shows each student's stored programme and major in the lists.
' Choosing sets Tag to 1 and fills mID_sv, while the Close button sets Tag to 0.
Imports GarviLin.BLL.Business
Public Class frmSearchSinhVienNhapHoc
    ''' <summary>
    ''' Within this form only cmdChose sets this, from the ID_sv of the current grid row; otherwise
    ''' it stays 0.
    ''' </summary>
    Public mID_sv As Integer = 0
    Public mID_he_nhap_hoc As Integer = 0
    Public mID_nganh_nhap_hoc As Integer = 0
    Dim Idx As Integer = 0
    Dim loader As Boolean = False
    ''' <summary>
    ''' Stores the presets before the base ShowDialog runs, because Load reads them when the form
    ''' opens.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ID_he_nhap_hoc As Integer, ByVal ID_nganh_nhap_hoc As Integer)
        mID_he_nhap_hoc = ID_he_nhap_hoc
        mID_nganh_nhap_hoc = ID_nganh_nhap_hoc
        ShowDialog()
    End Sub
    ''' <summary>
    ''' True here: choosing a student saves the admission programme and major. frmSearchSinhVien, the
    ''' plain student picker, shares the search without that (and without the two lists).
    ''' </summary>
    Protected Overridable ReadOnly Property Luu_nganh_nhap_hoc() As Boolean
        Get
            Return True
        End Get
    End Property
    Private Sub frmSearchSinhVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When the choice is not saved, the group with the two lists is hidden and the lists are
        ' never filled.
        GroupBox2.Visible = Luu_nganh_nhap_hoc
        If Not Luu_nganh_nhap_hoc Then
            mdlCommon.SetUpDataGridView(grdDanhSachSinhVien)
            Exit Sub
        End If
        ' Copied first because filling the lists sets SelectedIndex to 0. That fires the
        ' SelectedIndexChanged handler, which would overwrite both fields with the first items'
        ' values.
        Dim ID_he_truyen As Integer = mID_he_nhap_hoc
        Dim ID_nganh_truyen As Integer = mID_nganh_nhap_hoc
        Load_danh_muc_he_dao_tao()
        Load_danh_muc_nganh_dao_tao()
        ' A preset of 0 means none was given, so the first item stays selected.
        If ID_he_truyen <> 0 Then cmbID_he_nhap_hoc.SelectedValue = ID_he_truyen
        If ID_nganh_truyen <> 0 Then cmbID_nganh_nhap_hoc.SelectedValue = ID_nganh_truyen
        mdlCommon.SetUpDataGridView(grdDanhSachSinhVien)
    End Sub
    Private Sub frmSearchSinhVien_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, Width, Height)
        ' Angle 90 runs the gradient vertically, from gBgColor1 to gBgColor2, across the whole
        ' form.
        Using filBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, mdlCommon.gBgColor1, mdlCommon.gBgColor2, 90)
            e.Graphics.FillRectangle(filBrush, 0, 0, Width, Height)
        End Using
    End Sub

    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click
        loader = False
        Dim mFillter As String = ""
        Dim ID_lop As String = ""
        Dim Ho_ten As String = ""
        Dim Ma_sv As String = ""
        Dim Ngay_sinh As String = ""
        Dim So_Bd As String = ""
        Ho_ten = txtHo_ten.Text
        Ma_sv = txtMa_sv.Text
        So_Bd = txtSo_BD.Text
        If dtpNgay_sinh.Checked Then
            Ngay_sinh = dtpNgay_sinh.Value.Date
        End If

        mFillter = "1=1"
        ID_lop = "0"
        Dim strID_lop_access As String = "0"
        Dim i As Integer
        ' ORs every access condition into one subquery: two entries a and b give SELECT ID_lop
        ' FROM svLop WHERE (a) OR (b). With no entries the string stays 0 and is passed to Lop_BLL
        ' as it is.
        If gobjUser.HeAccess.Count > 0 Then
            strID_lop_access = "SELECT ID_lop FROM svLop WHERE (" & gobjUser.HeAccess.dsID_lop_access(0) & ")"
            For i = 1 To gobjUser.HeAccess.Count - 1
                strID_lop_access = strID_lop_access & " OR (" & gobjUser.HeAccess.dsID_lop_access(i) & ")"
            Next
        End If

        ' Unless the unassigned-class option is checked, each accessible class ID is appended
        ' after the leading 0; classes 12 and 15 give 0,12,15. When it is checked, the list is
        ' just 0.
        If radChuaPhanLop.Checked = False Then
            Dim ObjLop As New Lop_BLL(strID_lop_access)
            Dim DataLop As DataView = ObjLop.Danh_sach_lop_dang_hoc.DefaultView
            For i = 0 To DataLop.Count - 1
                ID_lop = ID_lop & "," & DataLop(i).Item("ID_lop").ToString
            Next
        End If
        Dim ojbBienLaiThu As New BienLaiThu_BLL
        ' The server search takes the class list, name, student code and exam number; the birth
        ' date and registration filters are applied only afterwards, on the returned view.
        Dim DtSv As DataView = ojbBienLaiThu.Search_ThongTin_SinhVien(ID_lop, Ho_ten, Ma_sv, So_Bd).DefaultView
        mFillter = "1=1"
        If Ho_ten <> "" Then
            ' The name goes through LikeText inside a LIKE pattern, while student code and exam
            ' number below only have single quotes doubled and must match exactly.
            mFillter = mFillter & " and Ho_ten like'%" & LikeText(Ho_ten) & "%'"
        End If
        If Ngay_sinh <> "" Then
            ' Ngay_sinh holds the picked date converted to a string, so the comparison uses that
            ' text form.
            mFillter = mFillter & " and Ngay_sinh ='" & Ngay_sinh & "'"
        End If
        If Ma_sv <> "" Then
            mFillter = mFillter & " and Ma_sv ='" & Ma_sv.Replace("'", "''") & "'"
        End If

        If So_Bd <> "" Then
            mFillter = mFillter & " and SBD ='" & So_Bd.Replace("'", "''") & "'"
        End If
        If chkNhapHoc.Checked Then
            mFillter = mFillter & " and Dang_ky_hoc=1"
        End If
        ' 1=1 lets every condition be appended with a leading and; with no inputs, all returned
        ' rows stay.
        DtSv.RowFilter = mFillter
        grdDanhSachSinhVien.DataSource = DtSv
        ' Shows the count after filtering, not the number the server returned.
        labSoSv.Text = DtSv.Count
        loader = True
        If DtSv.Count = 0 Then
            Thongbao("Không tìm thấy sinh viên nào !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End If
    End Sub


    Private Sub cmdChose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChose.Click
        Dim DTVSv As New DataView
        Dim ojbBienLaiThu As New BienLaiThu_BLL
        ' The source is the DataView bound by search; before any search it is Nothing and the
        ' click does nothing.
        DTVSv = grdDanhSachSinhVien.DataSource
        If DTVSv Is Nothing Then Exit Sub
        If DTVSv.Count = 0 Then Exit Sub
        ' The message ties the fee level to these two lists, so both are required only when the
        ' choice is saved.
        If Luu_nganh_nhap_hoc AndAlso (cmbID_he_nhap_hoc.SelectedIndex < 0 Or cmbID_nganh_nhap_hoc.SelectedIndex < 0) Then
            Thongbao("Bạn phải chọn hệ nhập, ngành nhập học để xác định mức học phí cho sinh viên !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            cmbID_he_nhap_hoc.Focus()
            Exit Sub
        End If
        ' Idx is taken from the grid's current row; with no current row nothing is chosen.
        If grdDanhSachSinhVien.CurrentRow Is Nothing Then Exit Sub
        Idx = grdDanhSachSinhVien.CurrentRow.Index
        Tag = 1
        ' The grid row index is used directly as an index into the DataView the grid is bound to.
        mID_sv = DTVSv(Idx).Item("ID_sv")
        ' CInt of a SelectedValue that is Nothing gives 0, so unfilled lists yield 0.
        mID_he_nhap_hoc = CInt(cmbID_he_nhap_hoc.SelectedValue)
        mID_nganh_nhap_hoc = CInt(cmbID_nganh_nhap_hoc.SelectedValue)
        ' Saved before Close, so the student's record already holds the new programme and major
        ' when the dialog returns.
        If Luu_nganh_nhap_hoc Then ojbBienLaiThu.Update_NganhNhapHoc(mID_sv, mID_he_nhap_hoc, mID_nganh_nhap_hoc)
        Close()
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Tag 0 marks that no student was chosen, but the lists' current values are still copied
        ' out.
        Tag = 0
        mID_he_nhap_hoc = CInt(cmbID_he_nhap_hoc.SelectedValue)
        mID_nganh_nhap_hoc = CInt(cmbID_nganh_nhap_hoc.SelectedValue)
        Close()
    End Sub
    Private Function CheckDate(ByVal strDate As DateTime) As Boolean
        If strDate.GetDateTimeFormats.ToString.Equals("MM/dd/yyyy") Then
            CheckDate = True
        Else
            CheckDate = False
        End If
    End Function

    Private Sub Load_danh_muc_he_dao_tao()
        Dim objKTNH As New KhoanThuNhapHoc_BLL
        Dim daHe As DataTable = objKTNH.Load_DanhMucHeDaoTao_List
        FillCombo(cmbID_he_nhap_hoc, daHe.DefaultView, "ID_he", "Ten_he")
        ' Selecting the first item fires SelectedIndexChanged, which refreshes both public fields.
        cmbID_he_nhap_hoc.SelectedIndex = 0
    End Sub
    Private Sub Load_danh_muc_nganh_dao_tao()

        Dim objKTNH As New KhoanThuNhapHoc_BLL
        Dim daHe As DataTable = objKTNH.Load_DanhMucNganhDaoTao_List
        FillCombo(cmbID_nganh_nhap_hoc, daHe, "ID_nganh", "Ten_nganh")
        cmbID_nganh_nhap_hoc.SelectedIndex = 0
    End Sub
    Private Function CheckInputData() As Boolean
        Dim FocusCtr As Control = Nothing

        If Not ErrorProvider1 Is Nothing Then ErrorProvider1.Dispose()

        If cmbID_he_nhap_hoc.SelectedValue Is Nothing Then
            SetErrPro(cmbID_he_nhap_hoc, ErrorProvider1, "Bạn hãy chọn hệ đào tạo !", ErrorIconAlignment.MiddleLeft)
            If FocusCtr Is Nothing Then FocusCtr = cmbID_he_nhap_hoc
        End If
        If cmbID_he_nhap_hoc.SelectedValue < 0 Then
            SetErrPro(cmbID_he_nhap_hoc, ErrorProvider1, "Bạn hãy chọn hệ đào tạo !", ErrorIconAlignment.MiddleLeft)
            If FocusCtr Is Nothing Then FocusCtr = cmbID_he_nhap_hoc
        End If

        If FocusCtr Is Nothing Then
            'Nếu không có ô nào lỗi thì bỏ qua.
        Else
            Beep()
            Thongbao("Hãy nhập lại các thông tin trong hộp có dấu đỏ bên cạnh", MsgBoxStyle.Critical, "Thông báo", ContentAlignment.MiddleCenter)
            CheckInputData = False
            FocusCtr.Focus()
            Exit Function
        End If
        CheckInputData = True
    End Function
    ''' <summary>
    ''' Mirrors the current row's stored programme and major into the two lists, so a choice made
    ''' without touching the lists keeps the student's existing values.
    ''' </summary>
    Private Sub grdDanhSachSinhVien_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDanhSachSinhVien.CurrentCellChanged
        Try

            If grdDanhSachSinhVien.CurrentRow Is Nothing Then Exit Sub
            Idx = grdDanhSachSinhVien.CurrentRow.Index
            Dim V As DataView = grdDanhSachSinhVien.DataSource
            Dim ID_he_nhap_hoc As Integer = 0
            Dim ID_nganh_nhap_hoc As Integer = 0
            If Idx < 0 Then Exit Sub
            ' Missing columns or empty values leave 0. When both ID_nganh and ID_nganh_nhap_hoc
            ' hold values, ID_nganh_nhap_hoc wins because it is read last.
            If V.Table.Columns.Contains("ID_he_nhap_hoc") Then
                If V.Item(Idx).Item("ID_he_nhap_hoc").ToString <> "" Then ID_he_nhap_hoc = V.Item(Idx).Item("ID_he_nhap_hoc").ToString
            End If
            If V.Table.Columns.Contains("ID_nganh") Then
                If V.Item(Idx).Item("ID_nganh").ToString <> "" Then ID_nganh_nhap_hoc = V.Item(Idx).Item("ID_nganh").ToString
            End If
            If V.Table.Columns.Contains("ID_nganh_nhap_hoc") Then
                If V.Item(Idx).Item("ID_nganh_nhap_hoc").ToString <> "" Then ID_nganh_nhap_hoc = V.Item(Idx).Item("ID_nganh_nhap_hoc").ToString
            End If

            cmbID_he_nhap_hoc.SelectedValue = ID_he_nhap_hoc
            cmbID_nganh_nhap_hoc.SelectedValue = ID_nganh_nhap_hoc
        Catch ex As Exception
            ' Any failure here, such as a value that will not convert to Integer, is shown as a
            ' message instead of being thrown.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    ''' <summary>
    ''' Handles both lists, so a change in either one refreshes both fields; a list with no
    ''' selection gives 0.
    ''' </summary>
    Private Sub cmbID_he_nhap_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_he_nhap_hoc.SelectedIndexChanged, cmbID_nganh_nhap_hoc.SelectedIndexChanged
        mID_he_nhap_hoc = CInt(cmbID_he_nhap_hoc.SelectedValue)
        mID_nganh_nhap_hoc = CInt(cmbID_nganh_nhap_hoc.SelectedValue)
    End Sub
End Class
