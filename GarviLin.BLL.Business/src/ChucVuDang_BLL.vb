' Loads every row from ChucVuDang_DAL.Load_ChucVuDang_List once, in the constructor, and converts
' each into a ChucVuDang held in arrChucVuDang. Danh_sach_chuc_vu_dang later turns that cache into
' a DataTable with a selection column. Insert, update, delete and the existence check bypass the
' cache and call a new ChucVuDang_DAL each time. Changes made through an instance therefore show
' up in the list only from a newly constructed instance. Exceptions are rethrown throughout.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Public Class ChucVuDang_BLL
    ''' <summary>
    ''' One ChucVuDang per loaded row, in the DAL's order; only the constructor fills it.
    ''' </summary>
    Private arrChucVuDang As ArrayList
    Public Sub New()
        Try
            Dim objChucVuDang_DAL As New ChucVuDang_DAL
            Dim dtbChucVuDang As DataTable = objChucVuDang_DAL.Load_ChucVuDang_List()
            Dim objChucVuDang As ChucVuDang = Nothing
            Dim drChucVuDang As DataRow = Nothing
            arrChucVuDang = New ArrayList

            ' A failing row conversion stops the loop and the constructor throws, so no instance
            ' is returned.
            For Each drChucVuDang In dtbChucVuDang.Rows
                objChucVuDang = Converting(drChucVuDang)
                arrChucVuDang.Add(objChucVuDang)
            Next
        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    Public Function Danh_sach_chuc_vu_dang() As DataTable
        Dim dtb_DS_ChucVuDang As New DataTable
        ' Chon is added only for display and starts False on every row; an empty cache yields the
        ' three columns with no rows.
        dtb_DS_ChucVuDang.Columns.Add("Chon", GetType(Boolean))
        dtb_DS_ChucVuDang.Columns.Add("ID_chuc_vu_dang", GetType(Integer))
        dtb_DS_ChucVuDang.Columns.Add("Ten_chuc_vu_dang", GetType(String))
        For i As Integer = 0 To arrChucVuDang.Count - 1
            Dim objChucVuDang As ChucVuDang = arrChucVuDang(i)
            Dim drChucVuDang As DataRow

            drChucVuDang = dtb_DS_ChucVuDang.NewRow

            drChucVuDang("Chon") = False
            drChucVuDang("ID_chuc_vu_dang") = objChucVuDang.ID_chuc_vu_dang
            drChucVuDang("Ten_chuc_vu_dang") = objChucVuDang.Ten_chuc_vu_dang
            dtb_DS_ChucVuDang.Rows.Add(drChucVuDang)


        Next
        Return dtb_DS_ChucVuDang
    End Function

    ''' <summary>
    ''' Writes go to a fresh DAL and leave arrChucVuDang as it was, so the list built from this
    ''' instance does not reflect them.
    ''' </summary>
    Function Insert_ChucVuDang(ByVal objChucVuDang As ChucVuDang) As Integer
        Try
            Dim objChucVuDang_DAL As New ChucVuDang_DAL
            Return objChucVuDang_DAL.Insert_ChucVuDang(objChucVuDang)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Function Update_ChucVuDang(ByVal objChucVuDang As ChucVuDang, ByVal ID_chuc_vu_dang As Integer) As Integer
        Try
            Dim objChucVuDang_DAL As New ChucVuDang_DAL
            Return objChucVuDang_DAL.Update_ChucVuDang(objChucVuDang, ID_chuc_vu_dang)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Function Delete_ChucVuDang(ByVal ID_chuc_vu_dang As Integer) As Integer
        Try
            Dim objChucVuDang_DAL As New ChucVuDang_DAL
            Return objChucVuDang_DAL.Delete_ChucVuDang(ID_chuc_vu_dang)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Checks by Ten_chuc_vu_dang rather than by ID and returns the DAL's integer unchanged.
    ''' </summary>
    Function CheckExist_hrChucVuDang(ByVal Ten_chuc_vu_dang As String) As Integer
        Try
            Dim objChucVuDang_DAL As New ChucVuDang_DAL
            Return objChucVuDang_DAL.CheckExist_ChucVuDang(Ten_chuc_vu_dang)
        Catch ex As Exception

            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' A DBNull ID becomes an empty string and is skipped, leaving the ID a new ChucVuDang starts
    ''' with; text such as "3" becomes 3, while Ten is copied as text, so a DBNull name becomes an
    ''' empty string.
    ''' </summary>
    Private Function Converting(ByVal drChucVuDang As DataRow) As ChucVuDang
        Try
            Dim objChucVuDang As New ChucVuDang
            If drChucVuDang("ID_chuc_vu_dang").ToString() <> "" Then
                objChucVuDang.ID_chuc_vu_dang = CInt(drChucVuDang("ID_chuc_vu_dang").ToString())
            End If
            objChucVuDang.Ten_chuc_vu_dang = drChucVuDang("Ten_chuc_vu_dang").ToString()
            Return objChucVuDang
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
