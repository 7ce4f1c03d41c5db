Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity
''' <summary>Connection settings of the Viettel/BKAV e-invoice service (frmCapNhatThongTinHoaDonViettel).</summary>
Public Class HoaDonDienTuViettelCauHinh_BLL
    Public Function Load_HoaDonDienTuViettelCauHinh_List() As DataTable
        Return New HoaDonDienTuViettelCauHinh_DAL().Load_HoaDonDienTuViettelCauHinh_List()
    End Function

    Public Function Insert_HoaDonDienTuViettelCauHinh(ByVal obj As HoaDonDienTuViettelCauHinh) As Integer
        Return New HoaDonDienTuViettelCauHinh_DAL().Insert_HoaDonDienTuViettelCauHinh(obj)
    End Function

    Public Function Update_HoaDonDienTuViettelCauHinh(ByVal obj As HoaDonDienTuViettelCauHinh, ByVal ID As Integer) As Integer
        Return New HoaDonDienTuViettelCauHinh_DAL().Update_HoaDonDienTuViettelCauHinh(obj, ID)
    End Function
End Class
