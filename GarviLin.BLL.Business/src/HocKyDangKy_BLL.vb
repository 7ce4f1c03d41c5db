Imports GarviLin.DAL.DBManager
''' <summary>Registration rounds of the credit system.</summary>
Public Class HocKyDangKy_BLL
    ''' <summary>Ky_dang_ky (value) and Ten_ky_dang_ky (text), newest first.</summary>
    Public Function DanhMucHocKyDangKy() As DataTable
        Return New HocKyDangKy_DAL().DanhMucHocKyDangKy()
    End Function
End Class
