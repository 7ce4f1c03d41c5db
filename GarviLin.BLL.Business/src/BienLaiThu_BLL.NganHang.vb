Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>
''' Bank receipts (frmBienLaiThuNganHangList, frmBienLaiThuNganHangGachNo), the Excel receipt import
''' (frmNhapBienLaiExcel) and the income/expense summary (frmTongHopBaoCaoThuChi).
''' </summary>
Partial Public Class BienLaiThu_BLL
    Public Function Update_BienLaiThu_NganHang(ByVal obj As BienLaiThu, ByVal ID_bien_lai As Integer) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThu_NganHang(obj, ID_bien_lai)
    End Function

    Public Function Update_BienLaiThu_NganHang_HocKy(ByVal ID_bien_lai As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Return New BienLaiThu_DAL().Update_BienLaiThu_NganHang_HocKy(ID_bien_lai, Hoc_ky, Nam_hoc)
    End Function

    ''' <summary>
    ''' Clears a student's dues of the term, year and instalment with a payment the bank received:
    ''' the amount goes to the dues in their order (what is left over to the last one) on a new,
    ''' unnumbered and unprinted receipt (Gian_thu 1, the bank in Nguoi_thu, the order code in
    ''' Ma_don_hang). Returns its ID; -1 when the order code was taken in already, 0 when nothing is owed.
    ''' </summary>
    Public Function GachNo_NganHang(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal So_tien As Double,
                                    ByVal Ma_don_hang As String, ByVal Ngan_hang As String, ByVal Ngay_thu As Date, ByVal UserName As String) As Integer
        Dim objDAL As New BienLaiThu_DAL
        If Ma_don_hang <> "" AndAlso objDAL.CheckMa_don_hang(Ma_don_hang) Then Return -1
        Dim dt As DataTable = objDAL.Load_KhoanNop_SinhVien(ID_sv, Hoc_ky, Nam_hoc, Dot, 0)
        If dt.Rows.Count = 0 OrElse So_tien <= 0 Then Return 0
        Dim lines As New List(Of BienLaiThuChiTiet)
        Dim con_lai As Double = So_tien
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(i)
            Dim tra As Double = If(i = dt.Rows.Count - 1, con_lai, Math.Min(con_lai, CDbl(r("So_tien_thuc_nop"))))
            If tra <= 0 Then Exit For
            lines.Add(New BienLaiThuChiTiet With {.ID_thu_chi = CInt(r("ID_thu_chi")), .Dot = Dot, .ID_mon = CInt(r("ID_mon")), .Ten_mon = r("Ten_mon").ToString(),
                .Loai_khoan_nop = CInt(r("Loai_khoan_nop")), .So_tien_phai_nop = CDbl(r("So_tien_phai_nop")), .So_tien_mien_giam = CDbl(r("So_tien_mien_giam")), .So_tien_nop_ky = CDbl(r("So_tien_nop_ky")),
                .So_tien_da_nop = CDbl(r("So_tien_da_nop")), .So_tien_thuc_nop = tra})
            con_lai -= tra
        Next
        Dim obj As New BienLaiThu With {.ID_sv = ID_sv, .ID_lop = objDAL.getID_lop(ID_sv), .Hoc_ky = Hoc_ky, .Nam_hoc = Nam_hoc, .Dot_thu = Dot, .Lan_thu = 1,
            .Ngay_thu = Ngay_thu, .So_tien = So_tien, .Ngoai_te = "VND", .Nguoi_thu = Ngan_hang, .Thu_chi = 1, .Gian_thu = 1, .Username = UserName,
            .Noi_dung = "Nộp tiền qua ngân hàng học kỳ " & Hoc_ky & " năm học " & Nam_hoc, .Ghi_chu = "Gạch nợ ngân hàng " & Ma_don_hang}
        Dim ID_bien_lai As Integer = Insert_BienLaiThu(obj, lines)
        objDAL.Update_BienLaiThu_MaDonHang(ID_bien_lai, Ma_don_hang)
        Return ID_bien_lai
    End Function

    ''' <summary>Latest live receipt of the student with this key; 0 when there is none.</summary>
    Public Function getID_bien_lai(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot_thu As Integer, ByVal Lan_thu As Integer, ByVal Thu_chi As Integer, ByVal Loai_thu As Integer) As Integer
        Return New BienLaiThu_DAL().getID_bien_lai(ID_sv, Hoc_ky, Nam_hoc, Dot_thu, Lan_thu, Thu_chi, Loai_thu)
    End Function

    Public Function getID_bien_lai_sub(ByVal ID_bien_lai As Integer, ByVal ID_thu_chi As Integer, ByVal Dot As Integer) As Integer
        Return New BienLaiThu_DAL().getID_bien_lai_sub(ID_bien_lai, ID_thu_chi, Dot)
    End Function

    ''' <summary>True when the receipt may not be cancelled (cancelled already, or it has an e-invoice).</summary>
    Public Function CheckID_bien_lai_sub(ByVal ID_bien_lai As Integer) As Boolean
        Return New BienLaiThu_DAL().CheckID_bien_lai_sub(ID_bien_lai)
    End Function

    ''' <summary>A receipt row of Load_BienLaiThu as an entity.</summary>
    Public Function Converting(ByVal dr As DataRow) As BienLaiThu
        Return New BienLaiThu With {.ID_bien_lai = CInt(dr("ID_bien_lai")), .ID_sv = CInt(dr("ID_sv")), .ID_lop = CInt(dr("ID_lop")), .Hoc_ky = CInt(dr("Hoc_ky")),
            .Nam_hoc = dr("Nam_hoc").ToString(), .Lan_thu = CInt(dr("Lan_thu")), .Dot_thu = CInt(dr("Dot_thu")), .Ngay_thu = CDate(dr("Ngay_thu")),
            .So_phieu_header = dr("So_phieu_header").ToString(), .So_phieu = CInt(dr("So_phieu")), .Noi_dung = dr("Noi_dung").ToString(),
            .So_tien = CDbl(dr("So_tien")), .So_tien_chu = dr("So_tien_chu").ToString(), .Ngoai_te = dr("Ngoai_te").ToString(), .Nguoi_thu = dr("Nguoi_thu").ToString(),
            .Ghi_chu = dr("Ghi_chu").ToString(), .Thu_chi = CInt(dr("Thu_chi")), .Gian_thu = CInt(dr("Gian_thu")), .Loai_thu = CInt(dr("Loai_thu")),
            .Nhap_hoc = CBool(dr("Nhap_hoc")), .Printed = CBool(dr("Printed")), .Username = dr("CreateUserName").ToString()}
    End Function

    ''' <summary>Per fee item: due (less exemptions), paid, refunded and still owed (So_tien_thieu), with STT. Hoc_ky: a term or "1,2,3,4".</summary>
    Public Function Load_BaoCaoTongHopThuChi(ByVal ID_lop_list As String, ByVal Hoc_ky As String, ByVal Nam_hoc As String) As DataTable
        Return AddSTT(New BienLaiThu_DAL().Load_BaoCaoTongHopThuChi(ID_lop_list, Hoc_ky, Nam_hoc, Nothing, Nothing))
    End Function

    ''' <summary>As Load_BaoCaoTongHopThuChi, counting only receipts dated between the two days.</summary>
    Public Function Load_BaoCaoTongHopThuChiTuNgayDenNgay(ByVal ID_lop_list As String, ByVal Hoc_ky As String, ByVal Nam_hoc As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Return AddSTT(New BienLaiThu_DAL().Load_BaoCaoTongHopThuChi(ID_lop_list, Hoc_ky, Nam_hoc, Tu_ngay, Den_ngay))
    End Function

    Private Shared Function AddSTT(ByVal dt As DataTable) As DataTable
        dt.Columns.Add("STT", GetType(Integer)).SetOrdinal(0)
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("STT") = i + 1
        Next
        dt.AcceptChanges()
        Return dt
    End Function
End Class
