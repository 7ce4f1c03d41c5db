' A modal dialog that loads a table from DanhSachKhoanNopTinChi_BLL for a given semester, year
' string, collection round and student id, and shows it in a grid. The overloaded ShowDialog
' stores these four values first, because the Load handler reads them from the fields when the
' form opens. Paint draws a vertical gradient background, and the buttons export the grid to Excel
' or close the form.
Imports System.Drawing.Drawing2D
Imports GarviLin.Entity
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary

Public Class frmLapDanhSachKhoanThuTinChiMonDangKy
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mDot_thu As Integer = 0
    Private Loader As Boolean = False
    Private mID_sv As Integer = 0

    ''' <summary>
    ''' Use this overload rather than the inherited ShowDialog, or Load queries with the defaults 0,
    ''' "", 0 and 0.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot_thu As Integer, _
                                    ByVal ID_sv As Integer)
        mHoc_ky = Hoc_ky
        mNam_hoc = Nam_hoc
        mDot_thu = Dot_thu
        mID_sv = ID_sv
        Me.ShowDialog()
    End Sub

    Private Sub frmLapDanhSachKhoanThuTinChiMonDangKy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetUpDataGridView(grdDanhSachMonDangKy)
        Dim _DanhSachKhoanNopTinChi_BLL As New DanhSachKhoanNopTinChi_BLL
        Dim dvData As DataView = _DanhSachKhoanNopTinChi_BLL.Load_DanhSachKhoanNopTinChiMonDangKy(mHoc_ky, mNam_hoc, mDot_thu, mID_sv).DefaultView

        grdDanhSachMonDangKy.DataSource = dvData
    End Sub

    Private Sub frmLapDanhSachKhoanThuTinChiMonDangKy_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rBox As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ' Angle 90 runs the gradient top to bottom; Using disposes the brush after each repaint.
        Using bgFill As Brush = New LinearGradientBrush(rBox, gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(bgFill, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub


    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            ' Only a missing binding is caught here, so a bound but empty view still goes on to
            ' export.
            If grdDanhSachMonDangKy.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            Else
                Dim _ExportToExcel As New ExportToExcel
                _ExportToExcel.ExportFromDataGridViewToExcel(grdDanhSachMonDangKy, Nothing, 1, 1, "Times New Roman", 12)
            End If
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
