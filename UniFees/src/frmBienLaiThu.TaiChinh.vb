' The student's finance screen (frmThongTinTaiChinhSinhVien) from a receipt.
Partial Public Class frmBienLaiThu
    Private Sub XemTaiChinhSinhVien()
        Dim frm As New frmThongTinTaiChinhSinhVien
        frm.ShowDialog(mID_sv)
        frm.Dispose()
    End Sub
End Class
