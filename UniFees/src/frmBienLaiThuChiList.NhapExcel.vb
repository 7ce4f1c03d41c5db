' Receipts imported from Excel (frmNhapBienLaiExcel).
Partial Public Class frmBienLaiThuChiList
    Private Sub cmdImportExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportExcel.Click
        Try
            Dim frm As frmNhapBienLaiExcel = New frmNhapBienLaiExcel()
            ' Indexes are shifted to 1-based numbers. The first term passes 1, and no selection
            ' (-1) passes 0. cmbLan_thu is shifted the same way, while the year goes as text.
            frm.ShowDialog(cmbHoc_ky.SelectedIndex + 1, cmbNam_hoc.Text, cmbLan_thu.SelectedIndex + 1)
            frm.Dispose()

            ' The list is reloaded after the import dialog closes, whatever the user did in it.
            Load_BienLai()
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo")
        End Try
    End Sub
End Class
