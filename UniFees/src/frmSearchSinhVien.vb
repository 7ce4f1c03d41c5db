''' <summary>
''' Plain student picker (frmThongTinTaiChinhSinhVien): the search of frmSearchSinhVienNhapHoc; Choose sets
''' Tag = 1 and mID_sv and saves nothing.
''' </summary>
Public Class frmSearchSinhVien
    Inherits frmSearchSinhVienNhapHoc

    Protected Overrides ReadOnly Property Luu_nganh_nhap_hoc() As Boolean
        Get
            Return False
        End Get
    End Property
End Class
