Imports GarviLin.DAL.DBManager

''' <summary>Students of classes: lists with a writable tick column Chon, gender counts, placing in a class.</summary>
Public Class DanhSachSinhVien_BLL
    ''' <summary>Adds the tick column Chon (False) that the lists edit.</summary>
    Private Function Them_cot_chon(ByVal dt As DataTable) As DataTable
        Dim col As New DataColumn("Chon", GetType(Boolean))
        col.DefaultValue = False
        dt.Columns.Add(col)
        col.SetOrdinal(0)
        Return dt
    End Function

    ''' <summary>Students still studying in the classes "3,7".</summary>
    Public Function Load_DanhSachSinhVien_List(ByVal ID_lops As String) As DataTable
        Return Them_cot_chon(New DanhSachSinhVien_DAL().Load_DanhSachSinhVien_List(ID_lops, False))
    End Function

    ''' <summary>Students of the classes "3,7" who stopped studying.</summary>
    Public Function Danh_sach_sinh_vien_ngung_thoi_hoc(ByVal ID_lops As String) As DataTable
        Return Them_cot_chon(New DanhSachSinhVien_DAL().Load_DanhSachSinhVien_List(ID_lops, True))
    End Function

    ''' <summary>Students not yet placed in a class.</summary>
    Public Function Load_SinhVienChuaPhanLop() As DataTable
        Return Load_DanhSachSinhVien_List("0")
    End Function

    ''' <summary>Rows of the view with Gioi_tinh 'Nam' (gioi 0) or 'Nữ' (gioi 1).</summary>
    Public Function So_sv_gioi_tinh(ByVal dv As DataView, ByVal gioi As Integer) As Integer
        Dim ten As String = If(gioi = 0, "Nam", "Nữ")
        Dim n As Integer = 0
        For Each r As DataRowView In dv
            If r("Gioi_tinh").ToString() = ten Then n += 1
        Next
        Return n
    End Function

    Public Function Update_ThongTinSinhVien(ByVal ID_sv As Integer, ByVal Ma_so_thue As String, ByVal Dia_chi_co_quan As String, ByVal Ten_co_quan As String) As Integer
        Return New DanhSachSinhVien_DAL().Update_ThongTinSinhVien(ID_sv, Ma_so_thue, Dia_chi_co_quan, Ten_co_quan)
    End Function

    ''' <summary>Moves the students "12,15" into class ID_lop.</summary>
    Public Function Chuyen_lop(ByVal ID_svs As String, ByVal ID_lop As Integer) As Integer
        Return New DanhSachSinhVien_DAL().Update_Lop_SinhVien(ID_svs, ID_lop)
    End Function

    ''' <summary>A new student in class ID_lop; returns ID_sv. The student code must be new.</summary>
    Public Function Insert_SinhVien(ByVal Ma_sv As String, ByVal Ho_ten As String, ByVal Ngay_sinh As Date, ByVal Gioi_tinh As String, ByVal ID_lop As Integer) As Integer
        Dim objDAL As New DanhSachSinhVien_DAL
        If objDAL.CheckExist_Ma_sv(Ma_sv) Then Throw New ArgumentException("Mã sinh viên " & Ma_sv & " đã có !")
        Return objDAL.Insert_SinhVien(Ma_sv, Ho_ten, Ngay_sinh, Gioi_tinh, ID_lop)
    End Function
End Class
