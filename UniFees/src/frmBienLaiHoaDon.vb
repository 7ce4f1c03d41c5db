''' <summary>
''' Edits one year's receipt and invoice series in a grid and writes them back through
''' BienLaiHoaDon_BLL. Choosing a year in cmbNam reloads the grid from the BLL. The grid's
''' DataSource, a DataView over the loaded table, is the shared state that Add, Save, Delete and the
''' year change all read or replace. Save turns each visible row into an entity with Converting,
''' then updates or inserts it. Delete removes one series by year and symbol and reloads, and Print
''' builds a separate usage report for the year. The Loader flag holds off loading until Load has
''' set up the grid, year list and access rights.
''' </summary>
Public Class frmBienLaiHoaDon
    ''' <summary>
    ''' Stays False until Load has prepared the controls, so a year change raised during setup does
    ''' not query the BLL.
    ''' </summary>
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Copies one grid row into an entity field by field. Numeric columns are parsed with CInt only
    ''' when their text is non-empty, so a blank cell leaves the entity's default value. Text that
    ''' is not a whole number throws, and the exception goes to the caller.
    ''' </summary>
    Private Function Converting(ByVal drBienLaiHoaDon As DataRow) As GarviLin.Entity.Entity.BienLaiHoaDon
        Try
            Dim objBienLaiHoaDon As New GarviLin.Entity.Entity.BienLaiHoaDon
            ' A DBNull cell gives an empty string through ToString, so a null cell counts as blank
            ' here.
            If (drBienLaiHoaDon("Nam").ToString <> "") Then
                objBienLaiHoaDon.Nam = CInt(drBienLaiHoaDon("Nam").ToString)
            End If
            objBienLaiHoaDon.Ky_hieu_bien_lai = drBienLaiHoaDon("Ky_hieu_bien_lai").ToString
            objBienLaiHoaDon.Ten_loai_bien_lai = drBienLaiHoaDon("Ten_loai_bien_lai").ToString
            objBienLaiHoaDon.Ky_hieu_mau_bien_lai = drBienLaiHoaDon("Ky_hieu_mau_bien_lai").ToString
            If (drBienLaiHoaDon("So_hoa_don_ton_tu").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_ton_tu = CInt(drBienLaiHoaDon("So_hoa_don_ton_tu").ToString)
            End If
            If (drBienLaiHoaDon("So_hoa_don_ton_den").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_ton_den = CInt(drBienLaiHoaDon("So_hoa_don_ton_den").ToString)
            End If
            If (drBienLaiHoaDon("So_hoa_don_phat_hanh_tu").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_phat_hanh_tu = CInt(drBienLaiHoaDon("So_hoa_don_phat_hanh_tu").ToString)
            End If
            If (drBienLaiHoaDon("So_hoa_don_phat_hanh_den").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_phat_hanh_den = CInt(drBienLaiHoaDon("So_hoa_don_phat_hanh_den").ToString)
            End If
            If (drBienLaiHoaDon("So_hoa_don_xoa_bo").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_xoa_bo = CInt(drBienLaiHoaDon("So_hoa_don_xoa_bo").ToString)
            End If
            ' The lists of deleted and lost invoice numbers are copied as plain text, while their
            ' counts are parsed as integers.
            objBienLaiHoaDon.Hoa_don_xoa_bo_so = drBienLaiHoaDon("Hoa_don_xoa_bo_so").ToString
            If (drBienLaiHoaDon("So_hoa_don_mat").ToString <> "") Then
                objBienLaiHoaDon.So_hoa_don_mat = CInt(drBienLaiHoaDon("So_hoa_don_mat").ToString)
            End If
            objBienLaiHoaDon.Hoa_don_mat = drBienLaiHoaDon("Hoa_don_mat").ToString
            Return objBienLaiHoaDon
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Order matters: the grid and year list are set up first, then Loader is set, and only then is
    ''' the first load forced by calling the year handler directly.
    ''' </summary>
    Private Sub frmBienLaiHoaDon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetUpDataGridView(grdViewBienLai)
        Call Add_Nam(cmbNam)
        Call SetQuyenTruyCap(cmdSave, cmdAdd, Nothing, cmdDelete)
        Loader = True
        cmbNam_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    Private Sub frmBienLaiHoaDon_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim rect As Rectangle
        rect = New Rectangle(0, 0, Me.Width, Me.Height)
        ' An angle of 90 degrees runs the gradient from top to bottom, with gBgColor1 at the top
        ' edge and gBgColor2 at the bottom.
        Using lgbBrush As New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(lgbBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    Private Sub cmbNam_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbNam.SelectedIndexChanged
        Try
            If (Loader) Then
                Dim oBienLaiHoaDon_BLL As New GarviLin.BLL.Business.BienLaiHoaDon_BLL
                ' cmbNam.Text must hold a whole number; otherwise CInt throws and the message is
                ' shown instead of a reload. Replacing DataSource discards any unsaved edits in
                ' the old view.
                Dim oBienLaiHoaDon_View As DataView = oBienLaiHoaDon_BLL.Load_BienLaiHoaDon_List(CInt(cmbNam.Text)).DefaultView
                grdViewBienLai.DataSource = oBienLaiHoaDon_View
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            ' The cast relies on the grid being bound to a DataView, as
            ' cmbNam_SelectedIndexChanged sets it. Rows are visited in the view's order, and
            ' deleted rows are not in the default view.
            Dim dvBienLaiHoaDon As DataView = grdViewBienLai.DataSource
            Dim oBienLaiHoaDon_BLL As New GarviLin.BLL.Business.BienLaiHoaDon_BLL
            For i As Integer = 0 To dvBienLaiHoaDon.Count - 1 Step 1
                Dim drBienLaiHoaDon As DataRow = dvBienLaiHoaDon(i).Row
                Dim objBienLaiHoaDon As GarviLin.Entity.Entity.BienLaiHoaDon = Converting(drBienLaiHoaDon)
                ' Rows are matched by the selected year and Ky_hieu_bien_lai. Two rows with the
                ' same symbol both go to one record, and the later row overwrites the earlier one.
                ' A series whose symbol was edited is found by the symbol it was loaded with, so the edit
                ' renames it instead of adding a second series.
                Dim sKy_hieu As String = objBienLaiHoaDon.Ky_hieu_bien_lai
                ' Only a Modified row has an original version that can differ from its current
                ' one. Added rows from cmdAdd are matched by their current symbol.
                If drBienLaiHoaDon.RowState = DataRowState.Modified Then sKy_hieu = drBienLaiHoaDon("Ky_hieu_bien_lai", DataRowVersion.Original).ToString
                If (oBienLaiHoaDon_BLL.CheckExist_svBienLaiHoaDon(CInt(cmbNam.Text), sKy_hieu)) Then
                    oBienLaiHoaDon_BLL.Update_BienLaiHoaDon(objBienLaiHoaDon, CInt(cmbNam.Text), sKy_hieu)
                Else
                    oBienLaiHoaDon_BLL.Insert_BienLaiHoaDon(objBienLaiHoaDon)
                End If
            Next
            ' This is reached only when every row was written. It makes the current values the new
            ' originals, so the next save matches by the symbols now shown. If a row throws, the
            ' rows before it are already written but the row states stay as they were.
            dvBienLaiHoaDon.Table.AcceptChanges()
            Call Thongbao("Đã cập nhật thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            Call Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        Try
            Dim dvBienLaiHoaDon As DataView = grdViewBienLai.DataSource
            Dim drBienLaiHoaDon As DataRow = dvBienLaiHoaDon.Table.NewRow
            ' STT is one more than the visible row count, so 3 rows give 4. Nam is set to the
            ' selected year so the new row belongs to it.
            drBienLaiHoaDon("STT") = dvBienLaiHoaDon.Count + 1
            drBienLaiHoaDon("Nam") = cmbNam.Text
            dvBienLaiHoaDon.Table.Rows.Add(drBienLaiHoaDon)
        Catch ex As Exception
            Call Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        Try
            If (Thongbao("Chắc chắn bạn muốn xóa không ?", vbCritical + vbYesNo, "Thông báo", ContentAlignment.MiddleCenter) = MsgBoxResult.Yes) Then
                ' Deletes the series of the row holding the current cell, using the year and the
                ' symbol shown. With no current cell this line throws and the message is shown
                ' instead.
                Dim lngRowIndex As Integer = grdViewBienLai.CurrentCell.RowIndex
                Dim dvBienLaiHoaDon As DataView = grdViewBienLai.DataSource
                Dim oBienLaiHoaDon_BLL As New GarviLin.BLL.Business.BienLaiHoaDon_BLL
                oBienLaiHoaDon_BLL.Delete_BienLaiHoaDon(CInt(cmbNam.Text), dvBienLaiHoaDon(lngRowIndex)("Ky_hieu_bien_lai").ToString)
                ' Reloading from the BLL removes the deleted series from the grid, and it also
                ' drops any unsaved edits in other rows.
                Call cmbNam_SelectedIndexChanged(Nothing, Nothing)
                Call Thongbao("Đã xóa thành công !", vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
            End If
        Catch ex As Exception
            Call Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim oBienLaiHoaDon_BLL As New GarviLin.BLL.Business.BienLaiHoaDon_BLL
            Dim dvBienLaiHoaDon_BaoCaoSuDung_List As DataView = oBienLaiHoaDon_BLL.Load_BienLaiHoaDon_BaoCaoSuDung_List(CInt(cmbNam.Text)).DefaultView
            Dim oThamSoHeThong_BLL As New GarviLin.BLL.Business.ThamSoHeThong_BLL
            ' Adds the tax code and address columns to the report table. Every row gets the same
            ' two system parameter values, which are read from ThamSoHeThong_BLL again for each
            ' row.
            dvBienLaiHoaDon_BaoCaoSuDung_List.Table.Columns.Add("Ma_so_thue")
            dvBienLaiHoaDon_BaoCaoSuDung_List.Table.Columns.Add("Dia_chi")
            For i As Integer = 0 To dvBienLaiHoaDon_BaoCaoSuDung_List.Count - 1 Step 1
                dvBienLaiHoaDon_BaoCaoSuDung_List(i)("Ma_so_thue") = oThamSoHeThong_BLL.Doc_tham_so("Ma_so_thue")
                dvBienLaiHoaDon_BaoCaoSuDung_List(i)("Dia_chi") = oThamSoHeThong_BLL.Doc_tham_so("Dia_chi_truong")
            Next
            Dim strTieuDe As String = ""
            Dim strDiaDanh As String = ""
            Dim strThoiGian As String = ""
            Dim strCoQuanQuanLy As String = ""
            ' Only the place-name slot carries text, the year label. The title and time are passed
            ' empty.
            strDiaDanh = "NĂM " & cmbNam.Text
            Dim v As New frmReportView
            v.ShowDialog("BaoCaoTinhHinhSuDungHoaDon", dvBienLaiHoaDon_BaoCaoSuDung_List, strTieuDe, strDiaDanh, strThoiGian, "", False)
            ' The report window is disposed once its modal dialog closes. The cursor is reset on
            ' both the normal path and the error path.
            v.Dispose()
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            Call Thongbao(ex.Message, vbInformation, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
