' A Windows Forms screen for editing the KhoanThuNhapHoc records of a school year and training
' system, shown in a grid that can be narrowed by major. On load it fills the year, system and
' major combos, then sets Loader so that combo changes start reloading the grid from
' KhoanThuNhapHoc_BLL. The grid is bound to a DataView, and the major combo narrows it through
' RowFilter. Save walks the visible rows, inserting or updating those with an amount and deleting
' those without one. Copy duplicates the selected year's data into the next year.
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Common
Imports GarviLin.Entity.Entity
Public Class frmDMKhoanThuNhapHoc
    ''' <summary>
    ''' Stays False while the combos are being filled, so their change handlers exit instead of
    ''' querying with half-filled combos.
    ''' </summary>
    Private Loader As Boolean

#Region "Sub - Function"
    Private Sub Load_danh_muc_he_dao_tao()
        Dim objKhoanThuNhapHoc_BLL As New KhoanThuNhapHoc_BLL
        Dim dtHeDaoTao As DataTable = objKhoanThuNhapHoc_BLL.Load_DanhMucHeDaoTao_List()
        ' Selecting index 0 presets the first system; an empty list would make this throw, and the
        ' Load handler's catch would report it.
        FillCombo(cmbID_he, dtHeDaoTao.DefaultView, "ID_he", "Ten_he")
        cmbID_he.SelectedIndex = 0
    End Sub

    Private Sub Load_danh_muc_nganh_dao_tao()
        Dim objKhoanThuNhapHoc_BLL As New KhoanThuNhapHoc_BLL
        Dim dtNganhDaoTao As DataTable = objKhoanThuNhapHoc_BLL.Load_DanhMucNganhDaoTao_List()
        FillCombo(cmbID_nganh, dtNganhDaoTao, "ID_nganh", "Ten_nganh")
    End Sub

    Private Sub Load_Khoanthu_nhaphoc()
        Try
            Dim objKhoanThuNhapHoc_BLL As New KhoanThuNhapHoc_BLL
            ' The grid gets a DataView, not a DataTable, so the major handler and Save can cast
            ' DataSource back to DataView and use RowFilter.
            Dim dtKhoanThu As DataView = objKhoanThuNhapHoc_BLL.Load_KhoanThu_NhapHoc_List(cmbNam_hoc.Text, CInt(cmbID_he.SelectedValue)).DefaultView
            grdKhoanThuNhapHoc.DataSource = dtKhoanThu
        Catch ex As Exception
            ' With no DataSource, the major handler skips filtering.
            grdKhoanThuNhapHoc.DataSource = Nothing
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

