' Lists HopDongDaoTao contracts and the payment vouchers of the selected contract, lets the user
' add, edit and delete both, and prints or exports them, including a receivables report worked out
' per contract. The contract grid is bound to a DataView that Load_danh_sach_hop_dong replaces on
' every reload, and Fillter_hop_dong narrows that same view with a RowFilter built from three text
' boxes. Moving the current contract row runs grdViewCTDT_CellClick, which stores the row's id and
' entity in mID_hd and mobjHD and reloads the voucher grid. The voucher buttons all read those two
' fields, so a contract must be selected first. The Loader flag, set at the end of form load,
' keeps grid and text events idle until setup is done.
Imports GarviLin.Entity
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.Entity.Entity

Public Class frmHopDongDaoTaoList
    ''' <summary>
    ''' Stays False until the Load handler finishes, so the filter and grid-selection handlers do
    ''' nothing while the form and its grids are being set up.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Id of the contract under the current grid row, or 0 when there is none; voucher add, edit,
    ''' delete-refresh and print all work against this id.
    ''' </summary>
    Dim mID_hd As Integer

    ''' <summary>
    ''' Entity built from the current contract row and handed to the voucher dialog; it is kept as
    ''' is when the grid loses its current row.
    ''' </summary>
    Dim mobjHD As HopDongDaoTao

    Private Sub frmHopDongDaoTaoList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetUpDataGridView(grdDanhSachHopDong)
        SetUpDataGridView(grdDanhSachChungTu)
        SetQuyenTruyCap(Nothing, cmdAddHopDong, cmdEditHopDong, cmdDeleteHopDong)
        SetQuyenTruyCap(Nothing, btnAddChungTu, btnEditChungTu, btnDeleteChungTu)
        ' Set last so that events raised by the setup calls above do not reach the handlers
        ' guarded by Loader. No contracts are loaded here; the list first appears through the list
        ' button or a filter edit.
        Loader = True
    End Sub

    Private Sub frmHopDongDaoTaoList_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Vertical gradient between the two shared colours, spread over the whole form size; a new
        ' brush is made on each paint and disposed right after.
        Dim BackBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), gBgColor1, gBgColor2, 90.0F)
        e.Graphics.FillRectangle(BackBrush, 0, 0, Me.Width, Me.Height)
        BackBrush.Dispose()
    End Sub

    Private Sub frmHopDongDaoTaoList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    Private Sub Load_danh_sach_hop_dong()
        Try
            ' The checkbox state goes into the business object, so each reload reflects whatever
            ' the checkbox holds at that moment.
            Dim objHopDongDaoTao_BLL As New HopDongDaoTao_BLL(chkDa_thanh_ly.Checked)
            Dim dtHopDongDaoTao As DataTable = objHopDongDaoTao_BLL.LoadDanhSachHopDong()
            ' Binding a new DefaultView drops any RowFilter set on the previous view, and the
            ' DataSourceChanged event refreshes the voucher grid for the new current row.
            grdDanhSachHopDong.DataSource = dtHopDongDaoTao.DefaultView
            ' Count of the freshly loaded view; later filtering through Fillter_hop_dong does not
            ' update this box.
            txtSo_HD.Text = dtHopDongDaoTao.DefaultView.Count
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub Fillter_hop_dong()
        If Loader Then
            ' The grid must already hold a DataView, which only Load_danh_sach_hop_dong sets.
            If grdDanhSachHopDong.DataSource Is Nothing Then Load_danh_sach_hop_dong()
            ' The filter is applied in place on the bound view instead of querying again, so it
            ' only narrows rows already loaded.
            Dim dtHopDongDaoTao As DataView = CType(grdDanhSachHopDong.DataSource, DataView)
            Dim strFilter As String = "1=1"
            'Lọc lại
            If txtKhoa_hoc.Text <> "" Then
                ' Single quotes are doubled so a quote typed by the user stays inside the DataView
                ' string literal; for example O'Hara becomes 'O''Hara'.
                strFilter = strFilter & "And Khoa='" & txtKhoa_hoc.Text.Replace("'", "''") & "'"
            End If
            If txtSo_hop_dong.Text <> "" Then
                strFilter = strFilter & " AND So_HD='" & txtSo_hop_dong.Text.Replace("'", "''") & "'"
            End If
            If txtDia_chi.Text <> "" Then
                strFilter = strFilter & " AND Dia_chi LIKE '%" & LikeText(txtDia_chi.Text) & "%'"
            End If
            ' When all three boxes are empty the list is reloaded, which also clears any earlier
            ' RowFilter because a new view is bound.
            If strFilter <> "1=1" Then
                dtHopDongDaoTao.RowFilter = strFilter
                grdDanhSachHopDong.DataSource = dtHopDongDaoTao
            Else
                Load_danh_sach_hop_dong()
            End If
        End If
    End Sub

    Private Sub Load_danh_sach_chung_tu(ByVal ID_hd As Integer)
        Try
            Dim objHopDongDaoTaoThanhToan_BLL As New HopDongDaoTaoThanhToan_BLL
            Dim dtHopDongDaoTaoThanhToan As DataTable = objHopDongDaoTaoThanhToan_BLL.Load_HopDongDaoTaoThanhToan_List(ID_hd)
            ' Used after voucher add, edit and delete; the selection handler loads the same list
            ' by itself.
            grdDanhSachChungTu.DataSource = dtHopDongDaoTaoThanhToan.DefaultView


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#Region "Private function"
    ''' <summary>
    ''' Builds a contract entity from a list row. Blank (DBNull) numbers become 0 and blank dates
    ''' become Nothing. On any conversion error the message is
    ''' shown and the object is returned with only the fields set before the failure.
    ''' </summary>
    Private Function getValueFromRow(ByVal drHopDongDaoTao As DataRow) As HopDongDaoTao
        Dim objHopDongDaoTao As New HopDongDaoTao
        Try
            objHopDongDaoTao = New HopDongDaoTao
            ' A DBNull value turns into an empty string through ToString, which is how blank
            ' numbers are told apart from real ones throughout this method.
            If drHopDongDaoTao.Item("ID_hd").ToString <> "" Then
                objHopDongDaoTao.ID_hd = CType(drHopDongDaoTao.Item("ID_hd").ToString, Integer)
            Else
                objHopDongDaoTao.ID_hd = 0
            End If
            objHopDongDaoTao.So_HD = drHopDongDaoTao.Item("So_HD").ToString
            If drHopDongDaoTao.Item("Ngay_ky_hd").ToString <> "" Then objHopDongDaoTao.Ngay_ky_hd = CDate(drHopDongDaoTao.Item("Ngay_ky_hd").ToString)
            objHopDongDaoTao.Ma_lop = drHopDongDaoTao.Item("Ma_lop").ToString
            objHopDongDaoTao.Ten_lop = drHopDongDaoTao.Item("Ten_lop").ToString
            objHopDongDaoTao.Khoa = drHopDongDaoTao.Item("Khoa").ToString
            ' For a DBNull date ToString gives an empty string, so the property is set to Nothing
            ' instead of calling CDate.
            If drHopDongDaoTao.Item("Ngay_khai_giang") Is Nothing Or drHopDongDaoTao.Item("Ngay_khai_giang").ToString = "" Then
                objHopDongDaoTao.Ngay_khai_giang = Nothing
            Else
                objHopDongDaoTao.Ngay_khai_giang = CDate(drHopDongDaoTao.Item("Ngay_khai_giang").ToString)
            End If
            objHopDongDaoTao.Dia_chi = drHopDongDaoTao.Item("Dia_chi").ToString
            objHopDongDaoTao.Dien_thoai_lien_lac = drHopDongDaoTao.Item("Dien_thoai_lien_lac").ToString
            If drHopDongDaoTao.Item("So_hoc_vien").ToString <> "" Then
                objHopDongDaoTao.So_hoc_vien = CType(drHopDongDaoTao.Item("So_hoc_vien").ToString, Integer)
            Else
                objHopDongDaoTao.So_hoc_vien = 0
            End If
            If drHopDongDaoTao.Item("Muc_hoc_phi").ToString <> "" Then
                objHopDongDaoTao.Muc_hoc_phi = CType(drHopDongDaoTao.Item("Muc_hoc_phi").ToString, Integer)
            Else
                objHopDongDaoTao.Muc_hoc_phi = 0
            End If

            If drHopDongDaoTao.Item("So_tien_bo_sung1").ToString <> "" Then
                objHopDongDaoTao.So_tien_bo_sung1 = CType(drHopDongDaoTao.Item("So_tien_bo_sung1").ToString, Integer)
            Else
                objHopDongDaoTao.So_tien_bo_sung1 = 0
            End If
            objHopDongDaoTao.Dien_giai_bo_sung1 = drHopDongDaoTao.Item("Dien_giai_bo_sung1").ToString
            If drHopDongDaoTao.Item("So_tien_bo_sung2").ToString <> "" Then
                objHopDongDaoTao.So_tien_bo_sung2 = CType(drHopDongDaoTao.Item("So_tien_bo_sung2").ToString, Integer)
            Else
                objHopDongDaoTao.So_tien_bo_sung2 = 0
            End If
            objHopDongDaoTao.Dien_giai_bo_sung2 = drHopDongDaoTao.Item("Dien_giai_bo_sung2").ToString

            objHopDongDaoTao.Thanh_toan_dot1 = drHopDongDaoTao.Item("Thanh_toan_dot1").ToString
            objHopDongDaoTao.Thanh_toan_dot2 = drHopDongDaoTao.Item("Thanh_toan_dot2").ToString
            objHopDongDaoTao.Thanh_toan_dot3 = drHopDongDaoTao.Item("Thanh_toan_dot3").ToString
            objHopDongDaoTao.Thanh_toan_dot4 = drHopDongDaoTao.Item("Thanh_toan_dot4").ToString

            If drHopDongDaoTao.Item("Han_thanh_toan_dot1") Is Nothing Or drHopDongDaoTao.Item("Han_thanh_toan_dot1").ToString = "" Then
                objHopDongDaoTao.Han_thanh_toan_dot1 = Nothing
            Else
                objHopDongDaoTao.Han_thanh_toan_dot1 = CDate(drHopDongDaoTao.Item("Han_thanh_toan_dot1").ToString)
            End If

            If drHopDongDaoTao.Item("Han_thanh_toan_dot2") Is Nothing Or drHopDongDaoTao.Item("Han_thanh_toan_dot2").ToString = "" Then
                objHopDongDaoTao.Han_thanh_toan_dot2 = Nothing
            Else
                objHopDongDaoTao.Han_thanh_toan_dot2 = CDate(drHopDongDaoTao.Item("Han_thanh_toan_dot2").ToString)
            End If

            If drHopDongDaoTao.Item("Han_thanh_toan_dot3") Is Nothing Or drHopDongDaoTao.Item("Han_thanh_toan_dot3").ToString = "" Then
                objHopDongDaoTao.Han_thanh_toan_dot3 = Nothing
            Else
                objHopDongDaoTao.Han_thanh_toan_dot3 = CDate(drHopDongDaoTao.Item("Han_thanh_toan_dot3").ToString)
            End If

            If drHopDongDaoTao.Item("Han_thanh_toan_dot4") Is Nothing Or drHopDongDaoTao.Item("Han_thanh_toan_dot4").ToString = "" Then
                objHopDongDaoTao.Han_thanh_toan_dot4 = Nothing
            Else
                objHopDongDaoTao.Han_thanh_toan_dot4 = CDate(drHopDongDaoTao.Item("Han_thanh_toan_dot4").ToString)
            End If

            If drHopDongDaoTao.Item("So_tien_tra_benA").ToString <> "" Then
                objHopDongDaoTao.So_tien_tra_benA = CType(drHopDongDaoTao.Item("So_tien_tra_benA").ToString, Integer)
            Else
                objHopDongDaoTao.So_tien_tra_benA = 0
            End If

            objHopDongDaoTao.Dien_giai_tra_benA = drHopDongDaoTao.Item("Dien_giai_tra_benA").ToString
            objHopDongDaoTao.Ghi_chu = drHopDongDaoTao.Item("Ghi_chu").ToString
            ' These two go through CInt on the raw value with no blank check, so the row must hold
            ' numbers here; if not, the catch below ends the copy and the later fields keep their
            ' defaults.
            objHopDongDaoTao.So_tin_chi = CInt(drHopDongDaoTao.Item("So_tin_chi"))
            objHopDongDaoTao.Chi_phi_tin_chi = CInt(drHopDongDaoTao.Item("Chi_phi_tin_chi"))
            ' Parses the text form of the value, such as True or False, back into a Boolean.
            objHopDongDaoTao.Thanh_ly_hop_dong = CType(drHopDongDaoTao.Item("Thanh_ly_hop_dong").ToString, Boolean)
            objHopDongDaoTao.Noi_dung_hop_dong = drHopDongDaoTao.Item("Noi_dung_hop_dong").ToString

            If drHopDongDaoTao.Item("Ngay_ket_thuc_hop_dong") Is Nothing Or drHopDongDaoTao.Item("Ngay_ket_thuc_hop_dong").ToString = "" Then
                objHopDongDaoTao.Ngay_ket_thuc_hop_dong = Nothing
            Else
                objHopDongDaoTao.Ngay_ket_thuc_hop_dong = CDate(drHopDongDaoTao.Item("Ngay_ket_thuc_hop_dong").ToString)
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Return objHopDongDaoTao
    End Function

    ''' <summary>
    ''' Builds a voucher entity from a voucher grid row in the same way as getValueFromRow: blank
    ''' ids and amount become 0, text fields are copied as strings, and a conversion error is shown
    ''' in a message.
    ''' </summary>
    Private Function getValueFromRowChungTu(ByVal drHopDongDaoTaoThanhToan As DataRow) As HopDongDaoTaoThanhToan
        Dim objHopDongDaoTaoThanhToan As HopDongDaoTaoThanhToan
        Try
            objHopDongDaoTaoThanhToan = New HopDongDaoTaoThanhToan

            If drHopDongDaoTaoThanhToan.Item("ID_tt").ToString <> "" Then
                objHopDongDaoTaoThanhToan.ID_tt = CType(drHopDongDaoTaoThanhToan.Item("ID_tt").ToString, Integer)
            Else
                objHopDongDaoTaoThanhToan.ID_tt = 0
            End If
            If drHopDongDaoTaoThanhToan.Item("ID_hd").ToString <> "" Then
                objHopDongDaoTaoThanhToan.ID_hd = CType(drHopDongDaoTaoThanhToan.Item("ID_hd").ToString, Integer)
            Else
                objHopDongDaoTaoThanhToan.ID_hd = 0
            End If
            objHopDongDaoTaoThanhToan.So_chung_tu = drHopDongDaoTaoThanhToan.Item("So_chung_tu").ToString
            ' No blank check here, so every voucher row is expected to carry a date.
            objHopDongDaoTaoThanhToan.Ngay_chung_tu = CDate(drHopDongDaoTaoThanhToan.Item("Ngay_chung_tu").ToString)
            objHopDongDaoTaoThanhToan.Nguoi_nop = drHopDongDaoTaoThanhToan.Item("Nguoi_nop").ToString
            objHopDongDaoTaoThanhToan.Dia_chi = drHopDongDaoTaoThanhToan.Item("Dia_chi").ToString
            objHopDongDaoTaoThanhToan.Noi_dung = drHopDongDaoTaoThanhToan.Item("Noi_dung").ToString
            If drHopDongDaoTaoThanhToan.Item("So_tien").ToString <> "" Then
                objHopDongDaoTaoThanhToan.So_tien = CType(drHopDongDaoTaoThanhToan.Item("So_tien").ToString, Integer)
            Else
                objHopDongDaoTaoThanhToan.So_tien = 0
            End If
            ' Thu and Chi are read from their text form; each must be a value CType can parse as a
            ' Boolean.
            objHopDongDaoTaoThanhToan.Thu = CType(drHopDongDaoTaoThanhToan.Item("Thu").ToString, Boolean)
            objHopDongDaoTaoThanhToan.Chi = CType(drHopDongDaoTaoThanhToan.Item("Chi").ToString, Boolean)
            objHopDongDaoTaoThanhToan.Ghi_chu = drHopDongDaoTaoThanhToan.Item("Ghi_chu").ToString

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
        Return objHopDongDaoTaoThanhToan
    End Function

#End Region

    ''' <summary>
    ''' Handles three grid events, so clicking, moving the current cell or rebinding the list all
    ''' reload the vouchers for whatever row is current.
    ''' </summary>
    Private Sub grdViewCTDT_CellClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdDanhSachHopDong.CurrentCellChanged, grdDanhSachHopDong.DataSourceChanged, grdDanhSachHopDong.Click
        Try
            If Loader Then
                'Load Chung từ
                Dim dtHopDong As DataView = CType(grdDanhSachHopDong.DataSource, DataView)

                If grdDanhSachHopDong.CurrentRow IsNot Nothing Then
                    ' The grid row index is used as the position in the DataView the grid is bound
                    ' to, which keeps it in step with any RowFilter on that view.
                    mID_hd = CType(dtHopDong.Item(grdDanhSachHopDong.CurrentRow.Index)("ID_hd"), Integer)
                    mobjHD = getValueFromRow(dtHopDong.Item(grdDanhSachHopDong.CurrentRow.Index).Row)
                Else
                    ' With no current row the voucher list is still loaded for id 0, and mobjHD
                    ' keeps the previous contract.
                    mID_hd = 0
                End If

                Dim objHopDongDaoTaoThanhToan_BLL As New HopDongDaoTaoThanhToan_BLL
                Dim dt As DataView = objHopDongDaoTaoThanhToan_BLL.Load_HopDongDaoTaoThanhToan_List(mID_hd).DefaultView

                grdDanhSachChungTu.DataSource = dt
            End If


        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdAddHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAddHopDong.Click
        Try
            Dim frm As New frmHopDongDaoTaoAdd
            ' No entity and id 0 are passed, where the edit button passes the row's entity and its
            ' id.
            frm.ShowDialog(Nothing, 0)
            frm.Dispose()
            ' Reloading binds a new view, which clears the text-box filter and refreshes the
            ' voucher grid through DataSourceChanged.
            Load_danh_sach_hop_dong()

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmdEditHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdEditHopDong.Click
        Try
            ' Only the current cell's row is edited; the Chon checkboxes play no part here.
            If grdDanhSachHopDong.CurrentCell Is Nothing Then Exit Sub
            Dim frm As New frmHopDongDaoTaoAdd
            Dim dtHopDong As DataView = CType(grdDanhSachHopDong.DataSource, DataView)

            Dim ID_hd As Integer
            Dim obj As New HopDongDaoTao
            If grdDanhSachHopDong.CurrentCell.RowIndex >= 0 Then
                ID_hd = dtHopDong.Item(grdDanhSachHopDong.CurrentCell.RowIndex)("ID_hd")
                obj = getValueFromRow(dtHopDong.Item(grdDanhSachHopDong.CurrentCell.RowIndex).Row)
                frm.ShowDialog(obj, ID_hd)
                frm.Dispose()
                'Load lại dữ liệu
                Load_danh_sach_hop_dong()
            End If

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdDeleteHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDeleteHopDong.Click
        Try
            If grdDanhSachHopDong.DataSource Is Nothing Then Exit Sub
            ' Runs only on a Yes answer; every row whose Chon column is checked is then a
            ' candidate for deletion.
            If Thongbao("Chắc chắn bạn muốn xóa những hợp đồng này không?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                Dim dtHopDong As DataView = CType(grdDanhSachHopDong.DataSource, DataView)

                Dim objHopDongDaoTao_BLL As New HopDongDaoTao_BLL
                Dim ID_hd As Integer = 0
                Dim nRows As Integer = 0
                Dim Co_chung_tu As String = ""
                For i As Integer = 0 To dtHopDong.Count - 1
                    ' Each checked contract is looked up for vouchers first. For example, with A
                    ' (no vouchers), B and C (both with vouchers) checked, A is deleted, nRows
                    ' ends at 1, and B and C are reported by their So_HD as "B, C".
                    If dtHopDong.Item(i)("Chon") Then
                        ID_hd = CType(dtHopDong.Item(i)("ID_hd"), Integer)
                        Dim objHopDongDaoTaoThanhToan_BLL As New HopDongDaoTaoThanhToan_BLL
                        Dim dtCT As DataView = objHopDongDaoTaoThanhToan_BLL.Load_HopDongDaoTaoThanhToan_List(ID_hd).DefaultView

                        If dtCT Is Nothing Or dtCT.Count = 0 Then
                            objHopDongDaoTao_BLL.Delete_HopDongDaoTao(ID_hd)
                            nRows += 1
                        Else
                            ' Builds a comma-separated list of the contract numbers that were kept
                            ' because they have vouchers.
                            Co_chung_tu &= If(Co_chung_tu = "", "", ", ") & dtHopDong.Item(i)("So_HD").ToString
                        End If
                    End If
                Next
                ' The list is reloaded only when something was deleted, since the loop removes
                ' rows through the business layer and not from the bound view.
                If nRows > 0 Then
                    Thongbao("Đã xóa " & nRows.ToString & " hợp đồng thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Load_danh_sach_hop_dong()
                End If
                If Co_chung_tu <> "" Then
                    Thongbao("Không xóa được hợp đồng đã có chứng từ: " & Co_chung_tu, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrintDSHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdPrintDSHopDong.Click
        Try
            ' A current row is required even though the whole bound view, not just that row, goes
            ' to the report.
            If grdDanhSachHopDong.CurrentCell Is Nothing OrElse grdDanhSachHopDong.CurrentCell.RowIndex < 0 Then
                Thongbao("Bạn phải chọn môn học để in danh sách ", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            Dim ReportName, Header, Title, TitleEng As String
            Title = "DANH SÁCH THU HỢP ĐỒNG"
            Header = " "
            TitleEng = ""
            Dim dtHopDong As DataView = CType(grdDanhSachHopDong.DataSource, DataView)

            Dim frm As New frmReportView

            ReportName = "DanhSachHopDongDaoTao"
            ' The view is passed as bound, so any text-box RowFilter also limits the printed list.
            frm.ShowDialog(ReportName, dtHopDong, Header, Header, TitleEng, "", False)
            frm.Dispose()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExportExcelHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdExportExcelHopDong.Click
        Try
            If grdDanhSachHopDong.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu hợp đồng !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim objExcel As New GarviLin.UniLibrary.ExportToExcel
            ' The grid control itself is exported, so the export follows what the grid holds.
            objExcel.ExportFromDataGridViewToExcel(grdDanhSachHopDong, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#Region "Xử lý chứng từ"
    Private Sub btnAddChungTu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddChungTu.Click
        Try
            ' mID_hd is only set by the contract grid handler, so a contract row has to be current
            ' before vouchers can be added.
            If mID_hd <= 0 Then
                Thongbao("Bạn phải chọn hợp đồng để thêm chứng từ !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim frm As New frmHopDongDaoTaoChungTu
            ' Passes the selected contract, its id, no voucher entity and voucher id 0, where the
            ' edit button passes the row's voucher and its id.
            frm.ShowDialog(mobjHD, mID_hd, Nothing, 0)
            frm.Dispose()
            Load_danh_sach_chung_tu(mID_hd)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnEditChungTu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditChungTu.Click
        Try
            If grdDanhSachChungTu.CurrentCell Is Nothing Then Exit Sub
            Dim frm As New frmHopDongDaoTaoChungTu
            Dim dtChungTu As DataView = CType(grdDanhSachChungTu.DataSource, DataView)

            Dim ID_tt As Integer
            Dim obj As New HopDongDaoTaoThanhToan
            If grdDanhSachChungTu.CurrentCell.RowIndex >= 0 Then
                ID_tt = dtChungTu.Item(grdDanhSachChungTu.CurrentCell.RowIndex)("ID_tt")
                obj = getValueFromRowChungTu(dtChungTu.Item(grdDanhSachChungTu.CurrentCell.RowIndex).Row)
                ' The contract comes from the module fields, not from the voucher row, so the
                ' voucher is edited under the contract that is currently selected.
                frm.ShowDialog(mobjHD, mID_hd, obj, ID_tt)
                frm.Dispose()
                'Load lại dữ liệu
                Load_danh_sach_chung_tu(mID_hd)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnDeleteChungTu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteChungTu.Click
        Try
            If grdDanhSachChungTu.DataSource Is Nothing Then Exit Sub
            If Thongbao("Chắc chắn bạn muốn xóa những chứng từ này không?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes Then
                Dim dtChungTu As DataView = CType(grdDanhSachChungTu.DataSource, DataView)

                Dim objCT_BLL As New HopDongDaoTaoThanhToan_BLL
                Dim ID As Integer = 0
                Dim nRows As Integer = 0
                For i As Integer = 0 To dtChungTu.Count - 1
                    ' Every checked voucher is deleted with no further checks, and the count
                    ' drives the confirmation message and the reload.
                    If dtChungTu.Item(i)("Chon") Then
                        ID = CType(dtChungTu.Item(i)("ID_tt"), Integer)
                        objCT_BLL.Delete_HopDongDaoTaoThanhToan(ID)
                        nRows += 1
                    End If
                Next
                If nRows > 0 Then
                    Thongbao("Đã xóa " & nRows.ToString & " chứng từ thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                    Load_danh_sach_chung_tu(mID_hd)
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub btnPrintChungTu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintChungTu.Click
        Try
            Dim frm As New frmReportView
            Dim objHopDongDaoTaoThanhToan_BLL As New HopDongDaoTaoThanhToan_BLL
            ' The list is fetched again for mID_hd instead of taken from the voucher grid, so row
            ' checks and grid order have no effect on the print.
            Dim dt As DataTable = objHopDongDaoTaoThanhToan_BLL.Load_HopDongDaoTaoThanhToan_List(mID_hd)

            Dim objTSHT_BLL As New ThamSoHeThong_BLL
            'Thêm dữ liệu
            Dim str_Ma_So_Thue As String = objTSHT_BLL.Doc_tham_so("Ma_so_thue")
            Dim str_Mau_so As String = objTSHT_BLL.Doc_tham_so("Mau_so")
            Dim DMHT_Loaded As Boolean = False

            ' The two system parameters read above are carried to the report as extra columns;
            ' only the first row gets their values and the other rows leave them DBNull.
            dt.Columns.Add("Ma_so_thue")
            dt.Columns.Add("Mau_so")

            If dt.Rows.Count > 0 Then
                dt.Rows(0)("Ma_so_thue") = str_Ma_So_Thue
                dt.Rows(0)("Mau_so") = str_Mau_so
            End If
            frm.ShowDialog("DanhSachHopDongDaoTaoChungTu", dt, "", "", "", "", False)
            frm.Dispose()
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

#End Region

    Private Sub cmdLietKeHopDong_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdLietKeHopDong.Click
        Try
            Load_danh_sach_hop_dong()
        Catch ex As Exception
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' Shared by all three filter boxes, so each keystroke in any of them reapplies the whole
    ''' filter.
    ''' </summary>
    Private Sub txtKhoa_hoc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtKhoa_hoc.TextChanged, txtSo_hop_dong.TextChanged, txtDia_chi.TextChanged
        Try
            Fillter_hop_dong()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>
    ''' True when instalment dot of the row has an amount and a due date on or before checkDate (an
    ''' instalment without amount or date is not one, and is neither counted nor shown as the last due).
    ''' </summary>
    Private Shared Function Den_han(ByVal row As DataRow, ByVal dot As Integer, ByVal checkDate As Date) As Boolean
        If IsDBNull(row("Han_thanh_toan_dot" & dot)) OrElse row("Thanh_toan_dot" & dot).ToString.Trim = "" Then Return False
        ' Both sides are compared without time, so an instalment falling due later on the chosen
        ' day still counts as due.
        Return CDate(row("Han_thanh_toan_dot" & dot)).Date <= checkDate
    End Function

    Private Sub cmdBaoCaoCongNoPhaiThu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBaoCaoCongNoPhaiThu.Click
        'Load_Report
        Try
            ' The DataView's Table is the whole underlying table, so the report ignores the
            ' text-box RowFilter; the copy lets the extra columns be added without touching the
            ' grid's table.
            Dim dt_HopDongDaoTao As DataTable = CType(grdDanhSachHopDong.DataSource.Table, DataTable)
            Dim dt As DataTable = dt_HopDongDaoTao.Copy
            If Not dt Is Nothing Then
                ' The day of the picker, without its time, compared with the .Date values below.
                Dim checkDate As Date = dtpNgay_thong_ke.Value.Date
                Dim Tong_thu As Double = 0
                Dim Da_thanh_toan As Double = 0
                Dim So_tien_can_thanh_toan As Double = 0
                Dim Ngay_thanh_toan_cuoi_cung As Date
                Dim Dot_thanh_toan As Double = -1

                dt.Columns.Add("So_tien_den_han", GetType(String))
                dt.Columns.Add("Thoi_gian_den_han_thanh_toan", GetType(Date))
                dt.Columns.Add("Dot_thanh_toan", GetType(String))
                ' For each contract, every instalment that Den_han reports as due adds its amount;
                ' the last one found sets the instalment number and the latest due date. For
                ' example, instalments 100 and 200 due, 300 not yet due, instalment 4 blank and
                ' Da_thanh_toan 120 give So_tien_den_han 300 - 120 = 180, Dot_thanh_toan 2 and the
                ' due date of instalment 2.
                For i As Integer = 0 To dt.Rows.Count - 1
                    Tong_thu = 0
                    So_tien_can_thanh_toan = 0
                    Dot_thanh_toan = -1
                    ' Reset to the default Date so the check below can tell whether any instalment
                    ' was due for this row.
                    Ngay_thanh_toan_cuoi_cung = Nothing
                    If Den_han(dt.Rows(i), 1, checkDate) Then
                        So_tien_can_thanh_toan += IIf(dt.Rows(i).Item("Thanh_toan_dot1").ToString = "", 0, dt.Rows(i).Item("Thanh_toan_dot1"))
                        Ngay_thanh_toan_cuoi_cung = CDate(dt.Rows(i).Item("Han_thanh_toan_dot1")).Date
                        Dot_thanh_toan = 1
                    End If

                    If Den_han(dt.Rows(i), 2, checkDate) Then
                        So_tien_can_thanh_toan += IIf(dt.Rows(i).Item("Thanh_toan_dot2").ToString = "", 0, dt.Rows(i).Item("Thanh_toan_dot2"))
                        Ngay_thanh_toan_cuoi_cung = CDate(dt.Rows(i).Item("Han_thanh_toan_dot2")).Date
                        Dot_thanh_toan = 2
                    End If

                    If Den_han(dt.Rows(i), 3, checkDate) Then
                        So_tien_can_thanh_toan += IIf(dt.Rows(i).Item("Thanh_toan_dot3").ToString = "", 0, dt.Rows(i).Item("Thanh_toan_dot3"))
                        Ngay_thanh_toan_cuoi_cung = CDate(dt.Rows(i).Item("Han_thanh_toan_dot3")).Date
                        Dot_thanh_toan = 3
                    End If

                    If Den_han(dt.Rows(i), 4, checkDate) Then
                        So_tien_can_thanh_toan += IIf(dt.Rows(i).Item("Thanh_toan_dot4").ToString = "", 0, dt.Rows(i).Item("Thanh_toan_dot4"))
                        Ngay_thanh_toan_cuoi_cung = CDate(dt.Rows(i).Item("Han_thanh_toan_dot4")).Date
                        Dot_thanh_toan = 4
                    End If
                    ' Even when nothing is due the amount is still written, as minus what was
                    ' already paid; for example, 0 - 50 gives -50.
                    Tong_thu = So_tien_can_thanh_toan - IIf(dt.Rows(i).Item("Da_thanh_toan").ToString = "", 0, dt.Rows(i).Item("Da_thanh_toan"))
                    ' Stays -1 when no instalment is due, and the column is then left DBNull.
                    If Dot_thanh_toan >= 0 Then dt.Rows(i).Item("Dot_thanh_toan") = Dot_thanh_toan
                    dt.Rows(i).Item("So_tien_den_han") = Tong_thu
                    If Not Ngay_thanh_toan_cuoi_cung = Nothing Then
                        dt.Rows(i).Item("Thoi_gian_den_han_thanh_toan") = Ngay_thanh_toan_cuoi_cung
                    End If

                Next
                dt.AcceptChanges()

                ' With the checkbox ticked, rows whose amount due is zero or less are dropped, so
                ' a contract that has paid all due instalments, or more, is left out of the
                ' report.
                If chkPrint_qua_han.Checked Then
                    For i As Integer = dt.Rows.Count - 1 To 0 Step -1
                        ' The column holds text, so the empty check comes first and the comparison
                        ' with 0 converts the text to a number.
                        If dt.Rows(i).Item("So_tien_den_han").ToString <> "" AndAlso dt.Rows(i).Item("So_tien_den_han") <= 0 Then
                            dt.Rows(i).Delete()
                        End If
                    Next
                End If
                ' Removes the rows marked for deletion so that the view handed to the report holds
                ' only the rows kept.
                dt.AcceptChanges()

                Dim frm As New frmReportView
                Dim rptName As String
                Dim Header As String
                Dim Title As String
                Dim Title_English As String
                rptName = "BangTongHopCongNoPhaiThuCuaHocVien"
                Title = "BẢNG TỔNG HỢP CÔNG NỢ PHẢI THU CỦA HỌC VIỆN"
                Title_English = ""
                Header = " "
                ' Gets the computed copy of the table, not the grid's own view.
                frm.ShowDialog(rptName, dt.DefaultView, Header, Header, Title_English, "", False)
                frm.Dispose()
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)

        End Try

    End Sub


End Class
