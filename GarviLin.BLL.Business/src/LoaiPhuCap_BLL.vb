' Loads all LoaiPhuCap rows at construction, converts each to an entity and keeps them in
' arrLoaiPhuCap. Danh_sach_loai_phu_cap builds an eight-column table from that snapshot, with a
' Chon column set to False, typed ID, text, Double and three Boolean flags. The write and
' existence-check methods skip the cache and call a new LoaiPhuCap_DAL each time, returning its
' integer. Converting decides which fields tolerate empty values: the ID and He_so_phu_cap do,
' while the three flags do not.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class LoaiPhuCap_BLL

#Region "Constructor"
    ''' <summary>
    ''' Snapshot of the rows as read in the constructor; no other member changes it.
    ''' </summary>
    Private arrLoaiPhuCap As ArrayList
    Public Sub New()
        Try
            Dim objDAL As New LoaiPhuCap_DAL
            Dim dt As DataTable = objDAL.Load_LoaiPhuCap_List

            Dim objLoaiPhuCap As LoaiPhuCap = Nothing
            Dim dr As DataRow = Nothing

            arrLoaiPhuCap = New ArrayList

            ' If any row fails conversion, for example a null flag, the exception leaves the
            ' constructor.
            For Each dr In dt.Rows
                objLoaiPhuCap = Converting(dr)
                arrLoaiPhuCap.Add(objLoaiPhuCap)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Column types here fix how values are stored: He_so_phu_cap as Double, and Chuc_vu, Uu_dai
    ''' and Trach_nhiem as Boolean. Row order follows the cache.
    ''' </summary>
    Public Function Danh_sach_loai_phu_cap() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_loai_phu_cap", GetType(System.Int32))
        dt.Columns.Add("Ma_phu_cap", GetType(System.String))
        dt.Columns.Add("Ten_phu_cap", GetType(System.String))
        dt.Columns.Add("He_so_phu_cap", GetType(System.Double))
        dt.Columns.Add("Chuc_vu", GetType(System.Boolean))
        dt.Columns.Add("Uu_dai", GetType(System.Boolean))
        dt.Columns.Add("Trach_nhiem", GetType(System.Boolean))

        For i As Integer = 0 To arrLoaiPhuCap.Count - 1
            Dim objLoaiPhuCap As LoaiPhuCap = CType(arrLoaiPhuCap(i), LoaiPhuCap)

            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_loai_phu_cap") = objLoaiPhuCap.ID_loai_phu_cap
            dr("Ma_phu_cap") = objLoaiPhuCap.Ma_phu_cap
            dr("Ten_phu_cap") = objLoaiPhuCap.Ten_phu_cap
            dr("He_so_phu_cap") = objLoaiPhuCap.He_so_phu_cap
            dr("Chuc_vu") = objLoaiPhuCap.Chuc_vu
            dr("Uu_dai") = objLoaiPhuCap.Uu_dai
            dr("Trach_nhiem") = objLoaiPhuCap.Trach_nhiem

            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    Public Function Insert_LoaiPhuCap(ByVal objLoaiPhuCap As LoaiPhuCap) As Integer
        Try
            Dim objDAL As New LoaiPhuCap_DAL
            Return objDAL.Insert_LoaiPhuCap(objLoaiPhuCap)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_LoaiPhuCap(ByVal objLoaiPhuCap As LoaiPhuCap, ByVal ID_loai_phu_cap As Integer) As Integer
        Try
            Dim objDAL As New LoaiPhuCap_DAL
            Return objDAL.Update_LoaiPhuCap(objLoaiPhuCap, ID_loai_phu_cap)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_LoaiPhuCap(ByVal ID_loai_phu_cap As Integer) As Integer
        Try
            Dim objDAL As New LoaiPhuCap_DAL
            Return objDAL.Delete_LoaiPhuCap(ID_loai_phu_cap)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Existence is checked by Ma_phu_cap, not by the name or the ID.
    ''' </summary>
    Public Function CheckExist_hrLoaiPhuCap(ByVal Ma_phu_cap As String) As Integer
        Try
            Dim objDAL As New LoaiPhuCap_DAL
            Return objDAL.CheckExist_LoaiPhuCap(Ma_phu_cap)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function Converting(ByVal drLoaiPhuCap As DataRow) As LoaiPhuCap
        Try
            Dim objLoaiPhuCap As New LoaiPhuCap

            If drLoaiPhuCap("ID_loai_phu_cap").ToString <> "" Then objLoaiPhuCap.ID_loai_phu_cap = CType(drLoaiPhuCap("ID_loai_phu_cap").ToString, Integer)
            objLoaiPhuCap.Ma_phu_cap = drLoaiPhuCap("Ma_phu_cap").ToString
            objLoaiPhuCap.Ten_phu_cap = drLoaiPhuCap("Ten_phu_cap").ToString

            ' An empty coefficient, such as a null, is skipped and leaves the entity's default.
            ' Otherwise the value is parsed from its text, so a stored 0.5 comes back as 0.5.
            If drLoaiPhuCap("He_so_phu_cap").ToString <> "" Then objLoaiPhuCap.He_so_phu_cap = CType(drLoaiPhuCap("He_so_phu_cap").ToString, Double)

            ' The three flags have no empty check. The text "True" or "False" parses back to the
            ' same value, but a null gives an empty string and CType throws.
            objLoaiPhuCap.Chuc_vu = CType(drLoaiPhuCap("Chuc_vu").ToString, Boolean)
            objLoaiPhuCap.Uu_dai = CType(drLoaiPhuCap("Uu_dai").ToString, Boolean)
            objLoaiPhuCap.Trach_nhiem = CType(drLoaiPhuCap("Trach_nhiem").ToString, Boolean)

            Return objLoaiPhuCap

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
