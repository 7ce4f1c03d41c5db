Imports GarviLin.BLL.Business

''' <summary>
''' Advanced student search (Show_form 552): the simple search combined with programme, faculty, intake year,
''' specialisation and class (HeKhoaKhoaLop), fee category, and whether the student still owes fees.
''' </summary>
Public Class frmTimKiemNangCao
    Private Sub frmTimKiemNangCao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HeKhoaKhoaLop1.Load_HeKhoaKhoa()
            Dim dt As DataTable = New DanhSachDoiTuongHocPhi_BLL().Load_DanhMucDoiTuongHocPhi_List()
            Dim r As DataRow = dt.NewRow()
            r("ID_doi_tuong_hoc_phi") = 0
            r("Ten_doi_tuong_hoc_phi") = "Tất cả"
            dt.Rows.InsertAt(r, 0)
            FillCombo(cmbDoi_tuong_hoc_phi, dt, "ID_doi_tuong_hoc_phi", "Ten_doi_tuong_hoc_phi")
            cmbNo_hoc_phi.SelectedIndex = 0
        Catch ex As Exception
            Thongbao(ex.Message, MsgBoxStyle.Information, "Thông báo", ContentAlignment.MiddleCenter)
        End Try
    End Sub

    ''' <summary>The classes chosen in HeKhoaKhoaLop (within those the user may see).</summary>
    Protected Overrides Function Danh_sach_lop() As String
        Return HeKhoaKhoaLop1.ID_lop_list
    End Function

    Protected Overrides Function Tim_kiem(ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date) As DataTable
        Return New TimKiemSinhVien_BLL().Tim_kiem_sinh_vien(Danh_sach_lop(), Ma_sv, Ho_ten, Ngay_sinh,
                                                             CInt(cmbDoi_tuong_hoc_phi.SelectedValue), cmbNo_hoc_phi.SelectedIndex)
    End Function
End Class
