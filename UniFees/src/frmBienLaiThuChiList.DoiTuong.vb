Imports GarviLin.BLL.Business

' The filter combos with the fee and policy categories; implements the partial method of frmBienLaiThuChiList.DanhSach.vb.
Partial Public Class frmBienLaiThuChiList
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
End Class
