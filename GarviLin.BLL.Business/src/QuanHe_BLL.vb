' Loads the whole family-relationship list once in the constructor, turns each row into a QuanHe
' entity and keeps them in a private cache that Danh_sach_quan_he_gd copies into a selectable
' table. Insert, update, delete and the name check each call a fresh QuanHe_DAL directly and leave
' the cache as it was, so the list a given instance returns reflects the data at the moment it was
' built.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity

Public Class QuanHe_BLL
    Private arrQuanHe As ArrayList

    Public Sub New()
        Try
            Dim quanhe As New QuanHe_DAL
            Dim hrQuanHe As DataTable = quanhe.Load_QuanHe_List()

            Dim objQuanHe As Entity.Entity.QuanHe = Nothing
            Dim drQuanHe As DataRow = Nothing
            arrQuanHe = New ArrayList()
            ' Rows are added in the order the DAL returned them, and that order carries through to
            ' the table built later.
            For Each drQuanHe In hrQuanHe.Rows
                objQuanHe = Converting(drQuanHe)
                arrQuanHe.Add(objQuanHe)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Each call makes a new three-column table; the Chon column starts False on every row, so no
    ''' item comes pre-selected.
    ''' </summary>
    Public Function Danh_sach_quan_he_gd() As DataTable
        '
        Dim dtQuanHe As New DataTable()
        dtQuanHe.Columns.Add("Chon", GetType(Boolean))
        dtQuanHe.Columns.Add("ID_quan_he", GetType(Integer))
        dtQuanHe.Columns.Add("Quan_he", GetType(String))
        '
        For i As Integer = 0 To arrQuanHe.Count - 1
            Dim objQuanHe As Entity.Entity.QuanHe = CType(arrQuanHe(i), Entity.Entity.QuanHe)

            Dim drQuanHe As DataRow = dtQuanHe.NewRow()
            drQuanHe("Chon") = False
            '
            drQuanHe("ID_quan_he") = objQuanHe.ID_quan_he
            drQuanHe("Quan_he") = objQuanHe.Quan_he
            dtQuanHe.Rows.Add(drQuanHe)
        Next
        '
        Return dtQuanHe
    End Function
    '
    Public Function Insert_QuanHe(ByVal objQuanHe As Entity.Entity.QuanHe) As Integer
        '
        Try
            Dim quanhe As New QuanHe_DAL
            Return quanhe.Insert_QuanHe(objQuanHe)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' The target record is named by the separate ID argument, which the DAL receives alongside the
    ''' entity.
    ''' </summary>
    Public Function Update_QuanHe(ByVal objQuanHe As Entity.Entity.QuanHe, ByVal ID_quan_he As Integer) As Integer
        '
        Try
            Dim quanhe As New QuanHe_DAL
            Return quanhe.Update_QuanHe(objQuanHe, ID_quan_he)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function Delete_QuanHe(ByVal ID_quan_he As Integer) As Integer
        '
        Try
            Dim quanhe As New QuanHe_DAL
            Return quanhe.Delete_QuanHe(ID_quan_he)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    Public Function CheckExist_hrQuanHe(ByVal Quan_he As String) As Integer
        '
        Try
            Dim quanhe As New QuanHe_DAL
            Return quanhe.CheckExist_QuanHe(Quan_he)
        Catch ex As Exception
            Throw (ex)
        End Try
    End Function

    ''' <summary>
    ''' A DBNull ID yields an empty string and is skipped, leaving the entity's default ID; a DBNull
    ''' relationship name is stored as an empty string.
    ''' </summary>
    Private Function Converting(drQuanHe As DataRow) As Entity.Entity.QuanHe
        Dim objQuanHe As Entity.Entity.QuanHe
        Try
            objQuanHe = New Entity.Entity.QuanHe()
            If drQuanHe("ID_quan_he").ToString() <> "" Then objQuanHe.ID_quan_he = drQuanHe("ID_quan_he").ToString()
            objQuanHe.Quan_he = drQuanHe("Quan_he").ToString()
        Catch ex As Exception
            Throw ex
        End Try
        Return objQuanHe
    End Function

End Class
