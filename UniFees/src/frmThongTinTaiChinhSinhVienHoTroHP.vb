' Shows one student's name and class, plus two grids of tuition-support records, in a dialog.
' Callers open it through the ShowDialog overload, which stores the student ID before Load runs.
' Load sets up both grids and, for a positive ID, fetches the student row and both support tables
' from the receipt business object and binds them as DataViews. The print and Excel buttons then
' read back those bound grids, so their output always matches what is on screen.
Imports GarviLin.BLL.Business
Imports GarviLin.BLL.Catalogue
Imports GarviLin.UniLibrary
Imports GarviLin.MarkCore
Imports GarviLin.Entity
Imports GarviLin.Machine
Imports C1.C1Report
Imports Microsoft.Win32
Imports GarviLin.Client
Imports GarviLin.Machine.Kernel32XmlNode
Public Class frmThongTinTaiChinhSinhVienHoTroHP
    Dim Loader As Boolean = False
    ''' <summary>
    ''' Student ID set by the ShowDialog overload; zero means Load binds nothing and the grids keep
    ''' no DataSource.
    ''' </summary>
    Private mID_sv As Integer = 0
    Dim mclsBL As New BienLaiThu_BLL

    Private Sub TuyBienTheoDonViSudung()
        Dim mdv_su_dung = gDon_vi_su_dung
        Select Case mdv_su_dung
            Case "PELVILIO"
        End Select
    End Sub


#Region "Private method"
    ''' <summary>
    ''' The header labels use the ID_sv parameter, but both grids are filled from the mID_sv field.
    ''' The two agree only because Load passes mID_sv.
    ''' </summary>
    Private Sub LoadThongTinTaiChinhSinhVien(ByVal ID_sv As Integer)
        Dim tbl As DataTable = mclsBL.Load_ThongTin_SinhVien(ID_sv)
        ' When no student row is returned, the labels keep their designer text instead of being
        ' cleared.
        If tbl.Rows.Count > 0 Then
            Me.labHo_ten.Text = tbl.Rows(0).Item("Ho_ten")
            Me.labTen_lop.Text = tbl.Rows(0).Item("Ten_lop").ToString
        End If

        Dim tblHP As DataTable = mclsBL.Load_HoTroHP_SinhVien(mID_sv)
        grdViewHoTroHP.DataSource = tblHP.DefaultView

        Dim tblSHP As DataTable = mclsBL.Load_HoTroSHP_SinhVien(mID_sv)
        grdViewHoTroSHP.DataSource = tblSHP.DefaultView
    End Sub
    ''' <summary>
    ''' Grid setup must come before binding so the layout is applied to the grids that get data.
    ''' Calling the plain ShowDialog skips loading because mID_sv stays 0.
    ''' </summary>
    Private Sub frmThongTinTaiChinhSinhVien_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetUpDataGridView(grdViewHoTroHP)
        Call SetUpDataGridView(grdViewHoTroSHP)
        If mID_sv > 0 Then
            LoadThongTinTaiChinhSinhVien(mID_sv)
        End If
    End Sub
    Private Sub frmThongTinTaiChinhSinhVien_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Tạo brush màu gradient
        Dim br As Brush
        ' Tạo rectangle để xác định vùng màu sẽ được hiển thị
        Dim r As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        ' Gán brush là LinearGradientBrush với 2 màu đã chọn
        br = New System.Drawing.Drawing2D.LinearGradientBrush(r, gBgColor1, gBgColor2, 90)
        ' Sử dụng phương thức FillRectangle để vẽ
        e.Graphics.FillRectangle(br, 0, 0, Me.Width, Me.Height)
        br.Dispose()
    End Sub
#End Region


#Region "Public method"
    ''' <summary>
    ''' Storing the ID before showing matters because Load fires inside Me.ShowDialog and reads
    ''' mID_sv.
    ''' </summary>
    Public Overloads Sub ShowDialog(ByVal ID_sv As Integer)
        mID_sv = ID_sv
        Me.ShowDialog()
    End Sub
#End Region

#Region "Event"
    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            Dim TieuDe As String = ""
            Dim TieuDePhu As String = ""
            Dim footerItem1 As String = ""
            Dim footerItem2 As String = ""
            TieuDe = "BÁO CÁO TỔNG HỢP TÀI CHÍNH SINH VIÊN"
            Dim sv As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
            ' The subtitle stays empty if the student lookup returns no rows, but the report still
            ' prints.
            If sv.Rows.Count > 0 Then TieuDePhu = "Mã SV: " & sv.Rows(0)("Ma_sv").ToString & "   Họ tên: " & sv.Rows(0)("Ho_ten").ToString
            Dim frm As New frmReportView()


            ' The casts rely on Load having bound DefaultViews. If nothing was bound, both views
            ' are Nothing and are passed on as such.
            Dim dv1 As DataView = CType(grdViewHoTroHP.DataSource, DataView)
            Dim dv2 As DataView = CType(grdViewHoTroSHP.DataSource, DataView)
            ' Each report section name is paired with its view; the third pair is left blank.
            Call frm.ShowDialog("ThongTinTaiChinhSinhVienHoTroHP", dv1, "ThongTinTaiChinhSinhVienHoTroSHP", dv2, "", Nothing, TieuDe, TieuDePhu, footerItem1, footerItem2, False)
            frm.Dispose()
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcelThu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelThu.Click
        Try
            ' The DataSource is Nothing only when Load skipped binding. An empty but bound table
            ' still passes this check and is exported.
            If grdViewHoTroHP.DataSource Is Nothing Then
                Call mdlMsg.Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) : Exit Sub
            End If

            Dim objExportToExcel As New ExportToExcel()
            ' Exports the on-screen grid starting at the first row and column, in 12-point Times
            ' New Roman.
            objExportToExcel.ExportFromDataGridViewToExcel(Me.grdViewHoTroHP, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcelBienLai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcelBienLai.Click
        Try
            If grdViewHoTroSHP.DataSource Is Nothing Then
                Call mdlMsg.Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter) : Exit Sub
            End If

            Dim objExportToExcel As New ExportToExcel()
            ' Same export as the first grid, applied to the second support grid.
            objExportToExcel.ExportFromDataGridViewToExcel(Me.grdViewHoTroSHP, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Call mdlMsg.Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub


    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#End Region

End Class
