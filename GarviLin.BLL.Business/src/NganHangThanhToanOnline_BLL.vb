Imports GarviLin.DAL.DBManager
''' <summary>Banks for online payment (frmDMNganHangThanhToanOnline).</summary>
Public Class NganHangThanhToanOnline_BLL
    Public Function Load_NganHangThanhToanOnline_List() As DataTable
        Return New NganHangThanhToanOnline_DAL().Load_NganHangThanhToanOnline_List()
    End Function

    ''' <summary>Returns the new ID_ngan_hang.</summary>
    Public Function Insert_NganHangThanhToanOnline(ByVal Ma As String, ByVal Ten As String, ByVal So_tai_khoan As String, ByVal Chu_tai_khoan As String, ByVal Chi_nhanh As String, ByVal Su_dung As Boolean) As Integer
        Return New NganHangThanhToanOnline_DAL().Insert_NganHangThanhToanOnline(Ma, Ten, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung)
    End Function

    Public Function Update_NganHangThanhToanOnline(ByVal ID_ngan_hang As Integer, ByVal Ma As String, ByVal Ten As String, ByVal So_tai_khoan As String, ByVal Chu_tai_khoan As String, ByVal Chi_nhanh As String, ByVal Su_dung As Boolean) As Integer
        Return New NganHangThanhToanOnline_DAL().Update_NganHangThanhToanOnline(ID_ngan_hang, Ma, Ten, So_tai_khoan, Chu_tai_khoan, Chi_nhanh, Su_dung)
    End Function

    Public Function Delete_NganHangThanhToanOnline(ByVal ID_ngan_hang As Integer) As Integer
        Return New NganHangThanhToanOnline_DAL().Delete_NganHangThanhToanOnline(ID_ngan_hang)
    End Function
End Class
