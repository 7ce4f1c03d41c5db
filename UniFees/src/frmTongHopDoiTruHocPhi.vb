''' <summary>
''' Summary of tuition offsets (Show_form 5220): students of the chosen classes whose balance brought forward
''' (Thieu_thua_ky_truoc) and balance of the term (Thieu_thua) are set against one another, e.g. an overpayment
''' of an earlier term that covers part of this term's tuition; So_tien_doi_tru is the amount offset.
''' </summary>
Public Class frmTongHopDoiTruHocPhi
    Inherits frmTongHopThuHocPhi

    Protected Overrides ReadOnly Property Cot As String(,)
        Get
            Return {{"Ma_sv", "Mã SV"}, {"Ho_ten", "Họ tên"}, {"Ten_lop", "Lớp"}, {"Thieu_thua_ky_truoc", "Thiếu/thừa kỳ trước"}, {"so_tien_nop", "Phải nộp trong kỳ"},
                    {"So_tien_da_nop", "Đã nộp"}, {"Thieu_thua", "Thiếu/thừa trong kỳ"}, {"So_tien_doi_tru", "Số tiền đối trừ"}, {"Thieu_thua_cuoi_cung", "Thiếu/thừa cuối cùng"}}
        End Get
    End Property

    Public Sub New()
        Name = "frmTongHopDoiTruHocPhi"
        Text = "Tổng hợp đối trừ học phí"
        TieuDe = "BÁO CÁO TỔNG HỢP ĐỐI TRỪ HỌC PHÍ "
        BaoCao = "DanhSachTongHopDoiTruHocPhi"
    End Sub

    Protected Overrides Function TongHop() As DataTable
        Return New GarviLin.BLL.Business.BienLaiThu_BLL().TongHop_DoiTru_HocPhi(HeKhoaKhoaLop1.ID_he, HeKhoaKhoaLop1.ID_lop_list, cmbHoc_ky.SelectedValue, cmbNam_hoc.Text)
    End Function
End Class
