' The student's finance screen from a receipt; joins the build with frmThongTinTaiChinhSinhVien ([12/15]).
Partial Public Class frmBienLaiThu
    Private Sub XemTaiChinhSinhVien()
        Dim frm As New frmThongTinTaiChinhSinhVien
        frm.ShowDialog(mID_sv)
    End Sub
End Class
