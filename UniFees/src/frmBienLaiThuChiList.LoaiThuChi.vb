' Fills the lvKhoanLePhi list view with charge types read through BienLaiThu_BLL, one item per
' visible row, and reports any failure in a message box.
Imports GarviLin.BLL.Business

Partial Public Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdPrintTongHopKhoanChDALSAZO As System.Windows.Forms.ToolStripMenuItem

#Region "Methods Load Combo"
    Private Sub Load_DanhMucLoaiThuChi_List()
        Try
            Dim objBienLaiThu_BLL As New BienLaiThu_BLL
            Dim dtTable As DataTable
            Dim lstItem As ListViewItem
            dtTable = objBienLaiThu_BLL.Load_DanhMucLoaiThuChi_List
            ' Only the unit "PELVILIO" hides rows whose Khoan_thu_ktx is not 0. Every other unit
            ' sees all charge types.
            If (gDon_vi_su_dung = "PELVILIO") Then
                dtTable.DefaultView.RowFilter = "Khoan_thu_ktx=0"
            End If
            ' Clearing first keeps repeated loads from duplicating items.
            lvKhoanLePhi.Items.Clear()
            ' Walking DefaultView rather than the table's rows is what makes the unit filter take
            ' effect.
            For i As Integer = 0 To dtTable.DefaultView.Count - 1
                lstItem = New ListViewItem
                lstItem.Text = dtTable.DefaultView(i).Item("Ten_thu_chi").ToString
                ' The ID is stored as the item key, so items can be looked up by ID.
                lstItem.Name = dtTable.DefaultView(i).Item("ID_thu_chi").ToString
                lstItem.Tag = dtTable.DefaultView(i).Item("Hoc_phi")
                lvKhoanLePhi.Items.Add(lstItem)
            Next
        Catch ex As Exception
            ' Items added before an error stay in the list.
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

End Class
