Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' E-invoices of receipts (the invoice columns of svBienLaiThu) and the VNPT account of each user
    ''' (htHoaDonDienTu). "Tuition only" (Load_BienLaiThu, Load_BienLaiThu_ChiTiet) takes the lines whose fee
    ''' item is tuition (svLoaiThuChi.Hoc_phi = 1); the _All variants take every line.
    ''' </summary>
    Public Class BienLaiThuHoaDonDienTu_DALL
        Private Const CotTaiKhoan As String = "Ten_dang_nhap_hoa_don, Mat_khau_hoa_don, Ten_dang_nhap_service_hoa_don, Mat_khau_service_hoa_don, " &
            "PatternVNPT, SerialVNPT, LinkPublishService, LinkPortalService, LinkBusinessService"

        ''' <summary>The user's VNPT account; a user without one gets a row of empty strings.</summary>
        Public Function Load_HoaDonDienTu(ByVal UserID As Integer) As DataTable
            Dim cols As String = String.Join(", ", CotTaiKhoan.Split(","c).Select(Function(c) "COALESCE(h." & c.Trim() & ",'') AS " & c.Trim()))
            Return DBHelper.ExecuteDataTable("SELECT u.UserID, " & cols & " FROM htNguoiDung u LEFT JOIN htHoaDonDienTu h ON h.UserID = u.UserID WHERE u.UserID = @UserID",
                DBHelper.P("@UserID", UserID))
        End Function

        ''' <summary>Saves the user's VNPT account, adding the row the first time.</summary>
        Public Function Update_HoaDonDienTu(ByVal UserID As Integer, ByVal Ten_dang_nhap_hoa_don As String, ByVal Mat_khau_hoa_don As String,
                                            ByVal Ten_dang_nhap_service_hoa_don As String, ByVal Mat_khau_service_hoa_don As String,
                                            ByVal LinkPublishService As String, ByVal LinkPortalService As String,
                                            ByVal PatternVNPT As String, ByVal SerialVNPT As String, ByVal LinkBusinessService As String) As Integer
            Return DBHelper.ExecuteNonQuery("INSERT INTO htHoaDonDienTu (UserID, " & CotTaiKhoan & ") VALUES (@UserID, @a, @b, @c, @d, @pat, @ser, @pub, @por, @bus) " &
                "ON DUPLICATE KEY UPDATE Ten_dang_nhap_hoa_don=@a, Mat_khau_hoa_don=@b, Ten_dang_nhap_service_hoa_don=@c, Mat_khau_service_hoa_don=@d, " &
                "PatternVNPT=@pat, SerialVNPT=@ser, LinkPublishService=@pub, LinkPortalService=@por, LinkBusinessService=@bus",
                DBHelper.P("@UserID", UserID), DBHelper.P("@a", If(Ten_dang_nhap_hoa_don, "")), DBHelper.P("@b", If(Mat_khau_hoa_don, "")),
                DBHelper.P("@c", If(Ten_dang_nhap_service_hoa_don, "")), DBHelper.P("@d", If(Mat_khau_service_hoa_don, "")),
                DBHelper.P("@pat", If(PatternVNPT, "")), DBHelper.P("@ser", If(SerialVNPT, "")), DBHelper.P("@pub", If(LinkPublishService, "")),
                DBHelper.P("@por", If(LinkPortalService, "")), DBHelper.P("@bus", If(LinkBusinessService, "")))
        End Function

        ''' <summary>
        ''' Receipts of the classes in dsID_lop ("" = all; class 0 = no class) collected in the date range, with the
        ''' student, class and invoice columns both lists filter on. Chon comes back as the integer 0 (the VNPT grid
        ''' ticks with 1/0); tax codes are NULL when empty; Hoc_phi is 1 when a line is tuition (Load_BienLaiThu has a row).
        ''' </summary>
        Public Function Load_BienLaiThu_List(ByVal dsID_lop As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT 0 AS Chon, b.ID_bien_lai, b.ID_sv, b.ID_lop, b.So_phieu_header, b.So_phieu, b.Ngay_thu, " &
                "COALESCE(s.Ma_sv,'') AS Ma_sv, COALESCE(s.Ho_ten,'') AS Ho_ten, COALESCE(l.Ten_lop,'') AS Ten_lop, b.So_tien, b.So_tien_chu, b.Ngoai_te, " &
                "b.Hoc_ky, b.Nam_hoc, b.Dot_thu, b.Noi_dung, b.Ghi_chu, b.Huy_phieu, b.Thu_chi, b.Nhap_hoc, b.Nguoi_thu, b.Gian_thu, " &
                "b.idTransaction, b.invoiceNo, b.InvoiceStatus, b.InvoiceStatus AS invocieStatus, b.signStatus, b.Huy_hoa_don_dien_tu, b.ID_hoa_don_dien_tu, " &
                "b.invoice_code, b.number_form, b.symbol, b.invoice_date, b.invoice_date AS NgayHoaDon, b.TenHeThongVNPT, " &
                "COALESCE(s.Ten_co_quan,'') AS Ten_co_quan, COALESCE(s.Dia_chi_co_quan,'') AS Dia_chi_co_quan, COALESCE(s.Email,'') AS Email, " &
                "COALESCE(s.Dienthoai_canhan,'') AS Dienthoai_canhan, NULLIF(s.Ma_so_thue,'') AS Ma_so_thue_sv, NULLIF(s.Ma_so_thue,'') AS Ma_so_thue, " &
                "COALESCE(c.Chuyen_nganh,'') AS Chuyen_nganh, COALESCE(l.Nien_khoa,'') AS Nien_khoa, COALESCE(s.Ten_to,'') AS Ten_to, " &
                "EXISTS(SELECT 1 FROM svBienLaiThuChiTiet d INNER JOIN svLoaiThuChi t ON t.ID_thu_chi = d.ID_thu_chi WHERE d.ID_bien_lai = b.ID_bien_lai AND t.Hoc_phi = 1) AS Hoc_phi " &
                "FROM svBienLaiThu b LEFT JOIN svSinhVien s ON s.ID_sv = b.ID_sv LEFT JOIN svLop l ON l.ID_lop = b.ID_lop " &
                "LEFT JOIN svChuyenNganh c ON c.ID_chuyen_nganh = l.ID_chuyen_nganh " &
                "WHERE (@lops = '' OR FIND_IN_SET(b.ID_lop, @lops) > 0) AND b.Ngay_thu >= @tu AND b.Ngay_thu < @den " &
                "ORDER BY b.Ngay_thu, b.So_phieu_header, b.So_phieu",
                DBHelper.P("@lops", If(dsID_lop, "").Replace(" ", "")), DBHelper.P("@tu", Tu_ngay.Date), DBHelper.P("@den", Den_ngay.Date.AddDays(1)))
        End Function

        ' The header of one receipt for the provider, with its amount over the lines taken; no row when no line is taken.
        Private Shared Function Header(ByVal ID_bien_lai As Integer, ByVal hocPhi As Boolean) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT b.ID_bien_lai, b.ID_sv, COALESCE(s.Ma_sv,'') AS Ma_sv, COALESCE(s.Ho_ten,'') AS Ho_ten, b.ID_lop, " &
                "COALESCE(l.Ten_lop,'') AS Ten_lop, l.ID_he, b.Hoc_ky, b.Nam_hoc, b.Dot_thu, b.Ngay_thu, " &
                "b.So_phieu_header, b.So_phieu, b.Noi_dung, SUM(d.So_tien_thuc_nop) AS So_tien, b.So_tien_chu, b.Ngoai_te, b.Gian_thu, b.Nguoi_thu" &
                If(hocPhi, ", b.ID_hoa_don_dien_tu", "") & " " &
                "FROM svBienLaiThu b INNER JOIN svBienLaiThuChiTiet d ON d.ID_bien_lai = b.ID_bien_lai LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = d.ID_thu_chi " &
                "LEFT JOIN svSinhVien s ON s.ID_sv = b.ID_sv LEFT JOIN svLop l ON l.ID_lop = b.ID_lop " &
                "WHERE b.ID_bien_lai = @id" & If(hocPhi, " AND t.Hoc_phi = 1", "") & " " &
                "GROUP BY b.ID_bien_lai, b.ID_sv, s.Ma_sv, s.Ho_ten, b.ID_lop, l.Ten_lop, l.ID_he, b.Hoc_ky, b.Nam_hoc, b.Dot_thu, b.Ngay_thu, b.So_phieu_header, " &
                "b.So_phieu, b.Noi_dung, b.So_tien_chu, b.Ngoai_te, b.Gian_thu, b.Nguoi_thu, b.ID_hoa_don_dien_tu", DBHelper.P("@id", ID_bien_lai))
        End Function

        Private Shared Function Lines(ByVal ID_bien_lai As Integer, ByVal hocPhi As Boolean) As DataTable
            Return DBHelper.ExecuteDataTable("SELECT d.ID_bien_lai_sub, d.ID_thu_chi, CONCAT(COALESCE(t.Ten_thu_chi,''), IF(d.Loai_khoan_nop = 1, N' ngành 2', ''), " &
                "IF(d.ID_mon > 0, CONCAT(' - ', d.Ten_mon), '')) AS Ten_thu_chi, d.So_tien_thuc_nop, b.Hoc_ky, b.Nam_hoc " &
                "FROM svBienLaiThuChiTiet d INNER JOIN svBienLaiThu b ON b.ID_bien_lai = d.ID_bien_lai LEFT JOIN svLoaiThuChi t ON t.ID_thu_chi = d.ID_thu_chi " &
                "WHERE d.ID_bien_lai = @id" & If(hocPhi, " AND t.Hoc_phi = 1", "") & " ORDER BY d.ID_bien_lai_sub", DBHelper.P("@id", ID_bien_lai))
        End Function

        ''' <summary>Header for a tuition-only invoice, with ID_hoa_don_dien_tu (the ERP path writes it).</summary>
        Public Function Load_BienLaiThu(ByVal ID_bien_lai As Integer) As DataTable
            Return Header(ID_bien_lai, True)
        End Function

        ''' <summary>Header for an invoice of every line; without ID_hoa_don_dien_tu (its callers add it).</summary>
        Public Function Load_BienLaiThu_All(ByVal ID_bien_lai As Integer) As DataTable
            Return Header(ID_bien_lai, False)
        End Function

        Public Function Load_BienLaiThu_ChiTiet(ByVal ID_bien_lai As Integer) As DataTable
            Return Lines(ID_bien_lai, True)
        End Function

        Public Function Load_BienLaiThu_ChiTiet_All(ByVal ID_bien_lai As Integer) As DataTable
            Return Lines(ID_bien_lai, False)
        End Function

        ''' <summary>ERP: stores the invoice, or (Huy_hoa_don_dien_tu) marks it cancelled.</summary>
        Public Function Update_BienLaiThu_HoaDonDienTu(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal invoiceNo As String, ByVal InvoiceStatus As String,
                                                       ByVal signStatus As String, ByVal ID_hoa_don_dien_tu As String, ByVal Huy_hoa_don_dien_tu As Boolean) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET idTransaction=@t, invoiceNo=@n, InvoiceStatus=@st, signStatus=@sg, ID_hoa_don_dien_tu=@k, " &
                "Huy_hoa_don_dien_tu=@h, invoice_date=CASE WHEN @h THEN invoice_date ELSE NOW() END WHERE ID_bien_lai=@id",
                DBHelper.P("@t", If(idTransaction, "")), DBHelper.P("@n", If(invoiceNo, "")), DBHelper.P("@st", If(InvoiceStatus, "")),
                DBHelper.P("@sg", If(signStatus, "")), DBHelper.P("@k", If(ID_hoa_don_dien_tu, "")), DBHelper.P("@h", Huy_hoa_don_dien_tu), DBHelper.P("@id", ID_bien_lai))
        End Function

        Private Shared Function Update(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal InvoiceStatus As String, ByVal InvoiceNo As String,
                                       ByVal invoice_code As String, ByVal number_form As String, ByVal symbol As String, ByVal invoice_date As Date,
                                       ByVal TenHeThongVNPT As String) As Integer
            Return DBHelper.ExecuteNonQuery("UPDATE svBienLaiThu SET idTransaction=@t, InvoiceStatus=@st, invoiceNo=@n, invoice_code=@c, number_form=@f, symbol=@s, " &
                "invoice_date=@d, TenHeThongVNPT=COALESCE(@v, TenHeThongVNPT) WHERE ID_bien_lai=@id",
                DBHelper.P("@t", If(idTransaction, "")), DBHelper.P("@st", If(InvoiceStatus, "")), DBHelper.P("@n", If(InvoiceNo, "")),
                DBHelper.P("@c", If(invoice_code, "")), DBHelper.P("@f", If(number_form, "")), DBHelper.P("@s", If(symbol, "")),
                DBHelper.P("@d", invoice_date), DBHelper.P("@v", TenHeThongVNPT), DBHelper.P("@id", ID_bien_lai))
        End Function

        Public Function Update_BienLaiThu_HoaDonDienTuEFY(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal InvoiceStatus As String, ByVal InvoiceNo As String,
                                                          ByVal invoice_code As String, ByVal number_form As String, ByVal symbol As String, ByVal invoice_date As Date) As Integer
            Return Update(ID_bien_lai, idTransaction, InvoiceStatus, InvoiceNo, invoice_code, number_form, symbol, invoice_date, Nothing)
        End Function

        Public Function Update_BienLaiThu_HoaDonDienTuVNPT(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal InvoiceStatus As String, ByVal InvoiceNo As String,
                                                           ByVal invoice_code As String, ByVal number_form As String, ByVal symbol As String, ByVal invoice_date As Date,
                                                           ByVal TenHeThongVNPT As String) As Integer
            Return Update(ID_bien_lai, idTransaction, InvoiceStatus, InvoiceNo, invoice_code, number_form, symbol, invoice_date, If(TenHeThongVNPT, ""))
        End Function
    End Class
End Namespace