#Region "Form Event"
    Private Sub frmDMKhoanThuNhapHoc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Add_Namhoc(cmbNam_hoc)
            Load_danh_muc_he_dao_tao()
            Load_danh_muc_nganh_dao_tao()
            SetUpDataGridView(grdKhoanThuNhapHoc)
            SetQuyenTruyCap(cmdSave, cmdCopy, Nothing, Nothing)
            Loader = True
            ' The combos were filled while Loader was False, so the grid stayed empty until a change: load it now.
            cmbNam_hoc_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub frmDMKhoanThuNhapHoc_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim aRectangle As System.Drawing.Rectangle
        Dim aBrush As System.Drawing.Brush
        ' The brush spans the whole client area at 90 degrees, so the gradient runs from gBgColor1
        ' at the top to gBgColor2 at the bottom.
        aRectangle = New System.Drawing.Rectangle(0, 0, Width, Height)
        aBrush = New System.Drawing.Drawing2D.LinearGradientBrush(aRectangle, gBgColor1, gBgColor2, 90)
        e.Graphics.FillRectangle(aBrush, 0, 0, Width, Height)
        ' A new brush is made on every paint, so it is disposed here each time.
        aBrush.Dispose()
    End Sub

    Private Sub frmDMKhoanThuNhapHoc_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            HandleCombo_Delkey(Me)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the year and system combos, and a reload needs both a year text and
    ''' a selected system.
    ''' </summary>
    Private Sub cmbNam_hoc_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNam_hoc.SelectedIndexChanged, cmbID_he.SelectedIndexChanged
        Try
            If Not Loader Then Exit Sub

            If cmbNam_hoc.Text <> "" And cmbID_he.SelectedIndex >= 0 Then
                Load_Khoanthu_nhaphoc()
                ' The freshly loaded view has no filter, so the current major selection is applied
                ' again.
                cmbID_nganh_SelectedIndexChanged(Nothing, Nothing)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try

    End Sub

    Private Sub cmbID_nganh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbID_nganh.SelectedIndexChanged
        Try
            If Loader And Not grdKhoanThuNhapHoc.DataSource Is Nothing Then
                Dim dtView As DataView = grdKhoanThuNhapHoc.DataSource
                If cmbID_nganh.SelectedIndex >= 0 Then
                    ' The filter is numeric, for example "ID_nganh=5"; with no major selected the
                    ' filter is cleared and all majors show.
                    dtView.RowFilter = "ID_nganh=" & cmbID_nganh.SelectedValue.ToString
                Else
                    dtView.RowFilter = ""
                End If
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            If cmbNam_hoc.Text <> "" And cmbID_he.SelectedIndex >= 0 Then
                Me.Cursor = Cursors.WaitCursor
                Dim objKhoanThuNhapHoc_BLL As New KhoanThuNhapHoc_BLL
                Dim dtView As DataView = grdKhoanThuNhapHoc.DataSource
                Dim sMes As String = "Cập nhật khoản thu nhập học hệ " & cmbID_he.Text & ", ngành " & cmbID_nganh.Text & ", năm học " & cmbNam_hoc.Text & ", gồm các khoản sau: "
                ' The view is filtered, so only rows visible under the current major are written;
                ' rows hidden by the filter are left untouched.
                For i As Integer = 0 To dtView.Count - 1
                    'Nếu có nhập số tiền thì Insert hoặc Update vào CSDL
                    If dtView(i)("So_tien").ToString() <> "" Then
                        Dim objKhoanThuNhapHoc As New KhoanThuNhapHoc
                        With objKhoanThuNhapHoc
                            .Nam_hoc = cmbNam_hoc.Text
                            .ID_he = CInt(cmbID_he.SelectedValue)
                            .ID_nganh = CInt(dtView(i)("ID_nganh"))
                            .ID_thu_chi = CInt(dtView(i)("ID_thu_chi"))
                            ' CInt needs a numeric text, for example "1500000" becomes 1500000; a
                            ' non-numeric amount throws and stops the loop, and rows before it
                            ' stay saved.
                            .So_tien = CInt(dtView(i)("So_tien"))
                            ' A DBNull cell gives "", so a blank Chon_mac_dinh keeps the entity's
                            ' default value.
                            If dtView(i)("Chon_mac_dinh").ToString <> "" Then
                                .Chon_mac_dinh = CBool(dtView(i)("Chon_mac_dinh"))
                            End If
                        End With
                        ' The year, system, major and fee-item IDs form the key that decides
                        ' between update and insert.
                        If objKhoanThuNhapHoc_BLL.CheckExist_svKhoanThuNhapHoc(objKhoanThuNhapHoc.Nam_hoc, objKhoanThuNhapHoc.ID_he, objKhoanThuNhapHoc.ID_nganh, objKhoanThuNhapHoc.ID_thu_chi) Then
                            objKhoanThuNhapHoc_BLL.Update_KhoanThuNhapHoc(objKhoanThuNhapHoc, objKhoanThuNhapHoc.Nam_hoc, objKhoanThuNhapHoc.ID_he, objKhoanThuNhapHoc.ID_nganh, objKhoanThuNhapHoc.ID_thu_chi)
                        Else
                            objKhoanThuNhapHoc_BLL.Insert_KhoanThuNhapHoc(objKhoanThuNhapHoc)
                        End If
                    Else
                        'Nếu không nhập số tiền thì xóa Khoản thu nhập học nếu có
                        objKhoanThuNhapHoc_BLL.Delete_KhoanThuNhapHoc(cmbNam_hoc.Text, CInt(cmbID_he.SelectedValue), CInt(dtView(i)("ID_nganh")), CInt(dtView(i)("ID_thu_chi")))
                    End If
                    ' Every visited row is named in the log, deleted ones included, and each name
                    ' is followed by ", ".
                    sMes = sMes & dtView(i)("Ten_thu_chi").ToString() & ", "
                Next
                Me.Cursor = Cursors.Default
                ' The log entry and the success message come only after all rows are processed; an
                ' exception skips them and goes to the catch, which restores the cursor.
                SaveLog(LoaiSuKien.Them, sMes)
                Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn phải chọn năm học, hệ đào tạo !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopy.Click
        Try
            If cmbNam_hoc.Text <> "" Then
                Dim objKhoanThuNhapHoc_BLL As New KhoanThuNhapHoc_BLL
                Dim sNam_hoc_cu As String = cmbNam_hoc.Text
                ' The new year is built from the first four characters, for example "2023-2024"
                ' becomes "2024-2025"; a year text not starting with four digits throws and is
                ' reported by the catch.
                Dim sNam_hoc_moi As String = CInt(Mid(sNam_hoc_cu, 1, 4)) + 1 & "-" & CInt(Mid(sNam_hoc_cu, 1, 4)) + 2
                Dim sMes As String = "Sao chép khoản thu nhập học từ năm học " & sNam_hoc_cu & " sang năm học " & sNam_hoc_moi
                ' Only the two year strings are passed, so the selected system and major do not
                ' limit what is copied.
                objKhoanThuNhapHoc_BLL.Coppy_KhoanThuNhapHoc(sNam_hoc_cu, sNam_hoc_moi)
                SaveLog(LoaiSuKien.Them, sMes)
                Thongbao("Đã sao chép khoản thu nhập học sang năm hoc " & sNam_hoc_moi & "thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            Else
                Thongbao("Bạn phải chọn năm học để sao chép !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Close()
    End Sub
#End Region

End Class
