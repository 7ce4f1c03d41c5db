' Printing of a receipt through its stored layout in frmReportView.
Partial Public Class frmBienLaiThu
    ''' <summary>Prints the lines that pass Loc ("" = all): straight to the printer when chkPrint is ticked, else a preview.</summary>
    Private Sub InBienLai(ByVal Ten_bao_cao As String, ByVal Loc As String)
        Try
            Dim dv As DataView = mclsBL.Load_BienLaiThu_In(mID_bien_lai, Loc)
            If dv.Count = 0 Then
                Thongbao("Biên lai không có khoản thu nào để in !", MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
                Exit Sub
            End If
            Dim chu As String = ChuyenChu(dv(0)("So_tien")) & " đồng"
            dv.Table.Columns.Add("So_tien_chu", GetType(String)).DefaultValue = chu
            For Each r As DataRow In dv.Table.Rows
                r("So_tien_chu") = chu
            Next
            Dim frm As New frmReportView
            frm.ShowDialog(Ten_bao_cao, dv, "BIÊN LAI THU TIỀN", "Ký hiệu: " & dv(0)("So_phieu_header").ToString() & "   Số: " & dv(0)("So_phieu").ToString(),
                           "Ngày " & dv(0)("Ngay_thu").ToString(), "", chkPrint.Checked)
            frm.Dispose()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
End Class
