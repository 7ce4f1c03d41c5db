Namespace DBManager
    ''' <summary>Registration rounds of the credit system (svHocKyDangKy).</summary>
    Public Class HocKyDangKy_DAL
        Public Function DanhMucHocKyDangKy() As DataTable
            Return DBHelper.ExecuteDataTable("SELECT Ky_dang_ky, CONCAT(N'Học kỳ ', Hoc_ky, N' năm học ', Nam_hoc, N' - đợt ', Dot) AS Ten_ky_dang_ky, Hoc_ky, Nam_hoc, Dot" &
                " FROM svHocKyDangKy ORDER BY Nam_hoc DESC, Hoc_ky DESC, Dot DESC")
        End Function
    End Class
End Namespace
