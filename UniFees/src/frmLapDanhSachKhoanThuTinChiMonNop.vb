' Shows, in a modal grid, the list that DanhSachKhoanNopTinChi_BLL returns for four filter values,
' and can export that grid to Excel. The caller passes Hoc_ky, Nam_hoc, Dot_thu and ID_sv through
' the ShowDialog overload, which stores them in fields before the form opens. The Load handler
' then reads those fields, queries the business layer and binds the result to the grid. The export
' and close buttons act only on what is already bound.
Imports System.Data
Imports System.Data.SqlClient
Imports GarviLin.UniLibrary
Imports GarviLin.BLL
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Utility
Imports GarviLin.Entity

Public Class frmLapDanhSachKhoanThuTinChiMonNop

#Region "Variables"
    Private mHoc_ky As Integer = 0
    Private mNam_hoc As String = ""
    Private mDot_thu As Integer = 0
    Private Loader As Boolean = False
    Private mID_sv As Integer = 0
#End Region

#Region "Function"
#End Region

    ''' <summary>
    ''' The fields are set before the base ShowDialog call because the Load handler, which runs
    ''' during that call, reads them; calling the parameterless ShowDialog directly leaves them at 0
    ''' and "".
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot_thu As Integer, ByVal ID_sv As Integer)
        Me.mHoc_ky = Hoc_ky
        Me.mNam_hoc = Nam_hoc
        Me.mDot_thu = Dot_thu
        Me.mID_sv = ID_sv
        Me.ShowDialog()
    End Sub

    Private Sub frmLapDanhSachKhoanThuTinChiMonDangKy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SetUpDataGridView(grdDanhSachMonDangKy)
        Dim result As DataView
        Dim Business As New DanhSachKhoanNopTinChi_BLL
        ' DefaultView wraps the returned DataTable, so the grid binds to a view of it.
        result = Business.Load_DanhSachKhoanNopTinChiMonThu(Me.mHoc_ky, Me.mNam_hoc, Me.mDot_thu, Me.mID_sv). _
            DefaultView
        Me.grdDanhSachMonDangKy.DataSource = result
    End Sub

    Private Sub frmLapDanhSachKhoanThuTinChiMonDangKy_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        ' Angle 90 runs the gradient vertically across the whole client rectangle, and Using
        ' disposes the brush after each paint.
        Using bBrush As Brush = New Drawing2D.LinearGradientBrush(rect, gBgColor1, gBgColor2, 90)
            e.Graphics.FillRectangle(bBrush, 0, 0, Me.Width, Me.Height)
        End Using
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        ' Export errors are caught and shown through Thongbao, so the form stays open.
        Try
            ' This checks only for an unbound grid; a bound view with zero rows still goes to the
            ' export.
            If grdDanhSachMonDangKy.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If

            Dim exp As New ExportToExcel
            exp.ExportFromDataGridViewToExcel(grdDanhSachMonDangKy, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        ' Closing a modal form ends the ShowDialog call and returns control to the caller.
        Me.Close()
    End Sub
End Class
