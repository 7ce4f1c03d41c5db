' Picks the student of a new receipt from the student search (frmSearchSinhVienNhapHoc).
Partial Public Class frmBienLaiThu
    Private Sub TimSinhVienDanhSach()
        Dim frm As New frmSearchSinhVienNhapHoc
        frm.ShowDialog()
        If CInt(frm.Tag) = 1 AndAlso frm.mID_sv > 0 Then
            mID_sv = frm.mID_sv
            Dim dt As DataTable = mclsBL.Load_ThongTin_SinhVien(mID_sv)
            If dt.Rows.Count > 0 Then txtMa_sv.Text = dt.Rows(0)("Ma_sv").ToString()
            HienThiSinhVien()
        End If
        frm.Dispose()
    End Sub
End Class
