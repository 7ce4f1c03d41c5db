Imports GarviLin.DAL.DBManager

''' <summary>
''' Fee summaries of frmTongHopThuLePhi, frmTongHopThuHocPhiTinChi, frmTongHopThuHocPhiMonTinChi,
''' frmTongHopThuHocPhi and frmTongHopDoiTruHocPhi. Per student: So_tien_phai_nop (due), So_tien_mien_giam
''' (exempt), so_tien_nop (due less exempt), So_tien_da_nop (paid), So_tien_tra_lai (refunded), Thieu_thua
''' (still owed; below 0 = paid too much); per term also Thieu_thua_ky_truoc (balance of the earlier terms)
''' and Thieu_thua_cuoi_cung (the two added). ID_lop_list: the selector's class list ("-1" = none).
''' </summary>
Partial Public Class BienLaiThu_BLL
    ''' <summary>ID_thu_chi_list: "0,id,id..." of the chosen fee items; Dot 0 = every instalment.</summary>
    Public Function TongHop_No_LePhi_TrongKy(ByVal ID_he As Integer, ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal ID_thu_chi_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Return New BienLaiThu_DAL().TongHop_No_LePhi_TrongKy(ID_he, ID_lop_list, Hoc_ky, Nam_hoc, Dot, ID_thu_chi_list, Tu_ngay, Den_ngay)
    End Function

    ''' <summary>Every term together (no brought-forward and final balance columns).</summary>
    Public Function TongHop_No_LePhi_ToanKhoa(ByVal ID_lop_list As String, ByVal ID_thu_chi_list As String, ByVal Tu_ngay As Date, ByVal Den_ngay As Date) As DataTable
        Return New BienLaiThu_DAL().TongHop_No_LePhi_ToanKhoa(ID_lop_list, ID_thu_chi_list, Tu_ngay, Den_ngay)
    End Function

    ''' <summary>
    ''' Credit tuition of a term. Loai1/Loai2 are the form's constants (1, 2) and select nothing; the course
    ''' tables carry no study dates, so Tu_ngay_hoc/Den_ngay_hoc narrow nothing either. Hoc_lai 1 = only
    ''' students retaking a course; Loai_sv -1 all, 0 first-major, 1 second-major credits.
    ''' </summary>
    Public Function TongHop_No_HocPhi_TinChi_TrongKy(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Loai1 As Integer, ByVal Loai2 As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal Tu_ngay_hoc As Date, ByVal Den_ngay_hoc As Date, ByVal Hoc_lai As Integer, ByVal Loai_sv As Integer) As DataTable
        Return New BienLaiThu_DAL().TongHop_No_HocPhi_TinChi_TrongKy(ID_lop_list, Hoc_ky, Nam_hoc, Dot, Tu_ngay, Den_ngay, Hoc_lai, Loai_sv)
    End Function

    ''' <summary>One row per student and course of the term (see TongHop_No_HocPhi_TinChi_TrongKy for the unused arguments).</summary>
    Public Function TongHop_No_HocPhi_MonTinChi_TrongKy(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal Dot As Integer, ByVal Loai1 As Integer, ByVal Loai2 As Integer, ByVal Tu_ngay As Date, ByVal Den_ngay As Date, ByVal Tu_ngay_hoc As Date, ByVal Den_ngay_hoc As Date) As DataTable
        Return New BienLaiThu_DAL().TongHop_No_HocPhi_MonTinChi_TrongKy(ID_lop_list, Hoc_ky, Nam_hoc, Dot, Tu_ngay, Den_ngay)
    End Function

    Public Function Load_DanhMucLoaiThuChiLePhi_List() As DataTable
        Return New BienLaiThu_DAL().Load_DanhMucLoaiThuChiLePhi_List()
    End Function

    ''' <summary>The term summary of every tuition item (Hoc_phi), all instalments, receipts of any date.</summary>
    Public Function TongHop_No_HocPhi_TrongKy(ByVal ID_he As Integer, ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Dim ids As String = "0"
        For Each r As DataRow In Load_DanhMucLoaiThuChi_List().Select("Hoc_phi = True")
            ids &= "," & r("ID_thu_chi").ToString()
        Next
        Return TongHop_No_LePhi_TrongKy(ID_he, ID_lop_list, Hoc_ky, Nam_hoc, 0, ids, New Date(1990, 1, 1), New Date(9999, 1, 1))
    End Function

    ''' <summary>
    ''' Students whose tuition balance brought forward and balance of the term have opposite signs, with
    ''' So_tien_doi_tru = the smaller of the two amounts (what the one settles of the other).
    ''' </summary>
    Public Function TongHop_DoiTru_HocPhi(ByVal ID_he As Integer, ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Dim dt As DataTable = TongHop_No_HocPhi_TrongKy(ID_he, ID_lop_list, Hoc_ky, Nam_hoc)
        dt.Columns.Add("So_tien_doi_tru", GetType(Decimal))
        For Each r As DataRow In dt.Select()
            Dim truoc As Decimal = CDec(r("Thieu_thua_ky_truoc")), ky As Decimal = CDec(r("Thieu_thua"))
            If Math.Sign(truoc) * Math.Sign(ky) < 0 Then
                r("So_tien_doi_tru") = Math.Min(Math.Abs(truoc), Math.Abs(ky))
            Else
                r.Delete()
            End If
        Next
        dt.AcceptChanges()
        Return dt
    End Function
End Class
