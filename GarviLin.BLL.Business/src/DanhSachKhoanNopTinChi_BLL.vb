Imports GarviLin.DAL.DBManager
''' <summary>
''' Credit-system amounts due: the registration summary, the pricing of each registered course, and the saved amounts
''' (one row per student, term and round, with its course lines).
''' </summary>
Public Class DanhSachKhoanNopTinChi_BLL
    Public Function Load_DanhMucLoaiThuChi_List() As DataTable
        Return New DanhSachKhoanNopTinChi_DAL().Load_DanhMucLoaiThuChi_List()
    End Function

    ''' <summary>Per student of the classes: credits (first major first time / retake, approved, not yet approved) and the approved courses as text.</summary>
    Public Function DanhSachKhoanNopTinChiTongHopDangKy_Load_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String, ByVal ID_thu_chi As Object, ByVal Hoc_phi_Khoa_hoc As Boolean, ByVal Hoc_phi_Ngoai_gio As Boolean) As DataTable
        Return New DanhSachKhoanNopTinChi_DAL().DanhSachKhoanNopTinChiTongHopDangKy_Load_List(Hoc_ky, Nam_hoc, Dot, dsID_lop)
    End Function

    Public Function Load_DanhSachKhoanNopTinChi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String) As DataTable
        Return New DanhSachKhoanNopTinChi_DAL().Load_DanhSachKhoanNopTinChi_List(Hoc_ky, Nam_hoc, Dot, dsID_lop)
    End Function

    ''' <summary>
    ''' Prices each charged registration of the classes' students (one row per student and course):
    ''' Don_gia = the course's own rate (MucHocPhiTinChiHocPhan) if it has one, else the rate of the student's fee
    ''' category for first/second major and first time/retake (MucHocPhiTinChi); So_tien_phai_nop = Don_gia x credits.
    ''' The student's exemption for the fee item takes its percentage of each course, then its fixed amount course by
    ''' course until used up, never more than a course's amount. So_tien_bu_kinh_phi = the rate's top-up x credits.
    ''' So_tien_mien_giam_max is the student's whole exemption. Money is rounded half away from zero.
    ''' </summary>
    Public Function DanhSachKhoanNopTinChiMonDangKy_Load_List(ByVal ID_he As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal dsID_lop As String, ByVal ID_thu_chi As Integer, ByVal Hoc_phi_Khoa_hoc As Boolean, ByVal Hoc_phi_Ngoai_gio As Boolean) As DataTable
        Dim src As DataTable = New DanhSachKhoanNopTinChi_DAL().Load_DangKyTinhHocPhi(ID_he, Hoc_ky, Nam_hoc, Dot, dsID_lop, ID_thu_chi, Hoc_phi_Khoa_hoc, Hoc_phi_Ngoai_gio)
        Dim dt As New DataTable
        For Each c As String In {"ID_sv", "ID_mon"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        dt.Columns.Add("Ky_hieu", GetType(String))
        dt.Columns.Add("Hoc_lai", GetType(Boolean))
        dt.Columns.Add("Chuyen_nganh2", GetType(Boolean))
        dt.Columns.Add("So_tin_chi", GetType(Double))
        For Each c As String In {"Don_gia", "So_tien_phai_nop", "So_tien_mien_giam", "So_tien_con_nop", "So_tien_bu_kinh_phi", "So_tien_mien_giam_max"}
            dt.Columns.Add(c, GetType(Integer))
        Next
        dt.Columns.Add("Tinh_chat", GetType(String))

        Dim conLai As New Dictionary(Of Integer, Decimal)   ' fixed exemption not yet used, per student
        Dim tong As New Dictionary(Of Integer, Integer)     ' whole exemption per student
        For Each r As DataRow In src.Rows
            Dim ID_sv As Integer = CInt(r("ID_sv"))
            Dim tc As Decimal = CDec(r("So_tin_chi"))
            Dim don_gia As Decimal = If(Not IsDBNull(r("Don_gia_hoc_phan")), CDec(r("Don_gia_hoc_phan")), If(Not IsDBNull(r("Don_gia_muc")), CDec(r("Don_gia_muc")), 0D))
            Dim phai_nop As Decimal = Tien(don_gia * tc)
            Dim mien_giam As Decimal = Math.Min(phai_nop, Tien(phai_nop * CDec(r("Phan_tram_mien_giam")) / 100D))
            If Not conLai.ContainsKey(ID_sv) Then conLai(ID_sv) = CDec(r("Tien_mien_giam"))
            Dim co_dinh As Decimal = Math.Min(conLai(ID_sv), phai_nop - mien_giam)
            conLai(ID_sv) -= co_dinh
            mien_giam += co_dinh
            tong(ID_sv) = If(tong.ContainsKey(ID_sv), tong(ID_sv), 0) + CInt(mien_giam)
            dt.Rows.Add(ID_sv, CInt(r("ID_mon")), r("Ky_hieu"), CBool(r("Hoc_lai")), CBool(r("Chuyen_nganh2")), CDbl(tc), CInt(don_gia), CInt(phai_nop),
                        CInt(mien_giam), CInt(phai_nop - mien_giam), CInt(Tien(CDec(r("Bu_kinh_phi")) * tc)), 0, r("Tinh_chat").ToString())
        Next
        For Each row As DataRow In dt.Rows
            row("So_tien_mien_giam_max") = tong(CInt(row("ID_sv")))
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Private Shared Function Tien(ByVal x As Decimal) As Decimal
        Return Math.Round(x, 0, MidpointRounding.AwayFromZero)
    End Function

    Public Function Load_DanhSachKhoanNopTinChiMonDangKy(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As DataTable
        Return New DanhSachKhoanNopTinChi_DAL().Load_DanhSachKhoanNopTinChiMonDangKy(Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function

    Public Function Load_DanhSachKhoanNopTinChiMonThu(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As DataTable
        Return New DanhSachKhoanNopTinChi_DAL().Load_DanhSachKhoanNopTinChiMonThu(Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function

    Public Function Insert_DanhSachKhoanNopTinChiMon(ByVal obj As Entity.Entity.DanhSachKhoanNopTinChiMon) As Integer
        Return New DanhSachKhoanNopTinChi_DAL().Insert_DanhSachKhoanNopTinChiMon(obj)
    End Function

    ''' <summary>Removes a student's course lines, before they are priced and saved again.</summary>
    Public Function Delete_DanhSachKhoanNopTinChiMon(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
        Return New DanhSachKhoanNopTinChi_DAL().Delete_DanhSachKhoanNopTinChiMon(Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function

    Public Function CheckExist_svDanhSachKhoanNopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Boolean
        Return New DanhSachKhoanNopTinChi_DAL().CheckExist_DanhSachKhoanNopTinChi(Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function

    Public Function Insert_DanhSachKhoanNopTinChi(ByVal obj As Entity.Entity.DanhSachKhoanNopTinChi) As Integer
        Return New DanhSachKhoanNopTinChi_DAL().Insert_DanhSachKhoanNopTinChi(obj)
    End Function

    Public Function Update_DanhSachKhoanNopTinChi(ByVal obj As Entity.Entity.DanhSachKhoanNopTinChi, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
        Return New DanhSachKhoanNopTinChi_DAL().Update_DanhSachKhoanNopTinChi(obj, Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function

    ''' <summary>Deletes the student's amount due with its course lines.</summary>
    Public Function Delete_DanhSachKhoanNopTinChi(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_sv As Integer) As Integer
        Return New DanhSachKhoanNopTinChi_DAL().Delete_DanhSachKhoanNopTinChi(Hoc_ky, Nam_hoc, Dot, ID_sv)
    End Function
End Class
