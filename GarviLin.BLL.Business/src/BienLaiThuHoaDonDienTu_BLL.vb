' Passes calls through to BienLaiThuHoaDonDienTu_DALL for per-user HoaDonDienTu settings and for
' BienLaiThu rows and their ChiTiet rows. Each method creates a new DAL instance, hands its
' arguments over unchanged and returns the DAL's DataTable or Integer as it is. No state is held
' between calls, so they may come in any order. Exceptions are caught only to be rethrown, so the
' caller sees the DAL's failure.
Imports GarviLin.DAL.DBManager
Public Class BienLaiThuHoaDonDienTu_BLL
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Reads by UserID, the same key that Update_HoaDonDienTu below writes with.
    ''' </summary>
    Public Function Load_HoaDonDienTu(ByVal UserID As Integer) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_HoaDonDienTu(UserID)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' All ten values go to the DAL in one call, in exactly this order. Nine of them are Strings,
    ''' so swapping two compiles without warning; keep the order in step with the DAL signature.
    ''' </summary>
    Public Function Update_HoaDonDienTu(ByVal UserID As Integer, ByVal Ten_dang_nhap_hoa_don As String,
                                        ByVal Mat_khau_hoa_don As String, ByVal Ten_dang_nhap_service_hoa_don As String, ByVal Mat_khau_service_hoa_don As String,
                                        ByVal LinkPublishService As String, ByVal LinkPortalService As String,
                                        ByVal PatternVNPT As String, ByVal SerialVNPT As String, ByVal LinkBusinessService As String) As Integer
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Update_HoaDonDienTu(UserID, Ten_dang_nhap_hoa_don,
                                                                    Mat_khau_hoa_don, Ten_dang_nhap_service_hoa_don, Mat_khau_service_hoa_don,
                                                                    LinkPublishService, LinkPortalService,
                                                                    PatternVNPT, SerialVNPT, LinkBusinessService)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' dsID_lop is a single String passed through as it is, so its format is set by the DAL query.
    ''' Tu_ngay and Den_ngay give the date range.
    ''' </summary>
    Public Function Load_BienLaiThu_List(ByVal dsID_lop As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_BienLaiThu_List(dsID_lop, Tu_ngay, Den_ngay)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Load_BienLaiThu and Load_BienLaiThu_All take the same ID_bien_lai and differ only in the DAL
    ''' method they call. The two ChiTiet loaders below pair up the same way.
    ''' </summary>
    Public Function Load_BienLaiThu(ByVal ID_bien_lai As Integer) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_BienLaiThu(ID_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_BienLaiThu_All(ByVal ID_bien_lai As Integer) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_BienLaiThu_All(ID_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_BienLaiThu_ChiTiet(ByVal ID_bien_lai As Integer) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_BienLaiThu_ChiTiet(ID_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_BienLaiThu_ChiTiet_All(ByVal ID_bien_lai As Integer) As DataTable
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Load_BienLaiThu_ChiTiet_All(ID_bien_lai)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' This method takes invoiceNo before InvoiceStatus, while the two variants below take
    ''' InvoiceStatus before InvoiceNo. Both are Strings, so a mix-up compiles and sends each value
    ''' to the other DAL parameter.
    ''' </summary>
    Public Function Update_BienLaiThu_HoaDonDienTu(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal invoiceNo As String, ByVal InvoiceStatus As String, ByVal signStatus As String,
                                                    ByVal ID_hoa_don_dien_tu As String, ByVal Huy_hoa_don_dien_tu As Boolean) As Integer
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Update_BienLaiThu_HoaDonDienTu(ID_bien_lai, idTransaction, invoiceNo, InvoiceStatus, signStatus, ID_hoa_don_dien_tu, Huy_hoa_don_dien_tu)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' This variant records invoice_code, number_form, symbol and invoice_date in place of the
    ''' signStatus, ID_hoa_don_dien_tu and Huy_hoa_don_dien_tu values the method above takes.
    ''' </summary>
    Public Function Update_BienLaiThu_HoaDonDienTuEFY(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal InvoiceStatus As String, ByVal InvoiceNo As String, ByVal invoice_code As String, ByVal number_form As String, ByVal symbol As String, ByVal invoice_date As Date) As Integer
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Update_BienLaiThu_HoaDonDienTuEFY(ID_bien_lai, idTransaction, InvoiceStatus, InvoiceNo, invoice_code, number_form, symbol, invoice_date)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes the same fields as the variant above plus one extra String, which is forwarded last.
    ''' </summary>
    Public Function Update_BienLaiThu_HoaDonDienTuVNPT(ByVal ID_bien_lai As Integer, ByVal idTransaction As String, ByVal InvoiceStatus As String,
                                                       ByVal InvoiceNo As String, ByVal invoice_code As String, ByVal number_form As String,
                                                       ByVal symbol As String, ByVal invoice_date As Date, ByVal TenHeThongVNPT As String) As Integer
        Try
            Dim objBienLaiThuHoaDonDienTu_DAL As New BienLaiThuHoaDonDienTu_DALL
            Return objBienLaiThuHoaDonDienTu_DAL.Update_BienLaiThu_HoaDonDienTuVNPT(ID_bien_lai, idTransaction, InvoiceStatus, InvoiceNo, invoice_code, number_form, symbol, invoice_date, TenHeThongVNPT)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
