Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("UniFees.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Add", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Bai_tap() As String
            Get
                Return ResourceManager.GetString("Bai_tap", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Bai_tap_lon() As String
            Get
                Return ResourceManager.GetString("Bai_tap_lon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ca_thi() As String
            Get
                Return ResourceManager.GetString("Ca_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Cancel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Cancel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property category() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("category", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property category_small() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("category_small", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CauHinh() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CauHinh", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property checkmark() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("checkmark", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Chon() As String
            Get
                Return ResourceManager.GetString("Chon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Chuyen_nganh() As String
            Get
                Return ResourceManager.GetString("Chuyen_nganh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Chuyen_nganh_viet_tat() As String
            Get
                Return ResourceManager.GetString("Chuyen_nganh_viet_tat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ChuyenLop() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChuyenLop", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Close() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Close", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property contract() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("contract", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property CreateDate() As String
            Get
                Return ResourceManager.GetString("CreateDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property CreateUserName() As String
            Get
                Return ResourceManager.GetString("CreateUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property currency_dollar_red24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("currency_dollar_red24", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property currency_dollar_red241() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("currency_dollar_red241", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property currency_dollar_red242() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("currency_dollar_red242", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DangNhap() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DangNhap", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DangNhap1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DangNhap1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DanhMuc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DanhMuc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Delete() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Den_tiet() As String
            Get
                Return ResourceManager.GetString("Den_tiet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property design() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("design", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property design1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("design1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Diem_chu() As String
            Get
                Return ResourceManager.GetString("Diem_chu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Diem_so() As String
            Get
                Return ResourceManager.GetString("Diem_so", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Diem_thi() As String
            Get
                Return ResourceManager.GetString("Diem_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Diem_thuc_hanh() As String
            Get
                Return ResourceManager.GetString("Diem_thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Dot_thi() As String
            Get
                Return ResourceManager.GetString("Dot_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Edit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Edit", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Excel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Folder() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Folder", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ghi_chu() As String
            Get
                Return ResourceManager.GetString("Ghi_chu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ghi_chu_khac() As String
            Get
                Return ResourceManager.GetString("Ghi_chu_khac", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ghi_chu_thi() As String
            Get
                Return ResourceManager.GetString("Ghi_chu_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gio_thi() As String
            Get
                Return ResourceManager.GetString("Gio_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Gioi_tinh() As String
            Get
                Return ResourceManager.GetString("Gioi_tinh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property He() As String
            Get
                Return ResourceManager.GetString("He", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property He_so() As String
            Get
                Return ResourceManager.GetString("He_so", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HeThong() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HeThong", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ho_ten() As String
            Get
                Return ResourceManager.GetString("Ho_ten", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property HosoSV() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("HosoSV", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property iconfinder_gmail_132837__1_() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iconfinder_gmail_132837__1_", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Import() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Import", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property japan() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("japan", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property key_yellow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("key_yellow", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Khoa() As String
            Get
                Return ResourceManager.GetString("Khoa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Khoa_hoc() As String
            Get
                Return ResourceManager.GetString("Khoa_hoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Khong_du_dieu_kien_thi() As String
            Get
                Return ResourceManager.GetString("Khong_du_dieu_kien_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Khong_thi_lan() As String
            Get
                Return ResourceManager.GetString("Khong_thi_lan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Khong_tinh_TBCHT() As String
            Get
                Return ResourceManager.GetString("Khong_tinh_TBCHT", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KhongDuDKThi() As String
            Get
                Return ResourceManager.GetString("KhongDuDKThi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property KiemTraKetNoi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("KiemTraKetNoi", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Kien_thuc() As String
            Get
                Return ResourceManager.GetString("Kien_thuc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ky_hieu() As String
            Get
                Return ResourceManager.GetString("Ky_hieu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ky_thu() As String
            Get
                Return ResourceManager.GetString("Ky_thu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lan_thi() As String
            Get
                Return ResourceManager.GetString("Lan_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Lan_thu() As String
            Get
                Return ResourceManager.GetString("Lan_thu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property LogoEvrenia() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("LogoEvrenia", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Ly_thuyet() As String
            Get
                Return ResourceManager.GetString("Ly_thuyet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ma_khoa_phu_trach() As String
            Get
                Return ResourceManager.GetString("Ma_khoa_phu_trach", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ma_sv() As String
            Get
                Return ResourceManager.GetString("Ma_sv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property microsoft_excel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("microsoft_excel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property ModifyDate() As String
            Get
                Return ResourceManager.GetString("ModifyDate", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ModifyUserName() As String
            Get
                Return ResourceManager.GetString("ModifyUserName", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mon_dk_tn() As String
            Get
                Return ResourceManager.GetString("Mon_dk_tn", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mon_khoa_luan() As String
            Get
                Return ResourceManager.GetString("Mon_khoa_luan", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mon_ly_thuyet_thuc_hanh() As String
            Get
                Return ResourceManager.GetString("Mon_ly_thuyet_thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mon_thuc_hanh() As String
            Get
                Return ResourceManager.GetString("Mon_thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Mon_tot_nghiep() As String
            Get
                Return ResourceManager.GetString("Mon_tot_nghiep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgDongY() As String
            Get
                Return ResourceManager.GetString("msgDongY", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgHuyBo() As String
            Get
                Return ResourceManager.GetString("msgHuyBo", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property msgThoat() As String
            Get
                Return ResourceManager.GetString("msgThoat", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nam_dao_tao() As String
            Get
                Return ResourceManager.GetString("Nam_dao_tao", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nam_hoc() As String
            Get
                Return ResourceManager.GetString("Nam_hoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ngay_huy() As String
            Get
                Return ResourceManager.GetString("Ngay_huy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ngay_sinh() As String
            Get
                Return ResourceManager.GetString("Ngay_sinh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ngay_thi() As String
            Get
                Return ResourceManager.GetString("Ngay_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ngay_thu() As String
            Get
                Return ResourceManager.GetString("Ngay_thu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ngay_tong_hop() As String
            Get
                Return ResourceManager.GetString("Ngay_tong_hop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nguoi_huy() As String
            Get
                Return ResourceManager.GetString("Nguoi_huy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nguoi_thu() As String
            Get
                Return ResourceManager.GetString("Nguoi_thu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Nguoi_tong_hop() As String
            Get
                Return ResourceManager.GetString("Nguoi_tong_hop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property NhapTruong() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NhapTruong", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Nhom_tu_chon() As String
            Get
                Return ResourceManager.GetString("Nhom_tu_chon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Noi_dung() As String
            Get
                Return ResourceManager.GetString("Noi_dung", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Noi_sinh() As String
            Get
                Return ResourceManager.GetString("Noi_sinh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Print() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Print", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property RaTruong() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("RaTruong", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Remove() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Remove", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property replace() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("replace", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Save", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Search", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property search_pointer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("search_pointer", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Search1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Search1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property setting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("setting", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property sms() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sms", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property So_hoc_trinh() As String
            Get
                Return ResourceManager.GetString("So_hoc_trinh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_hoc_trinh_thuc_hanh() As String
            Get
                Return ResourceManager.GetString("So_hoc_trinh_thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_mon_no() As String
            Get
                Return ResourceManager.GetString("So_mon_no", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_phieu() As String
            Get
                Return ResourceManager.GetString("So_phieu", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_phieu_header() As String
            Get
                Return ResourceManager.GetString("So_phieu_header", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_sv() As String
            Get
                Return ResourceManager.GetString("So_sv", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_sv_thi() As String
            Get
                Return ResourceManager.GetString("So_sv_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tien() As String
            Get
                Return ResourceManager.GetString("So_tien", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tien_da_nop() As String
            Get
                Return ResourceManager.GetString("So_tien_da_nop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tien_mien_giam() As String
            Get
                Return ResourceManager.GetString("So_tien_mien_giam", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property so_tien_nop() As String
            Get
                Return ResourceManager.GetString("so_tien_nop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tien_phai_nop() As String
            Get
                Return ResourceManager.GetString("So_tien_phai_nop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tien_tra_lai() As String
            Get
                Return ResourceManager.GetString("So_tien_tra_lai", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tiet_nghi() As String
            Get
                Return ResourceManager.GetString("So_tiet_nghi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property So_tin_chi_no() As String
            Get
                Return ResourceManager.GetString("So_tin_chi_no", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property STT_mon() As String
            Get
                Return ResourceManager.GetString("STT_mon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property student_id() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("student_id", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property student_id1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("student_id1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property TB_diem_thi() As String
            Get
                Return ResourceManager.GetString("TB_diem_thi", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCBP() As String
            Get
                Return ResourceManager.GetString("TBCBP", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT_Toan_khoa() As String
            Get
                Return ResourceManager.GetString("TBCHT_Toan_khoa", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT_Tot_nghiep() As String
            Get
                Return ResourceManager.GetString("TBCHT_Tot_nghiep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT_Tot_nghiep10() As String
            Get
                Return ResourceManager.GetString("TBCHT_Tot_nghiep10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT10() As String
            Get
                Return ResourceManager.GetString("TBCHT10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT10_tich_luy() As String
            Get
                Return ResourceManager.GetString("TBCHT10_tich_luy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT4() As String
            Get
                Return ResourceManager.GetString("TBCHT4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCHT4_tich_luy() As String
            Get
                Return ResourceManager.GetString("TBCHT4_tich_luy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property TBCMH() As String
            Get
                Return ResourceManager.GetString("TBCMH", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_giam_thi1() As String
            Get
                Return ResourceManager.GetString("Ten_giam_thi1", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_giam_thi2() As String
            Get
                Return ResourceManager.GetString("Ten_giam_thi2", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_giam_thi3() As String
            Get
                Return ResourceManager.GetString("Ten_giam_thi3", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_giam_thi4() As String
            Get
                Return ResourceManager.GetString("Ten_giam_thi4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_lop() As String
            Get
                Return ResourceManager.GetString("Ten_lop", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_mon() As String
            Get
                Return ResourceManager.GetString("Ten_mon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Ten_phong() As String
            Get
                Return ResourceManager.GetString("Ten_phong", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thieu_bai_thuc_hanh() As String
            Get
                Return ResourceManager.GetString("Thieu_bai_thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thieu_thua() As String
            Get
                Return ResourceManager.GetString("Thieu_thua", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Thieu_thua_ky_truoc() As String
            Get
                Return ResourceManager.GetString("Thieu_thua_ky_truoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThieuThieu_thua_cuoi_cung_thua() As String
            Get
                Return ResourceManager.GetString("ThieuThieu_thua_cuoi_cung_thua", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property ThongKe() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ThongKe", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Thuc_hanh() As String
            Get
                Return ResourceManager.GetString("Thuc_hanh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tong_so_hoc_trinh() As String
            Get
                Return ResourceManager.GetString("Tong_so_hoc_trinh", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tong_so_hoc_trinh_hoc_lai() As String
            Get
                Return ResourceManager.GetString("Tong_so_hoc_trinh_hoc_lai", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tong_so_hoc_trinh_thi_lai() As String
            Get
                Return ResourceManager.GetString("Tong_so_hoc_trinh_thi_lai", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tong_so_hoc_trinh_tich_luy() As String
            Get
                Return ResourceManager.GetString("Tong_so_hoc_trinh_tich_luy", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tong_so_tiet() As String
            Get
                Return ResourceManager.GetString("Tong_so_tiet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tu_chon() As String
            Get
                Return ResourceManager.GetString("Tu_chon", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tu_hoc() As String
            Get
                Return ResourceManager.GetString("Tu_hoc", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Tu_tiet() As String
            Get
                Return ResourceManager.GetString("Tu_tiet", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property user_male_add() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("user_male_add", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property View() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("View", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Xep_hang() As String
            Get
                Return ResourceManager.GetString("Xep_hang", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Xep_loai_tich_luy10() As String
            Get
                Return ResourceManager.GetString("Xep_loai_tich_luy10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Xep_loai_tich_luy4() As String
            Get
                Return ResourceManager.GetString("Xep_loai_tich_luy4", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Xep_loai_tot_nghiep() As String
            Get
                Return ResourceManager.GetString("Xep_loai_tot_nghiep", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Xep_loai10() As String
            Get
                Return ResourceManager.GetString("Xep_loai10", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Xep_loai4() As String
            Get
                Return ResourceManager.GetString("Xep_loai4", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
