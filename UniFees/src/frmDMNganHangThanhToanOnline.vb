Imports GarviLin.BLL.Business

''' <summary>Catalogue of the banks through which students pay online (frmMain 548).</summary>
Public Class frmDMNganHangThanhToanOnline
    Inherits frmDanhMucDon

    Friend ReadOnly txtTen_ngan_hang As New TextBox
    Friend ReadOnly txtMa_ngan_hang As New TextBox
    Friend ReadOnly txtSo_tai_khoan As New TextBox
    Friend ReadOnly txtChu_tai_khoan As New TextBox
    Friend ReadOnly txtChi_nhanh As New TextBox
    Friend ReadOnly chkSu_dung As New CheckBox

    Public Sub New()
        MyBase.New("Danh mục ngân hàng thanh toán trực tuyến")
        Them_truong("Ten_ngan_hang", "Tên ngân hàng", txtTen_ngan_hang)
        Them_truong("Ma_ngan_hang", "Mã", txtMa_ngan_hang)
        Them_truong("So_tai_khoan", "Số tài khoản", txtSo_tai_khoan)
        Them_truong("Chu_tai_khoan", "Chủ tài khoản", txtChu_tai_khoan)
        Them_truong("Chi_nhanh", "Chi nhánh", txtChi_nhanh)
        Them_truong("Su_dung", "Sử dụng", chkSu_dung)
    End Sub

    Protected Overrides ReadOnly Property Cot_ID As String = "ID_ngan_hang"
    Protected Overrides ReadOnly Property Ten_danh_muc As String = "ngân hàng"

    Protected Overrides Function Load_List() As DataTable
        Return New NganHangThanhToanOnline_BLL().Load_NganHangThanhToanOnline_List()
    End Function

    Protected Overrides Sub Luu(ByVal ID As Integer)
        Dim bll As New NganHangThanhToanOnline_BLL
        If ID = 0 Then
            bll.Insert_NganHangThanhToanOnline(Gia_tri("Ma_ngan_hang"), Gia_tri("Ten_ngan_hang"), Gia_tri("So_tai_khoan"), Gia_tri("Chu_tai_khoan"), Gia_tri("Chi_nhanh"), Gia_tri("Su_dung"))
        Else
            bll.Update_NganHangThanhToanOnline(ID, Gia_tri("Ma_ngan_hang"), Gia_tri("Ten_ngan_hang"), Gia_tri("So_tai_khoan"), Gia_tri("Chu_tai_khoan"), Gia_tri("Chi_nhanh"), Gia_tri("Su_dung"))
        End If
    End Sub

    Protected Overrides Sub Xoa(ByVal ID As Integer)
        Call New NganHangThanhToanOnline_BLL().Delete_NganHangThanhToanOnline(ID)
    End Sub
End Class
