Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

''' <summary>Living-cost support of approved students, month by month (frmDanhSachDuyetHoTroSinhHoatPhi).</summary>
Public Class DanhSachHoTroSinhHoatPhi_BLL
    Public Sub New()
    End Sub

    ''' <summary>Approved students of the classes for the term, with a writable Chon (unticked).</summary>
    Public Function Load_DanhSachHoTroSinhHoatPhi_DaDuyet_List(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Dim dt As DataTable = New DanhSachHoTroSinhHoatPhi_DAL().Load_DanhSachHoTroSinhHoatPhi_DaDuyet_List(ID_lop_list, Hoc_ky, Nam_hoc)
        dt.Columns.Add("Chon", GetType(Boolean)).DefaultValue = False
        For Each r As DataRow In dt.Rows
            r("Chon") = False
        Next
        dt.AcceptChanges()
        Return dt
    End Function

    Public Function Load_DanhSachHoTroSinhHoatPhi_List(ByVal ID_lop_list As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Return New DanhSachHoTroSinhHoatPhi_DAL().Load_DanhSachHoTroSinhHoatPhi_List(ID_lop_list, Hoc_ky, Nam_hoc)
    End Function

    Public ReadOnly Property Load_DanhMucLoaiChiTieu_List() As DataTable
        Get
            Return New DanhSachHoTroSinhHoatPhi_DAL().Load_DanhMucLoaiChiTieu_List()
        End Get
    End Property

    Public ReadOnly Property Load_danh_muc_tinh() As DataTable
        Get
            Return New DanhSachHoTroSinhHoatPhi_DAL().Load_danh_muc_tinh()
        End Get
    End Property

    ''' <summary>Sets the month's amount of the student (upsert); 0 removes it.</summary>
    Public Function Update_DanhSachHoTroSinhHoatPhi(ByVal obj As DanhSachHoTroSinhHoatPhi) As Integer
        Return New DanhSachHoTroSinhHoatPhi_DAL().Update_DanhSachHoTroSinhHoatPhi(obj)
    End Function
End Class
