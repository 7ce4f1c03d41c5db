Imports GarviLin.BLL.Business

Partial Public Class frmBienLaiThuChiList
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmdPrintTongHopKhoanChDALSAZO As System.Windows.Forms.ToolStripMenuItem

#Region "Methods Load Combo"
    ''' <summary>
    ''' Fills the term, academic-year and payer-group filters and the charge list. Any exception
    ''' stops the remaining steps and is only shown as a message, so some filters may stay empty.
    ''' </summary>
    Private Sub LoadComboBox()
        Try
            Dim objDM_BLL As New DanhMuc_BLL
            Dim dtTable As New DataTable
            'Nạp học kỳ
            Add_Hocky(cmbHoc_ky)
            Add_Namhoc(cmbNam_hoc)
            ' This call catches its own errors, so a failure there still lets the payer and policy
            ' group combos fill.
            Load_DanhMucLoaiThuChi_List()
            Dim DoiTuongHocPhiBLL As New DanhSachDoiTuongHocPhi_BLL
            Dim dtDoiTuongHocPhi_List As DataTable = DoiTuongHocPhiBLL.Load_DanhMucDoiTuongHocPhi_List
            FillCombo(cmbID_doi_tuong_hoc_phi, dtDoiTuongHocPhi_List)
            Dim dtDoiTuongChinhSach As DataTable = DoiTuongHocPhiBLL.Load_DanhMucDoiTuongChinhSach_List
            ' Policy groups need the explicit ID_dt and Ten_dt columns for value and text.
            FillCombo(cmbID_doi_tuong_CS, dtDoiTuongChinhSach, "ID_dt", "Ten_dt")

            'Gán giá trị không hiển thị gì
            cmbHoc_ky.SelectedIndex = -1
            cmbHoc_ky.SelectedIndex = -1
            cmbNam_hoc.SelectedIndex = -1
            cmbNam_hoc.SelectedIndex = -1
            cmbID_doi_tuong_hoc_phi.SelectedIndex = -1

        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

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
            ' Clearing first keeps a reload from duplicating items.
            lvKhoanLePhi.Items.Clear()
            ' Reading through DefaultView is what applies the RowFilter. Looping over dtTable.Rows
            ' would bring back the hidden rows.
            For i As Integer = 0 To dtTable.DefaultView.Count - 1
                lstItem = New ListViewItem
                lstItem.Text = dtTable.DefaultView(i).Item("Ten_thu_chi").ToString
                ' The charge ID is stored as text in Name, so lookups by key must pass the ID as a
                ' string.
                lstItem.Name = dtTable.DefaultView(i).Item("ID_thu_chi").ToString
                ' Tag keeps the raw Hoc_phi value, which may be DBNull, so readers must convert it
                ' themselves.
                lstItem.Tag = dtTable.DefaultView(i).Item("Hoc_phi")
                lvKhoanLePhi.Items.Add(lstItem)
            Next
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub
#End Region

End Class
