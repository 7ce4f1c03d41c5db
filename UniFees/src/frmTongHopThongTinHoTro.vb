Imports GarviLin.BLL.Business
Imports GarviLin.UniLibrary

''' <summary>
''' Summary of the support given (Show_form 5221): per student of the chosen classes and term, the
''' tuition support (top-up of the credit amounts due) and the living-cost support (months and amount of
''' frmDanhSachDuyetHoTroSinhHoatPhi), with totals; print and export.
''' </summary>
Public Class frmTongHopThongTinHoTro
    Private Sub frmTongHopThongTinHoTro_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HeKhoaKhoaLop1.Load_HeKhoaKhoa()
        Add_Hocky(cmbHoc_ky)
        Add_Namhoc(cmbNam_hoc)
        SetUpDataGridView(grdViewTongHop)
    End Sub

    Private Sub frmTongHopThongTinHoTro_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim oRect As Rectangle = New Rectangle(0, 0, Width, Height)
        Dim oBrush As Brush = New System.Drawing.Drawing2D.LinearGradientBrush(oRect, gBgColor1, gBgColor2, 90.0!)
        e.Graphics.FillRectangle(oBrush, 0, 0, Me.Width, Me.Height)
        oBrush.Dispose()
    End Sub

    Private Sub cmdTongHop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTongHop.Click
        Try
            Cursor = Cursors.WaitCursor
            Dim dt As DataTable = New BienLaiThu_BLL().Load_TongHopThongTinHoTro(HeKhoaKhoaLop1.ID_lop_list, CInt(cmbHoc_ky.SelectedValue), cmbNam_hoc.Text)
            grdViewTongHop.DataSource = dt.DefaultView
            Dim hp, shp As Decimal
            For Each r As DataRow In dt.Rows
                hp += CDec(r("So_tien_ho_tro_hoc_phi"))
                shp += CDec(r("So_tien_ho_tro_sinh_hoat_phi"))
            Next
            lblTong.Text = "Số sinh viên: " & dt.Rows.Count & "   Hỗ trợ học phí: " & Format(hp, "#,##0") &
                "   Hỗ trợ sinh hoạt phí: " & Format(shp, "#,##0") & "   Tổng: " & Format(hp + shp, "#,##0")
            Cursor = Cursors.Default
        Catch ex As Exception
            Cursor = Cursors.Default
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click
        Try
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim frm As New frmReportView
            frm.ShowDialog("TongHopThongTinHoTro", CType(grdViewTongHop.DataSource, DataView),
                           "TỔNG HỢP THÔNG TIN HỖ TRỢ HỌC KỲ " & cmbHoc_ky.Text & " NĂM HỌC " & cmbNam_hoc.Text, HeKhoaKhoaLop1.Tieu_de, "", "", False)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExcel.Click
        Try
            If grdViewTongHop.DataSource Is Nothing Then
                Thongbao("Không có dữ liệu !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim xl As New ExportToExcel
            xl.ExportFromDataGridViewToExcel(grdViewTongHop, Nothing, 1, 1, "Times New Roman", 12)
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
