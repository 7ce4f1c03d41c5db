' Lists students who owe yearly tuition for the chosen classes, semester and school year, and lets
' the user filter, tick, delete and export them. Load fills the class, semester and year
' selectors, prepares the grid and sets Loader, which gates the list button. The list comes from
' DanhSachNoHocPhiNienChe_BLL as a DataTable whose DefaultView becomes the grid's DataSource. The
' name filter, select-all, delete and export all work on that same view. Deletion removes each
' ticked student one call at a time, then reloads the list and writes a log entry.
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Public Class frmLapDanhSachNoHocPhiNienChe

    ''' <summary>
    ''' Stays False until Load has finished, so cmdList_Click does nothing before the selectors are
    ''' filled.
    ''' </summary>
    Private Loader As Boolean = False
    Public mID_lops As String = ""
    Private Sub frmLapDanhSachNoHocPhiNienChe_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)



        SetUpDataGridView(grdViewDanhSachNoHocPhi)
        'Chốt quyền truy cập
        SetQuyenTruyCap(Nothing, Nothing, cmdRemove, Nothing)
        Loader = True

    End Sub

    Private Sub frmLapDanhSachNoHocPhiNienChe_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        'Tạo Background cho nguyên form

        Dim screenRect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' A 90-degree angle runs the gradient vertically between the two shared colours, and Using
        ' disposes the brush after each repaint.
        Using formBack As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(screenRect, gBgColor1, gBgColor2, 90.0F)

            e.Graphics.FillRectangle(formBack, 0, 0, Me.Width, Me.Height)
        End Using

    End Sub

    Private Sub frmLapDanhSachKhoanNopNienChe_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub Load_danh_sach_hoc_sinh_no_hoc_phi()
        Try
            Dim objDanhSach As New DanhSachNoHocPhiNienChe_BLL
            ' The semester is read as an integer from SelectedValue and the year as plain combo
            ' text. If CInt fails because no semester is chosen, the Catch shows the message and
            ' leaves the grid unchanged.
            Dim dtDanhSach As DataTable = objDanhSach.Load_DanhSachNoHocPhiNienChe(HeKhoaKhoaLop1.ID_lop_list, CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text)
            grdViewDanhSachNoHocPhi.DataSource = dtDanhSach.DefaultView
            ' A new DefaultView has no RowFilter, so this count covers every loaded row. Any text
            ' already in txtHo_ten is not applied again until that text changes.
            txtSo_sv.Text = CStr(dtDanhSach.DefaultView.Count)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub chkAllSV_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAllSV.CheckedChanged
        Try
            ' Reads back the DataView set by Load_danh_sach_hoc_sinh_no_hoc_phi, so nothing
            ' happens before a list has been loaded.
            Dim objData As DataView = grdViewDanhSachNoHocPhi.DataSource
            If objData Is Nothing OrElse objData.Count <= 0 Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor

            ' The loop covers only the rows visible through the current RowFilter. With a name
            ' filter active, only the matching students are ticked or unticked.
            For i As Integer = 0 To objData.Count - 1
                objData(i)("Chon") = chkAllSV.Checked
            Next
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
   
    End Sub

    Private Sub txtHo_ten_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHo_ten.TextChanged
        Try
            
            Dim objDefault As DataView = grdViewDanhSachNoHocPhi.DataSource
            Dim objDataView As DataView = grdViewDanhSachNoHocPhi.DataSource
            ' "1=1" lets the optional condition be added with "and", and an empty box leaves every
            ' row visible. Typing O'Hara gives Ma_sv='O''Hara', an exact code match, OR a Ho_ten
            ' LIKE on the LikeText form of the text.
            Dim ffilter As String = "1=1"
            If txtHo_ten.Text <> "" Then
                Dim strTim As String = txtHo_ten.Text.Replace("'", "''")
                ffilter += " and (Ma_sv='" & strTim & "' OR Ho_ten like '%" & LikeText(txtHo_ten.Text) & "%')"
            End If
            If Not objDefault Is Nothing Then
                ' The filter is set on the grid's own view, so the grid and the student count
                ' update together.
                objDefault.RowFilter = ffilter
                txtSo_sv.Text = CStr(objDefault.Count)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

  
    Private Sub cmdList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdList.Click
        Try
            If Loader Then
                Me.Cursor = Cursors.WaitCursor
                Load_danh_sach_hoc_sinh_no_hoc_phi()
                Me.Cursor = Cursors.Default
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        Try
            ' Deletion needs a semester value above 0 and a non-empty year, the same values that
            ' are passed to each delete call.
            If cmbHoc_ky.SelectedValue > 0 And cmbNam_hoc.Text <> "" Then
                If Thongbao("Chắc chắn bạn muốn xóa danh sách sinh viên nợ học phí không ?", vbYesNo Or vbCritical, "Thông báo", ContentAlignment.MiddleCenter) = vbYes Then
                    ' Commits a checkbox edit that is still in progress, so the last tick the user
                    ' made is counted in the loop below.
                    grdViewDanhSachNoHocPhi.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    Dim objKhoanNop As New DanhSachNoHocPhiNienChe_BLL
                    Dim objDataView As DataView = grdViewDanhSachNoHocPhi.DataSource
                    Dim strLog As String = "Xóa nợ học phí niên chế học kỳ " & cmbHoc_ky.Text & " năm học " & cmbNam_hoc.Text & ", gồm Mã sv: "

                    Me.Cursor = Cursors.WaitCursor
                    ' Only rows visible through the current filter are checked, and each one
                    ' ticked in "Chon" is deleted by ID_sv. If a call throws partway through,
                    ' earlier deletions remain, and the reload and log are skipped.
                    For i As Integer = 0 To objDataView.Count - 1
                        If CBool(objDataView(i)("Chon")) Then
                            objKhoanNop.Delete_DanhSachNoHocPhiNienChe(CInt(objDataView(i)("ID_sv")), CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text)
                            strLog += objDataView(i)("Ma_sv").ToString & ", "
                        End If
                    Next
                    ' Reloading from the source shows what is left after the deletions. The log is
                    ' saved afterwards and lists each deleted Ma_sv followed by ", ".
                    Load_danh_sach_hoc_sinh_no_hoc_phi()
                    SaveLog(LoaiSuKien.Xoa, strLog)
                    Me.Cursor = Cursors.Default
                    Thongbao("Đã xóa danh sách khoản nộp thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            Else
                Thongbao("Bạn phải chọn học kỳ, năm học !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportExcel.Click
        Try
            If grdViewDanhSachNoHocPhi.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Dim xlsEklApp As New GarviLin.UniLibrary.ExportToExcel
                ' Only a missing DataSource is rejected, so a loaded but empty or filtered-down
                ' grid is still exported.
                xlsEklApp.ExportFromDataGridViewToExcel(grdViewDanhSachNoHocPhi, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

End Class
