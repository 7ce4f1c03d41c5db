Imports GarviLin.BLL.Business
Imports GarviLin.DAL.DBManager

''' <summary>A class, a student, a tuition and a non-tuition fee item, and receipts made for one e-invoice test.</summary>
Friend Class EInvoiceData
    Public ReadOnly Tag As String = Guid.NewGuid().ToString("N").Substring(0, 8)
    Public ID_lop, ID_sv, HocPhi, LePhi As Integer
    Public Ma_sv As String

    ''' <summary>Skip reason until [6/15] lands the fee items (svLoaiThuChi) that the invoice lines name.</summary>
    Public Const CanDanhMuc As String = "needs svLoaiThuChi of [6/15]"

    Public Sub New(Optional ByVal Ten_co_quan As String = "", Optional ByVal items As Boolean = True)
        Dim he As Integer = DBHelper.ExecuteInsert("INSERT INTO svHe (Ten_he) VALUES (@t)", DBHelper.P("@t", "Hệ " & Tag))
        Dim cn As Integer = DBHelper.ExecuteInsert("INSERT INTO svChuyenNganh (Chuyen_nganh, ID_nganh) VALUES (@t, 0)", DBHelper.P("@t", "Kế toán " & Tag))
        ID_lop = DBHelper.ExecuteInsert("INSERT INTO svLop (Ten_lop, ID_he, ID_khoa, Khoa_hoc, ID_chuyen_nganh, Nien_khoa) VALUES (@t, @h, 0, 1, @c, '2024-2028')",
                                        DBHelper.P("@t", "L" & Tag), DBHelper.P("@h", he), DBHelper.P("@c", cn))
        Ma_sv = "SV" & Tag
        ID_sv = DBHelper.ExecuteInsert("INSERT INTO svSinhVien (Ma_sv, Ho_ten, ID_lop, Email, Ten_co_quan, Dia_chi_co_quan) VALUES (@m, @n, @l, @e, @c, @d)",
                                       DBHelper.P("@m", Ma_sv), DBHelper.P("@n", "Nguyễn Văn " & Tag), DBHelper.P("@l", ID_lop),
                                       DBHelper.P("@e", Tag & "@sv.example.edu.vn"), DBHelper.P("@c", Ten_co_quan), DBHelper.P("@d", If(Ten_co_quan = "", "", "Hà Nội")))
        If Not items Then Return
        HocPhi = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi, Hoc_phi) VALUES (@t, 1, 1)", DBHelper.P("@t", "Học phí " & Tag))
        LePhi = DBHelper.ExecuteInsert("INSERT INTO svLoaiThuChi (Ten_thu_chi, Thu_chi) VALUES (@t, 1)", DBHelper.P("@t", "Lệ phí " & Tag))
    End Sub

    ''' <summary>A receipt collected now by Nguoi_thu with a tuition line and a fee line (an amount of 0 leaves the line out).</summary>
    Public Function Receipt(ByVal hocPhiTien As Long, ByVal lePhiTien As Long, Optional ByVal Nguoi_thu As String = "") As Integer
        Dim id As Integer = DBHelper.ExecuteInsert("INSERT INTO svBienLaiThu (ID_sv, ID_lop, Hoc_ky, Nam_hoc, Ngay_thu, So_phieu_header, So_phieu, So_tien, Nguoi_thu) " &
            "VALUES (@sv, @l, 1, '2025-2026', NOW(), 'HD', 1, @t, @n)", DBHelper.P("@sv", ID_sv), DBHelper.P("@l", ID_lop),
            DBHelper.P("@t", hocPhiTien + lePhiTien), DBHelper.P("@n", Nguoi_thu))
        For Each line In {New KeyValuePair(Of Integer, Long)(HocPhi, hocPhiTien), New KeyValuePair(Of Integer, Long)(LePhi, lePhiTien)}
            If line.Value > 0 Then DBHelper.ExecuteNonQuery("INSERT INTO svBienLaiThuChiTiet (ID_bien_lai, ID_thu_chi, So_tien_thuc_nop) VALUES (@b, @t, @s)",
                                                            DBHelper.P("@b", id), DBHelper.P("@t", line.Key), DBHelper.P("@s", line.Value))
        Next
        Return id
    End Function

    Public Function ListRow(ByVal ID_bien_lai As Integer) As DataRow
        Return New BienLaiThuHoaDonDienTu_BLL().Load_BienLaiThu_List(ID_lop & ",0", Date.Today, Date.Today).Select("ID_bien_lai=" & ID_bien_lai).Single()
    End Function

    ''' <summary>Sets a system parameter of group 5 (the e-invoice provider and its settings).</summary>
    Public Shared Sub Param(ByVal name As String, ByVal value As String)
        DBHelper.ExecuteNonQuery("UPDATE htThamSoHeThong SET Gia_tri=@v WHERE ID_phan_he=5 AND Ten_tham_so=@n", DBHelper.P("@v", value), DBHelper.P("@n", name))
    End Sub
