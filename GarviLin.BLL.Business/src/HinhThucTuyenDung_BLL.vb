' Holds a list of HinhThucTuyenDung items read once, when the instance is built, and serves it as
' a DataTable. Every other operation goes straight to HinhThucTuyenDung_DAL. The constructor pulls
' the full list from the DAL, converts each row with Converting and appends it to
' arrHinhThucTuyenDung, and Danh_sach_hinh_thuc_tuyen_dung reads only that list. Insert, update
' and delete do not refresh the list, so a table built after them still shows the rows from
' construction time. DAL and conversion errors are rethrown to the caller.
Imports System
Imports System.Collections
Imports System.Data
Imports System.Data.SqlClient

Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Imports GarviLin.DAL.Common

Public Class HinhThucTuyenDung_BLL
    ''' <summary>
    ''' Written only in the constructor, where each DataRow is turned into one entity.
    ''' </summary>
    Private arrHinhThucTuyenDung As ArrayList
    Public Sub New()
        Try
            Dim objHinhThucTuyenDung_DAL As New HinhThucTuyenDung_DAL
            Dim dt As DataTable = objHinhThucTuyenDung_DAL.Load_HinhThucTuyenDung_List()
            Dim objHinhThucTuyenDung As HinhThucTuyenDung = Nothing
            Dim dr As DataRow = Nothing
            ' Set up before the rows are read, so a table without rows leaves an empty list
            ' instead of Nothing.
            arrHinhThucTuyenDung = New ArrayList()
            For Each dr In dt.Rows
                objHinhThucTuyenDung = Converting(dr)
                arrHinhThucTuyenDung.Add(objHinhThucTuyenDung)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Returns a new table each time, with Chon, ID and name columns in that order, and every row
    ''' starts with Chon = False. With five cached items the loop covers i = 0 to 4. With an empty
    ''' cache, 0 To -1 runs no iterations and the table has only its columns.
    ''' </summary>
    Public Function Danh_sach_hinh_thuc_tuyen_dung() As DataTable
        Dim dt As New DataTable()
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_hinh_thuc_tuyen_dung", GetType(System.Int32))
        dt.Columns.Add("Hinh_thuc_tuyen_dung", GetType(System.String))

        For i As Integer = 0 To arrHinhThucTuyenDung.Count - 1
            Dim objHinhThucTuyenDung As HinhThucTuyenDung = DirectCast(arrHinhThucTuyenDung(i), HinhThucTuyenDung)
            Dim dr As DataRow = dt.NewRow()
            dr("Chon") = False
            ' If Converting found the ID column empty, the entity's default ID is written here.
            dr("ID_hinh_thuc_tuyen_dung") = objHinhThucTuyenDung.ID_hinh_thuc_tuyen_dung
            dr("Hinh_thuc_tuyen_dung") = objHinhThucTuyenDung.Hinh_thuc_tuyen_dung
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    Public Function Insert_HinhThucTuyenDung(ByVal objHinhThucTuyenDung As HinhThucTuyenDung) As Integer
        Try
            Dim objHinhThucTuyenDung_DAL As New HinhThucTuyenDung_DAL
            ' The DAL's Integer becomes the return value through assignment to the function name.
            Insert_HinhThucTuyenDung = objHinhThucTuyenDung_DAL.Insert_HinhThucTuyenDung(objHinhThucTuyenDung)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The second argument names the row to update, separately from the field values carried in the
    ''' object.
    ''' </summary>
    Public Function Update_HinhThucTuyenDung(ByVal objHinhThucTuyenDung As HinhThucTuyenDung, ByVal ID_hinh_thuc_tuyen_dung As Integer) As Integer
        Try
            Dim objHinhThucTuyenDung_DAL As New HinhThucTuyenDung_DAL
            Return objHinhThucTuyenDung_DAL.Update_HinhThucTuyenDung(objHinhThucTuyenDung, ID_hinh_thuc_tuyen_dung)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_HinhThucTuyenDung(ByVal ID_hinh_thuc_tuyen_dung As Integer) As Integer
        Try
            Dim objHinhThucTuyenDung_DAL As New HinhThucTuyenDung_DAL
            Return objHinhThucTuyenDung_DAL.Delete_HinhThucTuyenDung(ID_hinh_thuc_tuyen_dung)
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Checks by name text and returns the DAL's Integer as it is.
    ''' </summary>
    Public Function CheckExist_hrHinhThucTuyenDung(ByVal Hinh_thuc_tuyen_dung As String) As Integer
        Try
            Dim objHinhThucTuyenDung_DAL As New HinhThucTuyenDung_DAL
            Return objHinhThucTuyenDung_DAL.CheckExist_HinhThucTuyenDung(Hinh_thuc_tuyen_dung)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' A DBNull column gives "" from ToString, so an empty ID is skipped and keeps the object's
    ''' default. The name is always copied, and a null name becomes "".
    ''' </summary>
    Private Function Converting(ByVal drHinhThucTuyenDung As DataRow) As HinhThucTuyenDung
        Try
            Dim objHinhThucTuyenDung As New HinhThucTuyenDung()
            If drHinhThucTuyenDung("ID_hinh_thuc_tuyen_dung").ToString() <> "" Then
                objHinhThucTuyenDung.ID_hinh_thuc_tuyen_dung = drHinhThucTuyenDung("ID_hinh_thuc_tuyen_dung").ToString()
            End If
            objHinhThucTuyenDung.Hinh_thuc_tuyen_dung = drHinhThucTuyenDung("Hinh_thuc_tuyen_dung").ToString()

            Return objHinhThucTuyenDung
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
