' A Windows form lets the current user view and edit a starting number and header text for each
' Loai_thu, kept separately for two modes chosen by radio buttons. On load it sets up the grid,
' fills it from LoaiThuChi_BLL for the user name and mode flag, and applies access rights to the
' save button. Switching mode reloads the grid. Saving walks the bound DataView and either updates
' or inserts a stored record for each row, keyed by user, Loai_thu and mode.
Imports GarviLin.BLL.Business
Imports GarviLin.Entity
Imports System.Windows.Forms

Public Class frmDMMucBienLaiThuSoPhieu
    Inherits System.Windows.Forms.Form
    Private Loader As Boolean
    Dim Hoc_phi_Khoa_hoc As Boolean = False
    Dim Hoc_phi_Ngoai_gio As Boolean = False
    Dim Hoc_phi_Bu_kinh_phi As Boolean = False
    ''' <summary>
    ''' Mode flag: 1 when radGian_thu is checked, otherwise 0. It is passed to every load, check,
    ''' insert and update call so the grid and the saved rows refer to the same mode.
    ''' </summary>
    Dim mGian_thu As Integer = 0

    Private Sub Load_SoPhieuPhieuThu_List()
        Try
            Dim objLoaiThuChi_BLL As New LoaiThuChi_BLL
            ' The grid is bound to this DataView, and cmdSave_Click later casts the grid's
            ' DataSource back to a DataView.
            Dim dtLoaiThuChi As DataView = objLoaiThuChi_BLL.Load_SoPhieuPhieuThu_List(gobjUser.UserName, mGian_thu).DefaultView
            grdViewSoPhieu.DataSource = dtLoaiThuChi
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub frmDMMucHocPhiTinChi_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            SetUpDataGridView(grdViewSoPhieu)
            ' Only the columns defined on the grid are shown; the grid makes no columns from the
            ' data.
            grdViewSoPhieu.AutoGenerateColumns = False
            Load_SoPhieuPhieuThu_List()
            SetQuyenTruyCap(cmdSave, Nothing, Nothing, Nothing)
            Loader = True
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
    Private Sub frmDMMucHocPhiTinChi_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim rect As New Rectangle(0, 0, Width, Height)
        ' Paints a vertical gradient from gBgColor1 to gBgColor2 over the full form size.
        Using bgBrush As System.Drawing.Brush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90.0F)
            e.Graphics.FillRectangle(bgBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub
    Private Sub frmDMMucHocPhiTinChi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Delete) Then : HandleCombo_Delkey(CType(Me, Form))
        End If
    End Sub

    ''' <summary>
    ''' Runs for every checked change on either button, then reloads the grid for the new mode.
    ''' </summary>
    Private Sub radTruc_thu_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radTruc_thu.CheckedChanged, radGian_thu.CheckedChanged
        If radGian_thu.Checked = True Then
            mGian_thu = 1
        Else
            mGian_thu = 0
        End If
        Load_SoPhieuPhieuThu_List()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            Dim objLoaiThuChi_BLL As New LoaiThuChi_BLL
            Dim dtLoaiThuChi As DataView = CType(Me.grdViewSoPhieu.DataSource, DataView)
            For I As Integer = 0 To dtLoaiThuChi.Count - 1
                ' Rows with an empty starting number are skipped, so their stored values stay as
                ' they were.
                If dtLoaiThuChi(I).Item("So_phieu_bat_dau").ToString <> "" Then
                    ' The existence check for this user, Loai_thu and mode decides between update
                    ' and insert.
                    If objLoaiThuChi_BLL.CheckExist_svBienLaiThuSoPhieu(gobjUser.UserName, CType(dtLoaiThuChi(I).Item("Loai_thu"), Integer), mGian_thu) = True Then
                        ' Non-numeric starting text makes the Integer conversion throw, and the
                        ' Catch ends the loop. Rows before it stay saved.
                        objLoaiThuChi_BLL.Update_BienLaiThuSoPhieu(CType(dtLoaiThuChi(I).Item("So_phieu_bat_dau").ToString, Integer), gobjUser.UserName, CType(dtLoaiThuChi(I).Item("Loai_thu"), Integer), dtLoaiThuChi(I).Item("So_phieu_header").ToString, mGian_thu)
                    Else
                        objLoaiThuChi_BLL.Insert_BienLaiThuSoPhieu(CType(dtLoaiThuChi(I).Item("So_phieu_bat_dau").ToString, Integer), gobjUser.UserName, CType(dtLoaiThuChi(I).Item("Loai_thu"), Integer), dtLoaiThuChi(I).Item("So_phieu_header").ToString, mGian_thu)
                    End If
                End If
            Next
            Me.Cursor = Cursors.Default
            Thongbao("Đã cập nhật thành công !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        Catch ex As Exception
            ' Resets the cursor here as well, so a failure does not leave the wait cursor showing.
            Me.Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
