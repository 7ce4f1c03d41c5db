' The student's credit-course fee lines from a receipt; joins the build with frmLapDanhSachKhoanThuTinChiMonNop ([8/15]).
Partial Public Class frmBienLaiThu
    Private Sub XemDangKyTinChi()
        Dim frm As New frmLapDanhSachKhoanThuTinChiMonNop
        frm.ShowDialog(cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, cmbDot_thu.SelectedIndex + 1, mID_sv)
    End Sub
End Class
