Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>
''' Receipts and payment vouchers. Further members of this class are in the
''' BienLaiThu_BLL.*.vb files (Partial).
''' </summary>
Partial Public Class BienLaiThu_BLL
    Public Sub New()
    End Sub

    ''' <summary>
    ''' Receipts of the classes in the list (a comma list; "" = every class, 0 = no class) whose
    ''' date lies in the range, with one column KT&lt;ID_thu_chi&gt; per fee item holding what each
    ''' receipt paid for it (the per-item reports read them).
    ''' </summary>
    Public Function Load_BienLaiThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Dim objDAL As New BienLaiThu_DAL
        Dim dt As DataTable = objDAL.Load_BienLaiThu_List(ID_lop_list, Tu_ngay, Den_ngay)
        Dim dtCT As DataTable = objDAL.Load_BienLaiThuChiTietCacKhoanThu_List(ID_lop_list, Tu_ngay, Den_ngay)
        dt.PrimaryKey = {dt.Columns("ID_bien_lai")}
        For Each r As DataRow In dtCT.Rows
            Dim col As String = "KT" & r("ID_thu_chi").ToString()
            If Not dt.Columns.Contains(col) Then dt.Columns.Add(col, GetType(Double)).DefaultValue = 0
            Dim bl As DataRow = dt.Rows.Find(r("ID_bien_lai"))
            If bl IsNot Nothing Then bl(col) = CDbl(r("So_tien"))
        Next
        For Each c As DataColumn In dt.Columns
            If c.ColumnName.StartsWith("KT") Then
                For Each r As DataRow In dt.Rows
                    If IsDBNull(r(c)) Then r(c) = 0
                Next
            End If
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Public Function Load_BienLaiThuChiTietCacKhoanThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Return New BienLaiThu_DAL().Load_BienLaiThuChiTietCacKhoanThu_List(ID_lop_list, Tu_ngay, Den_ngay)
    End Function

    Public Function Load_BienLaiThu_HeKhoanThuNguoiThu_List(ByVal ID_lop_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Return New BienLaiThu_DAL().Load_BienLaiThu_HeKhoanThuNguoiThu_List(ID_lop_list, Tu_ngay, Den_ngay)
    End Function

    Public Function Load_BienLaiThu(ByVal ID_bien_lai As Integer) As DataTable
        Return New BienLaiThu_DAL().Load_BienLaiThu(ID_bien_lai)
    End Function

    ''' <summary>Lines of a receipt, with writable Chon (Boolean), STT and Ten_thu_chi for the form.</summary>
    Public Function Load_BienLaiThuChiChiTiet(ByVal ID_bien_lai As Integer) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_BienLaiThuChiChiTiet(ID_bien_lai))
    End Function

    Public Function Insert_BienLaiThu(ByVal obj As BienLaiThu) As Integer
        Return New BienLaiThu_DAL().Insert_BienLaiThu(obj)
    End Function

    Public Function Update_BienLaiThu(ByVal obj As BienLaiThu, ByVal ID_bien_lai As Integer) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThu(obj, ID_bien_lai)
    End Function

    Public Function Insert_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet) As Integer
        Return New BienLaiThu_DAL().Insert_BienLaiThuChiTiet(obj)
    End Function

    Public Function Update_BienLaiThuChiTiet(ByVal obj As BienLaiThuChiTiet, ByVal ID_bien_lai_sub As Integer) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThuChiTiet(obj, ID_bien_lai_sub)
    End Function

    ''' <summary>Cancels a receipt with a reason; it stays in the table, marked Huy_phieu.</summary>
    Public Function Update_BienLaiThu_HuyPhieu(ByVal ID_bien_lai As Integer, ByVal UserName As String, ByVal Ly_do As String) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThu_HuyPhieu(ID_bien_lai, UserName, Ly_do)
    End Function

    Public Function Update_BienLaiThu_DuyetPhieu(ByVal ID_bien_lai As Integer, ByVal Duyet_phieu As Boolean, ByVal UserName As String) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThu_DuyetPhieu(ID_bien_lai, Duyet_phieu, UserName)
    End Function

    ''' <summary>ID of the student with this code; 0 when there is none.</summary>
    Public Function getID_sv(ByVal Ma_sv As String) As Integer
        Return New BienLaiThu_DAL().getID_sv(Ma_sv)
    End Function

    Public Function getID_lop(ByVal ID_sv As Integer) As Integer
        Return New BienLaiThu_DAL().getID_lop(ID_sv)
    End Function

    Public Function Load_ThongTin_SinhVien(ByVal ID_sv As Integer) As DataTable
        Return New BienLaiThu_DAL().Load_ThongTin_SinhVien(ID_sv)
    End Function

    Public Function Load_DanhMucLoaiThuChi_List() As DataTable
        Return New BienLaiThu_DAL().Load_DanhMucLoaiThuChi_List()
    End Function

    Public Function Check_khoan_thu(ByVal ID_sv As Integer, ByVal ID_thu_chi As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer) As Boolean
        Return New BienLaiThu_DAL().Check_khoan_thu(ID_sv, ID_thu_chi, Hoc_ky, Nam_hoc, Dot)
    End Function

    ''' <summary>Saves a new receipt with its lines and returns its ID.</summary>
    Public Function Insert_BienLaiThu(ByVal obj As BienLaiThu, ByVal lines As IEnumerable(Of BienLaiThuChiTiet)) As Integer
        Dim objDAL As New BienLaiThu_DAL
        Dim ID_bien_lai As Integer = objDAL.Insert_BienLaiThu(obj)
        For Each ct As BienLaiThuChiTiet In lines
            ct.ID_bien_lai = ID_bien_lai
            objDAL.Insert_BienLaiThuChiTiet(ct)
        Next
        Return ID_bien_lai
    End Function

    ''' <summary>
    ''' What the student still owes for the term, year and instalment, limited to the receipt kind
    ''' (Loai_thu), one row per fee item or course: due, exemption, paid before, and the remainder
    ''' in So_tien_thuc_nop; Chon (unticked) and STT are added for the receipt form.
    ''' </summary>
    Public Function Load_KhoanNop_SinhVien(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Loai_thu As Integer) As DataTable
        Dim dt As DataTable = New BienLaiThu_DAL().Load_KhoanNop_SinhVien(ID_sv, Hoc_ky, Nam_hoc, Dot, Loai_thu)
        Return AddChonSTT(dt)
    End Function

    Private Shared Function AddChonSTT(ByVal dt As DataTable) As DataTable
        If Not dt.Columns.Contains("Chon") Then dt.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
        If Not dt.Columns.Contains("STT") Then dt.Columns.Add("STT", GetType(Integer))
        For Each c As DataColumn In dt.Columns
            c.ReadOnly = False
        Next
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("Chon") = False
            dt.Rows(i)("STT") = i + 1
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>A student's dues, exemptions, payments and refunds per fee item over all terms.</summary>
    Public Function Load_TongHopKhoanThuNop(ByVal ID_sv As Integer) As DataTable
        Return AddChonSTT(New BienLaiThu_DAL().Load_TongHopKhoanThuNop(ID_sv, False))
    End Function

    ''' <summary>As Load_TongHopKhoanThuNop, one row per fee item and term ("Học phí (HK1 2024-2025)").</summary>
    Public Function Load_TongHopKhoanThuNopTheoKy(ByVal ID_sv As Integer) As DataTable
        Dim dt As DataTable = AddChonSTT(New BienLaiThu_DAL().Load_TongHopKhoanThuNop(ID_sv, True))
        For Each r As DataRow In dt.Rows
            r("Ten_thu_chi") = r("Ten_thu_chi").ToString() & " (HK" & r("Hoc_ky").ToString() & " " & r("Nam_hoc").ToString() & ")"
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    ''' <summary>
    ''' Next number of a receipt series, as text. Gian_thu and Loai_thu pick the start number the
    ''' user set in frmDMMucBienLaiThuSoPhieu; theoUser counts only the user's own receipts.
    ''' </summary>
    Public Function getSo_phieu_thu(ByVal So_phieu_header As String, ByVal Gian_thu As Integer, ByVal Loai_thu As Integer, ByVal theoUser As Boolean, ByVal FullName As String, ByVal UserName As String) As String
        Return New BienLaiThu_DAL().getSo_phieu_thu(So_phieu_header, Gian_thu, Loai_thu, theoUser, UserName).ToString()
    End Function

    Public Function getSo_phieu_header(ByVal UserName As String, ByVal Loai_thu As Integer, ByVal Gian_thu As Integer) As String
        Return New BienLaiThu_DAL().getSo_phieu_header(UserName, Loai_thu, Gian_thu)
    End Function

    Public Function getSo_phieu_chi() As Integer
        Return New BienLaiThu_DAL().getSo_phieu_chi()
    End Function

    ''' <summary>A receipt for printing, one row per line (Loc: a filter on its lines, "" = all); So_tien is the total of those lines.</summary>
    Public Function Load_BienLaiThu_In(ByVal ID_bien_lai As Integer, ByVal Loc As String) As DataView
        Dim dt As DataTable = New BienLaiThu_DAL().Load_BienLaiThu_In(ID_bien_lai)
        Dim dv As New DataView(dt, Loc, "", DataViewRowState.CurrentRows)
        Dim tong As Double = 0
        For i As Integer = 0 To dv.Count - 1
            tong += CDbl(dv(i)("So_tien_thuc_nop"))
        Next
        dt.Columns.Add("So_tien", GetType(Double))
        For Each r As DataRow In dt.Rows
            r("So_tien") = tong
        Next
        Return dv
    End Function
End Class