End Class

Public Class EInvoiceTests
    <Fact(Skip:=EInvoiceData.CanDanhMuc)>
    Public Sub List_And_Headers_TuitionOnlyOrAll()
        Dim d As New EInvoiceData()
        Dim mixed As Integer = d.Receipt(1500000, 200000)
        Dim feeOnly As Integer = d.Receipt(0, 300000)
        Dim bl As New BienLaiThuHoaDonDienTu_BLL()

        Dim r As DataRow = d.ListRow(mixed)
        Assert.Equal("", r("idTransaction"))
        Assert.Equal("0", r("Chon").ToString())
        Assert.True(IsDBNull(r("Ma_so_thue_sv")))
        Assert.Equal("Kế toán " & d.Tag, r("Chuyen_nganh"))
        Assert.Equal("2024-2028", r("Nien_khoa"))

        Dim hp As DataTable = bl.Load_BienLaiThu(mixed)
        Assert.Equal(1500000D, CDec(hp.Rows(0)("So_tien")))
        Assert.True(hp.Columns.Contains("ID_hoa_don_dien_tu"))
        Assert.Equal({"Học phí " & d.Tag}, bl.Load_BienLaiThu_ChiTiet(mixed).Rows.Cast(Of DataRow)().Select(Function(x) x("Ten_thu_chi").ToString()).ToArray())
        Dim all As DataTable = bl.Load_BienLaiThu_All(mixed)
        Assert.Equal(1700000D, CDec(all.Rows(0)("So_tien")))
        Assert.False(all.Columns.Contains("ID_hoa_don_dien_tu"))
        Assert.Equal(2, bl.Load_BienLaiThu_ChiTiet_All(mixed).Rows.Count)
        ' A receipt without tuition has no tuition-only invoice (the VNPT screen reports it).
        Assert.Equal(0, bl.Load_BienLaiThu(feeOnly).Rows.Count)
        Assert.Equal(1, bl.Load_BienLaiThu_All(feeOnly).Rows.Count)
    End Sub

    <Fact>
    Public Sub VnptInvoice_IsStoredOnTheReceipt_ErpCancelKeepsTheKey()
        Dim d As New EInvoiceData(items:=False)
        Dim id As Integer = d.Receipt(1000000, 0)
        Dim bl As New BienLaiThuHoaDonDienTu_BLL()
        bl.Update_BienLaiThu_HoaDonDienTuVNPT(id, "K" & d.Tag, "Done", "12", "K" & d.Tag, "01GTKT0/001", "AA/26E", New Date(2026, 3, 2), "VNPT")
        Dim r As DataRow = d.ListRow(id)
        Assert.Equal({"K" & d.Tag, "Done", "Done", "12", "AA/26E", "VNPT"}, {r("idTransaction"), r("InvoiceStatus"), r("invocieStatus"), r("invoiceNo"), r("symbol"), r("TenHeThongVNPT")})
        Assert.Equal(New Date(2026, 3, 2), CDate(r("invoice_date")))

        bl.Update_BienLaiThu_HoaDonDienTu(id, "", "", "", "", "E" & d.Tag, True)
        r = d.ListRow(id)
        Assert.Equal({"", "E" & d.Tag}, {r("idTransaction"), r("ID_hoa_don_dien_tu")})
        Assert.True(CBool(r("Huy_hoa_don_dien_tu")))
    End Sub
End Class
