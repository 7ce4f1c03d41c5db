' Keeps an in-memory copy of the country list, read from QuocGia_DAL once per instance in the
' constructor, and exposes it as a table with a selection column. Write operations and the
' code-existence check each create a new DAL and return its integer result without updating the
' copy, so callers must create a new instance to see their own changes in Danh_sach_quoc_gia.
' Errors from the DAL or from row conversion are rethrown to the caller.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity
Imports System.Data.SqlClient

Public Class QuocGia_BLL
    Private arrQuocGia As ArrayList

    ''' <summary>
    ''' Any exception while loading or converting aborts construction, so no instance is left
    ''' holding a partly filled list.
    ''' </summary>
    Public Sub New()
        Try
            Dim quocgia As New QuocGia_DAL
            Dim hrQuocGia As DataTable = quocgia.Load_QuocGia_List()

            Dim objQuocGia As Entity.Entity.QuocGia = Nothing
            Dim drQuocGia As DataRow = Nothing
            arrQuocGia = New ArrayList()
            For Each drQuocGia In hrQuocGia.Rows
                objQuocGia = Converting(drQuocGia)
                arrQuocGia.Add(objQuocGia)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Copies the cache into a new table of four columns, Chon, ID, code and name; two cached
    ''' countries give two rows, each with Chon False.
    ''' </summary>
    Public Function Danh_sach_quoc_gia() As DataTable
        '
        Dim dtQuocGia As New DataTable()
        dtQuocGia.Columns.Add("Chon", GetType(Boolean))
        dtQuocGia.Columns.Add("ID_quoc_gia", GetType(Integer))
        dtQuocGia.Columns.Add("Ma_quoc_gia", GetType(String))
        dtQuocGia.Columns.Add("Ten_quoc_gia", GetType(String))
        '
        For i As Integer = 0 To arrQuocGia.Count - 1
            Dim objQuocGia As Entity.Entity.QuocGia = CType(arrQuocGia(i), Entity.Entity.QuocGia)

            Dim drQuocGia As DataRow = dtQuocGia.NewRow()
            drQuocGia("Chon") = False
            '
            drQuocGia("ID_quoc_gia") = objQuocGia.ID_quoc_gia
            drQuocGia("Ma_quoc_gia") = objQuocGia.Ma_quoc_gia
            drQuocGia("Ten_quoc_gia") = objQuocGia.Ten_quoc_gia
            dtQuocGia.Rows.Add(drQuocGia)
        Next
        '
        Return dtQuocGia
    End Function
    '
    Public Function Insert_QuocGia(ByVal objQuocGia As Entity.Entity.QuocGia) As Integer
        '
        Try
            Dim quocgia As New QuocGia_DAL
            Return quocgia.Insert_QuocGia(objQuocGia)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Update_QuocGia(ByVal objQuocGia As Entity.Entity.QuocGia, ByVal ID_quoc_gia As Integer) As Integer
        '
        Try
            Dim quocgia As New QuocGia_DAL
            Return quocgia.Update_QuocGia(objQuocGia, ID_quoc_gia)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_QuocGia(ByVal ID_quoc_gia As Integer) As Integer
        '
        Try
            Dim quocgia As New QuocGia_DAL
            Return quocgia.Delete_QuocGia(ID_quoc_gia)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The check is made by country code, not by name, and the DAL's integer is returned as is.
    ''' </summary>
    Public Function CheckExist_hrQuocGia(ByVal Ma_quoc_gia As String) As Integer
        '
        Try
            Dim quocgia As New QuocGia_DAL
            Return quocgia.CheckExist_QuocGia(Ma_quoc_gia)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' Only the ID is guarded against an empty value; code and name are always assigned, so DBNull
    ''' in either becomes an empty string.
    ''' </summary>
    Private Function Converting(drQuocGia As DataRow) As Entity.Entity.QuocGia
        Dim objQuocGia As Entity.Entity.QuocGia
        Try
            objQuocGia = New Entity.Entity.QuocGia()
            If drQuocGia("ID_quoc_gia").ToString() <> "" Then objQuocGia.ID_quoc_gia = drQuocGia("ID_quoc_gia").ToString()
            objQuocGia.Ma_quoc_gia = drQuocGia("Ma_quoc_gia").ToString()
            objQuocGia.Ten_quoc_gia = drQuocGia("Ten_quoc_gia").ToString()
        Catch ex As Exception
            Throw ex
        End Try
        Return objQuocGia
    End Function

End Class
