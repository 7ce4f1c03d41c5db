' Loads HopDongDaoTao records into an in-memory list when an instance is built and exposes that
' list as a fixed-schema DataTable, alongside pass-through calls to HopDongDaoTao_DAL for listing,
' insert, update and delete. Both constructors fetch a DataTable from the DAL, turn each row into
' an entity through Converting and store it in arrHopDongDaoTao. LoadDanhSachHopDong reads only
' that cached list, so it reflects the data as of construction; inserts, updates or deletes made
' later through the same instance do not show until a new instance is built. The insert, update,
' delete and Load_ methods each create their own DAL object and never touch the list.
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
Imports GarviLin.Entity

Public Class HopDongDaoTao_BLL
    ''' <summary>
    ''' Cache filled once by a constructor and read by LoadDanhSachHopDong; items are always
    ''' HopDongDaoTao entities produced by Converting.
    ''' </summary>
    Private arrHopDongDaoTao As ArrayList
#Region "Constructor"
    ''' <summary>
    ''' Loads the unfiltered list. A failure in the DAL or in Converting escapes the constructor, so
    ''' no partly filled instance reaches the caller.
    ''' </summary>
    Public Sub New()
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Dim dtHopDongDaoTao As DataTable = HopDongDaoTao_DAL.Load_HopDongDaoTao_List()
            Dim objHopDongDaoTao As Entity.Entity.HopDongDaoTao = Nothing
            Dim drHopDongDaoTao As DataRow = Nothing

            ' Created before the loop, so zero rows from the DAL yields an empty list, which
            ' LoadDanhSachHopDong turns into a table with all its columns and no rows.
            arrHopDongDaoTao = New ArrayList

            ' Entities are added in the order the DAL returned the rows, and LoadDanhSachHopDong
            ' keeps that order.
            For Each drHopDongDaoTao In dtHopDongDaoTao.Rows
                objHopDongDaoTao = Converting(drHopDongDaoTao)
                arrHopDongDaoTao.Add(objHopDongDaoTao)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Same as the parameterless constructor except that the Thanh_ly_hop_dong flag is passed to
    ''' the DAL, which decides how it filters.
    ''' </summary>
    Public Sub New(ByVal Thanh_ly_hop_dong As Boolean)
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Dim dtHopDongDaoTao As DataTable = HopDongDaoTao_DAL.Load_HopDongDaoTao_List(Thanh_ly_hop_dong)
            Dim objHopDongDaoTao As Entity.Entity.HopDongDaoTao = Nothing
            Dim drHopDongDaoTao As DataRow = Nothing

            arrHopDongDaoTao = New ArrayList

            For Each drHopDongDaoTao In dtHopDongDaoTao.Rows
                objHopDongDaoTao = Converting(drHopDongDaoTao)
                arrHopDongDaoTao.Add(objHopDongDaoTao)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds a new table with a fixed column list and one row per cached entity, in list order.
    ''' Each call creates a fresh table, so a caller can edit or re-sort it without affecting the
    ''' cache or other callers.
    ''' </summary>
    Public Function LoadDanhSachHopDong() As DataTable
        Try
            Dim dt_temp As New DataTable

            ' Chon is not taken from the entity; every row starts it at 0.
            dt_temp.Columns.Add("Chon", GetType(Integer))
            ' Declared as Id_HD, while the row fill writes ID_hd; DataRow name lookup falls back
            ' to a case-insensitive match, so both refer to this column.
            dt_temp.Columns.Add("Id_HD", GetType(Integer))
            dt_temp.Columns.Add("So_HD", GetType(String))
            dt_temp.Columns.Add("Ngay_ky_hd", GetType(Date))
            dt_temp.Columns.Add("Ma_lop", GetType(String))
            dt_temp.Columns.Add("Ten_lop", GetType(String))
            dt_temp.Columns.Add("Khoa", GetType(String))
            dt_temp.Columns.Add("Ngay_khai_giang", GetType(Date))
            dt_temp.Columns.Add("Dia_chi", GetType(String))
            dt_temp.Columns.Add("Dien_thoai_lien_lac", GetType(String))
            ' Counts and amounts in these columns are typed String, so a sort on them compares
            ' text: "100" sorts before "20".
            dt_temp.Columns.Add("So_hoc_vien", GetType(String))
            dt_temp.Columns.Add("Muc_hoc_phi", GetType(String))
            dt_temp.Columns.Add("So_tien_bo_sung1", GetType(String))
            dt_temp.Columns.Add("Dien_giai_bo_sung1", GetType(String))
            dt_temp.Columns.Add("So_tien_bo_sung2", GetType(String))
            dt_temp.Columns.Add("Dien_giai_bo_sung2", GetType(String))
            dt_temp.Columns.Add("Thanh_toan_dot1", GetType(String))
            dt_temp.Columns.Add("Thanh_toan_dot2", GetType(String))
            dt_temp.Columns.Add("Thanh_toan_dot3", GetType(String))
            dt_temp.Columns.Add("Thanh_toan_dot4", GetType(String))
            dt_temp.Columns.Add("So_tien_tra_benA", GetType(String))
            dt_temp.Columns.Add("Dien_giai_tra_benA", GetType(String))
            dt_temp.Columns.Add("Ghi_chu", GetType(String))
            dt_temp.Columns.Add("CreateUserName", GetType(String))
            dt_temp.Columns.Add("ModifyUserName", GetType(String))
            dt_temp.Columns.Add("CreateDate", GetType(Date))
            dt_temp.Columns.Add("ModifyDate", GetType(Date))
            dt_temp.Columns.Add("Han_thanh_toan_dot1", GetType(Date))
            dt_temp.Columns.Add("Han_thanh_toan_dot2", GetType(Date))
            dt_temp.Columns.Add("Han_thanh_toan_dot3", GetType(Date))
            dt_temp.Columns.Add("Han_thanh_toan_dot4", GetType(Date))
            dt_temp.Columns.Add("Thanh_ly_hop_dong", GetType(Integer))
            dt_temp.Columns.Add("Noi_dung_hop_dong", GetType(String))
            dt_temp.Columns.Add("Ngay_ket_thuc_hop_dong", GetType(Date))
            dt_temp.Columns.Add("Thanh_tien", GetType(String))
            dt_temp.Columns.Add("Tong_thu", GetType(String))
            dt_temp.Columns.Add("Da_thanh_toan", GetType(String))
            dt_temp.Columns.Add("So_tien_con_lai", GetType(String))
            dt_temp.Columns.Add("So_tien_da_tra_benA", GetType(String))
            dt_temp.Columns.Add("So_tien_con_lai_benA", GetType(String))
            ' So_tin_chi and Chi_phi_tin_chi are the only Integer columns apart from Chi and
            ' Thanh_ly_hop_dong, matching the two values that Update_HopDongDaoTao_DHCNDA changes.
            dt_temp.Columns.Add("So_tin_chi", GetType(Integer))
            dt_temp.Columns.Add("Chi_phi_tin_chi", GetType(Integer))

            Dim objHDDT As New GarviLin.Entity.Entity.HopDongDaoTao
            Dim NewRow As DataRow
            ' Walks the list by index and casts each item with CType because ArrayList stores
            ' Object; the constructors only add HopDongDaoTao entities, so the cast holds.
            For i As Integer = 0 To arrHopDongDaoTao.Count - 1
                objHDDT = CType(arrHopDongDaoTao(i), GarviLin.Entity.Entity.HopDongDaoTao)
                NewRow = dt_temp.NewRow
                NewRow("Chon") = 0
                NewRow("ID_hd") = objHDDT.ID_hd
                NewRow("So_HD") = objHDDT.So_HD
                ' Comparing a Date with Nothing compares it with the default DateTime (year 1,
                ' January 1, midnight). Converting leaves that default when the source column was
                ' null, so such rows keep DBNull in the cell instead of showing the minimum date;
                ' .Date drops the time of day.
                If objHDDT.Ngay_ky_hd <> Nothing Then NewRow("Ngay_ky_hd") = objHDDT.Ngay_ky_hd.Date
                NewRow("Ma_lop") = objHDDT.Ma_lop
                NewRow("Ten_lop") = objHDDT.Ten_lop
                NewRow("Khoa") = objHDDT.Khoa
                If objHDDT.Ngay_khai_giang <> Nothing Then NewRow("Ngay_khai_giang") = objHDDT.Ngay_khai_giang.Date
                NewRow("Dia_chi") = objHDDT.Dia_chi
                NewRow("Dien_thoai_lien_lac") = objHDDT.Dien_thoai_lien_lac
                NewRow("So_hoc_vien") = objHDDT.So_hoc_vien
                NewRow("Muc_hoc_phi") = objHDDT.Muc_hoc_phi
                NewRow("So_tien_bo_sung1") = objHDDT.So_tien_bo_sung1
                NewRow("Dien_giai_bo_sung1") = objHDDT.Dien_giai_bo_sung1
                NewRow("So_tien_bo_sung2") = objHDDT.So_tien_bo_sung2
                NewRow("Dien_giai_bo_sung2") = objHDDT.Dien_giai_bo_sung2
                NewRow("Thanh_toan_dot1") = objHDDT.Thanh_toan_dot1
                NewRow("Thanh_toan_dot2") = objHDDT.Thanh_toan_dot2
                NewRow("Thanh_toan_dot3") = objHDDT.Thanh_toan_dot3
                NewRow("Thanh_toan_dot4") = objHDDT.Thanh_toan_dot4
                NewRow("So_tien_tra_benA") = objHDDT.So_tien_tra_benA
                NewRow("Dien_giai_tra_benA") = objHDDT.Dien_giai_tra_benA
                NewRow("Ghi_chu") = objHDDT.Ghi_chu
                NewRow("CreateUserName") = objHDDT.CreateUserName
                NewRow("ModifyUserName") = objHDDT.ModifyUserName
                ' CreateDate, ModifyDate, the four Han_thanh_toan dates and Ngay_ket_thuc_hop_dong
                ' are copied with their time part, unlike Ngay_ky_hd and Ngay_khai_giang.
                If objHDDT.CreateDate <> Nothing Then NewRow("CreateDate") = objHDDT.CreateDate
                If objHDDT.ModifyDate <> Nothing Then NewRow("ModifyDate") = objHDDT.ModifyDate
                If objHDDT.Han_thanh_toan_dot1 <> Nothing Then NewRow("Han_thanh_toan_dot1") = objHDDT.Han_thanh_toan_dot1
                If objHDDT.Han_thanh_toan_dot2 <> Nothing Then NewRow("Han_thanh_toan_dot2") = objHDDT.Han_thanh_toan_dot2
                If objHDDT.Han_thanh_toan_dot3 <> Nothing Then NewRow("Han_thanh_toan_dot3") = objHDDT.Han_thanh_toan_dot3
                If objHDDT.Han_thanh_toan_dot4 <> Nothing Then NewRow("Han_thanh_toan_dot4") = objHDDT.Han_thanh_toan_dot4
                ' The entity value is converted to the column's Integer type when it is assigned
                ' to the cell.
                NewRow("Thanh_ly_hop_dong") = objHDDT.Thanh_ly_hop_dong
                NewRow("Noi_dung_hop_dong") = objHDDT.Noi_dung_hop_dong
                If objHDDT.Ngay_ket_thuc_hop_dong <> Nothing Then NewRow("Ngay_ket_thuc_hop_dong") = objHDDT.Ngay_ket_thuc_hop_dong
                NewRow("Thanh_tien") = objHDDT.Thanh_tien
                NewRow("Tong_thu") = objHDDT.Tong_thu
                NewRow("Da_thanh_toan") = objHDDT.Da_thanh_toan
                NewRow("So_tien_con_lai") = objHDDT.So_tien_con_lai
                NewRow("So_tien_da_tra_benA") = objHDDT.So_tien_da_tra_benA
                NewRow("So_tien_con_lai_benA") = objHDDT.So_tien_con_lai_benA
                NewRow("So_tin_chi") = objHDDT.So_tin_chi
                NewRow("Chi_phi_tin_chi") = objHDDT.Chi_phi_tin_chi

                ' NewRow only creates a row with this table's schema; it becomes part of the table
                ' here.
                dt_temp.Rows.Add(NewRow)
            Next

            Return dt_temp
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#Region "Load"
    ''' <summary>
    ''' Queries the DAL directly and returns its raw table, independent of the cached list built by
    ''' the constructor.
    ''' </summary>
    Public Function Load_HopDongDaoTao_List() As DataTable
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Load_HopDongDaoTao_List()
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Filtered variant; the flag reaches the DAL unchanged.
    ''' </summary>
    Public Function Load_HopDongDaoTao_List(ByVal Thanh_ly_hop_dong As Boolean) As DataTable
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Load_HopDongDaoTao_List(Thanh_ly_hop_dong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Insert"
    ''' <summary>
    ''' The insert goes straight to the DAL and is not added to arrHopDongDaoTao, so
    ''' LoadDanhSachHopDong on this instance will not include it.
    ''' </summary>
    Public Function Insert_HopDongDaoTao(ByVal objHopDongDaoTao As Entity.Entity.HopDongDaoTao) As Integer
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Insert_HopDongDaoTao(objHopDongDaoTao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Update"
    ''' <summary>
    ''' Changes only So_tin_chi and Chi_phi_tin_chi for ID_hd, whereas Update_HopDongDaoTao hands
    ''' over a whole entity; the cached list is not updated.
    ''' </summary>
    Public Function Update_HopDongDaoTao_DHCNDA(ByVal ID_hd As Integer, ByVal So_tin_chi As Integer, ByVal Chi_phi_tin_chi As Integer) As Integer
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Update_HopDongDaoTao_DHCNDA(ID_hd, So_tin_chi, Chi_phi_tin_chi)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' ID_hd is passed alongside the entity, and the DAL decides how each is used; the cached
    ''' entity for that ID keeps its old values.
    ''' </summary>
    Public Function Update_HopDongDaoTao(ByVal objHopDongDaoTao As Entity.Entity.HopDongDaoTao, ByVal ID_hd As Integer) As Integer
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Update_HopDongDaoTao(objHopDongDaoTao, ID_hd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Deletes by ID_hd and returns the DAL's integer result; an already built instance keeps the
    ''' deleted entity in its list.
    ''' </summary>
    Public Function Delete_HopDongDaoTao(ByVal ID_hd As Integer) As Integer
        Try
            Dim HopDongDaoTao_DAL As New DAL.DBManager.HopDongDaoTao_DAL()
            Return HopDongDaoTao_DAL.Delete_HopDongDaoTao(ID_hd)
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "Converting"
    ''' <summary>
    ''' Maps one row to an entity. DBNull.ToString() gives an empty string, so guarded columns keep
    ''' the entity's default when null and unguarded text columns get an empty string. Guarded
    ''' values reach numeric and date properties as text through Visual Basic's implicit conversion,
    ''' so date text is parsed with the current culture.
    ''' </summary>
    Private Function Converting(ByVal drHopDongDaoTao As DataRow) As Entity.Entity.HopDongDaoTao
        Try
                    Dim objHopDongDaoTao As New Entity.Entity.HopDongDaoTao
                    If drHopDongDaoTao("ID_hd").ToString() <> "" Then objHopDongDaoTao.ID_hd = drHopDongDaoTao("ID_hd").ToString()
                    objHopDongDaoTao.So_HD = drHopDongDaoTao("So_HD").ToString()
                    ' The empty check is what leaves Ngay_ky_hd at its default for a null column,
                    ' which LoadDanhSachHopDong later tests with <> Nothing.
                    If drHopDongDaoTao("Ngay_ky_hd").ToString() <> "" Then objHopDongDaoTao.Ngay_ky_hd = drHopDongDaoTao("Ngay_ky_hd").ToString()
                    objHopDongDaoTao.Ma_lop = drHopDongDaoTao("Ma_lop").ToString()
                    objHopDongDaoTao.Ten_lop = drHopDongDaoTao("Ten_lop").ToString()
                    objHopDongDaoTao.Khoa = drHopDongDaoTao("Khoa").ToString()
                    If drHopDongDaoTao("Ngay_khai_giang").ToString() <> "" Then objHopDongDaoTao.Ngay_khai_giang = drHopDongDaoTao("Ngay_khai_giang").ToString()
                    objHopDongDaoTao.Dia_chi = drHopDongDaoTao("Dia_chi").ToString()
                    objHopDongDaoTao.Dien_thoai_lien_lac = drHopDongDaoTao("Dien_thoai_lien_lac").ToString()
                    If drHopDongDaoTao("So_hoc_vien").ToString() <> "" Then objHopDongDaoTao.So_hoc_vien = drHopDongDaoTao("So_hoc_vien").ToString()
                    If drHopDongDaoTao("Muc_hoc_phi").ToString() <> "" Then objHopDongDaoTao.Muc_hoc_phi = drHopDongDaoTao("Muc_hoc_phi").ToString()
                    If drHopDongDaoTao("So_tien_bo_sung1").ToString() <> "" Then objHopDongDaoTao.So_tien_bo_sung1 = drHopDongDaoTao("So_tien_bo_sung1").ToString()
                    objHopDongDaoTao.Dien_giai_bo_sung1 = drHopDongDaoTao("Dien_giai_bo_sung1").ToString()
                    If drHopDongDaoTao("So_tien_bo_sung2").ToString() <> "" Then objHopDongDaoTao.So_tien_bo_sung2 = drHopDongDaoTao("So_tien_bo_sung2").ToString()
                    objHopDongDaoTao.Dien_giai_bo_sung2 = drHopDongDaoTao("Dien_giai_bo_sung2").ToString()
                    ' The four Thanh_toan_dot columns are taken as text with no empty check, so a
                    ' null becomes an empty string.
                    objHopDongDaoTao.Thanh_toan_dot1 = drHopDongDaoTao("Thanh_toan_dot1").ToString()
                    objHopDongDaoTao.Thanh_toan_dot2 = drHopDongDaoTao("Thanh_toan_dot2").ToString()
                    objHopDongDaoTao.Thanh_toan_dot3 = drHopDongDaoTao("Thanh_toan_dot3").ToString()
                    objHopDongDaoTao.Thanh_toan_dot4 = drHopDongDaoTao("Thanh_toan_dot4").ToString()
                    If drHopDongDaoTao("So_tien_tra_benA").ToString() <> "" Then objHopDongDaoTao.So_tien_tra_benA = drHopDongDaoTao("So_tien_tra_benA").ToString()
                    objHopDongDaoTao.Dien_giai_tra_benA = drHopDongDaoTao("Dien_giai_tra_benA").ToString()
                    objHopDongDaoTao.Ghi_chu = drHopDongDaoTao("Ghi_chu").ToString()
                    objHopDongDaoTao.CreateUserName = drHopDongDaoTao("CreateUserName").ToString()
                    objHopDongDaoTao.ModifyUserName = drHopDongDaoTao("ModifyUserName").ToString()
                    If drHopDongDaoTao("CreateDate").ToString() <> "" Then objHopDongDaoTao.CreateDate = drHopDongDaoTao("CreateDate").ToString()
                    If drHopDongDaoTao("ModifyDate").ToString() <> "" Then objHopDongDaoTao.ModifyDate = drHopDongDaoTao("ModifyDate").ToString()
                    ' Each Han_thanh_toan_dot date is guarded separately, so any of the four can
                    ' stay at its default while the others are set.
                    If drHopDongDaoTao("Han_thanh_toan_dot1").ToString() <> "" Then objHopDongDaoTao.Han_thanh_toan_dot1 = drHopDongDaoTao("Han_thanh_toan_dot1").ToString()
                    If drHopDongDaoTao("Han_thanh_toan_dot2").ToString() <> "" Then objHopDongDaoTao.Han_thanh_toan_dot2 = drHopDongDaoTao("Han_thanh_toan_dot2").ToString()
                    If drHopDongDaoTao("Han_thanh_toan_dot3").ToString() <> "" Then objHopDongDaoTao.Han_thanh_toan_dot3 = drHopDongDaoTao("Han_thanh_toan_dot3").ToString()
                    If drHopDongDaoTao("Han_thanh_toan_dot4").ToString() <> "" Then objHopDongDaoTao.Han_thanh_toan_dot4 = drHopDongDaoTao("Han_thanh_toan_dot4").ToString()
                    If drHopDongDaoTao("Ngay_ket_thuc_hop_dong").ToString() <> "" Then objHopDongDaoTao.Ngay_ket_thuc_hop_dong = drHopDongDaoTao("Ngay_ket_thuc_hop_dong").ToString()
                    objHopDongDaoTao.Noi_dung_hop_dong = drHopDongDaoTao("Noi_dung_hop_dong").ToString()
                    ' Assigned as text without an empty check; the property's type decides how
                    ' that text converts.
                    objHopDongDaoTao.Thanh_ly_hop_dong = drHopDongDaoTao("Thanh_ly_hop_dong").ToString()
                    objHopDongDaoTao.Thanh_tien = drHopDongDaoTao("Thanh_tien").ToString()
                    objHopDongDaoTao.Tong_thu = drHopDongDaoTao("Tong_thu").ToString()
                    objHopDongDaoTao.Da_thanh_toan = drHopDongDaoTao("Da_thanh_toan").ToString()
                    objHopDongDaoTao.So_tien_con_lai = drHopDongDaoTao("So_tien_con_lai").ToString()
                    objHopDongDaoTao.So_tien_da_tra_benA = drHopDongDaoTao("So_tien_da_tra_benA").ToString()
                    objHopDongDaoTao.So_tien_con_lai_benA = drHopDongDaoTao("So_tien_con_lai_benA").ToString()
                    ' These two are assigned the cell object itself, with no ToString or empty
                    ' check, so the conversion depends on the value the cell holds.
                    objHopDongDaoTao.So_tin_chi = drHopDongDaoTao("So_tin_chi")
                    objHopDongDaoTao.Chi_phi_tin_chi = drHopDongDaoTao("Chi_phi_tin_chi")
            return objHopDongDaoTao
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
