' The student's credit-course fee lines (frmLapDanhSachKhoanThuTinChiMonNop) from a receipt.
Partial Public Class frmBienLaiThu
    Private Sub XemDangKyTinChi()
        Dim frm As New frmLapDanhSachKhoanThuTinChiMonNop
        frm.ShowDialog(cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, cmbDot_thu.SelectedIndex + 1, mID_sv)
        frm.Dispose()
    End Sub
End Class
