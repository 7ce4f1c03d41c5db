Imports GarviLin.DAL.DBManager

''' <summary>
''' The classes one user may see, and the lists of the class selectors built from them. dsID_lop is
''' "0" (every class), a comma list of class ids, or a SELECT of class ids built from the user's
''' class access. The selector lists start with a 0 row meaning "all".
''' </summary>
Public Class Lop_BLL
    Private mdsID_lop As String = "0"
    Private mdtLop As DataTable

    Public Sub New()
    End Sub

    Public Sub New(ByVal dsID_lop As String)
        mdsID_lop = dsID_lop
    End Sub

    ''' <summary>Every class of the list, graduated ones too (loaded once).</summary>
    Public Function Danh_sach_lop() As DataTable
        If mdtLop Is Nothing Then mdtLop = New Lop_DAL().Danh_sach_lop(mdsID_lop)
        Return mdtLop
    End Function

    ''' <summary>The classes of the list that have not graduated.</summary>
    Public Function Danh_sach_lop_dang_hoc() As DataTable
        Return Loc("Ra_truong=0")
    End Function

    Private Function Loc(ByVal filter As String, ParamArray cols() As String) As DataTable
        Dim dv As New DataView(Danh_sach_lop(), filter, "", DataViewRowState.CurrentRows)
        If cols.Length = 0 Then Return dv.ToTable()
        dv.Sort = cols(cols.Length - 1)
        Return dv.ToTable(True, cols)
    End Function

    ''' <summary>Distinct (value, text) pairs of the current classes that match the filter, after a 0 row "Tất cả".</summary>
    Private Function Danh_sach(ByVal filter As String, ByVal value As String, ByVal text As String) As DataTable
        Dim dt As DataTable = Loc("Ra_truong=0 AND " & filter, value, text)
        Dim r As DataRow = dt.NewRow()
        r(value) = 0
        r(text) = "Tất cả"
        dt.Rows.InsertAt(r, 0)
        Return dt
    End Function

    Private Function Dieu_kien(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, Optional ByVal ID_nganh As Integer = 0, Optional ByVal ID_chuyen_nganh As Integer = 0) As String
        Dim s As String = "1=1"
        If ID_he > 0 Then s &= " AND ID_he=" & ID_he
        If ID_khoa > 0 Then s &= " AND ID_khoa=" & ID_khoa
        If Khoa_hoc > 0 Then s &= " AND Khoa_hoc=" & Khoa_hoc
        If ID_nganh > 0 Then s &= " AND ID_nganh=" & ID_nganh
        If ID_chuyen_nganh > 0 Then s &= " AND ID_chuyen_nganh=" & ID_chuyen_nganh
        Return s
    End Function

    Public Function He_dao_tao() As DataTable
        Return Danh_sach("1=1", "ID_he", "Ten_he")
    End Function

    Public Function Khoa() As DataTable
        Return Danh_sach("1=1", "ID_khoa", "Ten_khoa")
    End Function

    ''' <summary>Intakes: Khoa_hoc (number) and Khoa_hoc1 (its text), after a 0 row "Tất cả".</summary>
    Public Function Khoa_hoc() As DataTable
        Dim dt As DataTable = Loc("Ra_truong=0", "Khoa_hoc")
        dt.Columns.Add("Khoa_hoc1", GetType(String))
        For Each r As DataRow In dt.Rows
            r("Khoa_hoc1") = r("Khoa_hoc").ToString()
        Next
        dt.Rows.InsertAt(dt.NewRow(), 0)
        dt.Rows(0)("Khoa_hoc") = 0
        dt.Rows(0)("Khoa_hoc1") = "Tất cả"
        Return dt
    End Function

    Public Function Nganh_dao_tao(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer) As DataTable
        Return Danh_sach(Dieu_kien(ID_he, ID_khoa, Khoa_hoc), "ID_nganh", "Ten_nganh")
    End Function

    ''' <summary>Specialisations: ID_chuyen_nganh, Ten_chuyen_nganh.</summary>
    Public Function Chuyen_nganh_dao_tao(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, Optional ByVal ID_nganh As Integer = 0) As DataTable
        Dim dt As DataTable = Danh_sach(Dieu_kien(ID_he, ID_khoa, Khoa_hoc, ID_nganh), "ID_chuyen_nganh", "Chuyen_nganh")
        dt.Columns("Chuyen_nganh").ColumnName = "Ten_chuyen_nganh"
        Return dt
    End Function

    Public Function Lop_hoc(ByVal ID_he As Integer, ByVal ID_khoa As Integer, ByVal Khoa_hoc As Integer, ByVal ID_chuyen_nganh As Integer) As DataTable
        Return Danh_sach(Dieu_kien(ID_he, ID_khoa, Khoa_hoc, 0, ID_chuyen_nganh), "ID_lop", "Ten_lop")
    End Function

    ''' <summary>svHe, svKhoa, svNganh or svChuyenNganh, for the class form.</summary>
    Public Function Danh_muc(ByVal bang As String) As DataTable
        Return New Lop_DAL().Load_DanhMuc(bang)
    End Function

    ''' <summary>A new class; returns its ID_lop.</summary>
    Public Function Insert_svLop(ByVal obj As Entity.Entity.Lop) As Integer
        Return New Lop_DAL().Insert_svLop(obj)
    End Function

    Public Function Update_svLop(ByVal obj As Entity.Entity.Lop) As Integer
        Return New Lop_DAL().Update_svLop(obj)
    End Function

    Public Function Delete_svLop(ByVal ID_lop As Integer) As Integer
        Return New Lop_DAL().Delete_svLop(ID_lop)
    End Function

    Public Function Update_Lop_RaTruong(ByVal ID_lop As Integer) As Integer
        Return New Lop_DAL().Update_Lop_RaTruong(ID_lop, True)
    End Function

    Public Function Update_Lop_VaoTruong(ByVal ID_lop As Integer) As Integer
        Return New Lop_DAL().Update_Lop_RaTruong(ID_lop, False)
    End Function
End Class
