' Loads every row from ChucDanh_DAL.Load_ChucDanh_List once, when an instance is created, and
' keeps each row as a ChucDanh object. Danh_sach_chuc_danh then builds a selection-ready DataTable
' from that cache. Insert, update, delete and the existence check instead go straight to a fresh
' ChucDanh_DAL on each call. Because only the constructor fills arrChucDanh, the list shows the
' data as it stood at construction, and writes made through the same instance appear only in a new
' instance. Every method hands any exception back to its caller.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
Public Class ChucDanh_BLL
    ''' <summary>
    ''' Holds one ChucDanh per row returned by the DAL, in the DAL's row order; only the constructor
    ''' adds to it, and nothing in the class removes from it.
    ''' </summary>
    Private arrChucDanh As ArrayList
    Public Sub New()
        Try
            Dim objChucDanh_DAL As New ChucDanh_DAL
            ' If this load or any Converting call fails, the exception leaves the constructor, so
            ' the caller gets no instance rather than one with a partly filled list.
            Dim dtbChucDanh As DataTable = objChucDanh_DAL.Load_ChucDanh_List()
            Dim objChucDanh As ChucDanh = Nothing
            Dim drChucDanh As DataRow = Nothing
            arrChucDanh = New ArrayList

            For Each drChucDanh In dtbChucDanh.Rows
                objChucDanh = Converting(drChucDanh)
                arrChucDanh.Add(objChucDanh)
            Next
        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    Public Function Danh_sach_chuc_danh() As DataTable
        Dim dtb_DS_ChucDanh As New DataTable
        ' Chon does not exist on ChucDanh; it is set to False on every row so a grid can offer a
        ' checkbox per entry, while the other five columns copy the cached fields.
        dtb_DS_ChucDanh.Columns.Add("Chon", GetType(Boolean))
        dtb_DS_ChucDanh.Columns.Add("ID_chuc_danh", GetType(Integer))
        dtb_DS_ChucDanh.Columns.Add("Ma_chuc_danh", GetType(String))
        dtb_DS_ChucDanh.Columns.Add("Ten_chuc_danh", GetType(String))
        dtb_DS_ChucDanh.Columns.Add("Huong_phu_cap_tham_nien", GetType(Boolean))
        dtb_DS_ChucDanh.Columns.Add("Phu_cap_uu_dai_chuc_danh", GetType(Integer))
        ' If the DAL returned no rows, the result still has all six columns but zero rows.
        For i As Integer = 0 To arrChucDanh.Count - 1
            Dim objChucDanh As ChucDanh = arrChucDanh(i)
            Dim drChucDanh As DataRow

            drChucDanh = dtb_DS_ChucDanh.NewRow

            drChucDanh("Chon") = False
            drChucDanh("ID_chuc_danh") = objChucDanh.ID_chuc_danh
            drChucDanh("Ma_chuc_danh") = objChucDanh.Ma_chuc_danh
            drChucDanh("Ten_chuc_danh") = objChucDanh.Ten_chuc_danh
            drChucDanh("Huong_phu_cap_tham_nien") = objChucDanh.Huong_phu_cap_tham_nien
            drChucDanh("Phu_cap_uu_dai_chuc_danh") = objChucDanh.Phu_cap_uu_dai_chuc_danh
            dtb_DS_ChucDanh.Rows.Add(drChucDanh)


        Next
        Return dtb_DS_ChucDanh
    End Function

    ''' <summary>
    ''' Each write creates its own DAL and returns its integer as is; arrChucDanh is not updated, so
    ''' Danh_sach_chuc_danh on this instance will not show the change.
    ''' </summary>
    Function Insert_ChucDanh(ByVal objChucDanh As ChucDanh) As Integer
        Try
            Dim objChucDanh_DAL As New ChucDanh_DAL
            Return objChucDanh_DAL.Insert_ChucDanh(objChucDanh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Function Update_ChucDanh(ByVal objChucDanh As ChucDanh, ByVal ID_chuc_danh As Integer) As Integer
        Try
            Dim objChucDanh_DAL As New ChucDanh_DAL
            Return objChucDanh_DAL.Update_ChucDanh(objChucDanh, ID_chuc_danh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Function Delete_ChucDanh(ByVal ID_chuc_danh As Integer) As Integer
        Try
            Dim objChucDanh_DAL As New ChucDanh_DAL
            Return objChucDanh_DAL.Delete_ChucDanh(ID_chuc_danh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Checks by Ma_chuc_danh, not by ID, and returns the DAL's integer unchanged.
    ''' </summary>
    Function CheckExist_hrChucDanh(ByVal Ma_chuc_danh As String) As Integer
        Try
            Dim objChucDanh_DAL As New ChucDanh_DAL
            Return objChucDanh_DAL.CheckExist_ChucDanh(Ma_chuc_danh)
        Catch ex As Exception

            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Reads every column as text, and a DBNull column becomes an empty string. For that reason the
    ''' two integer fields are set only when the text is non-empty, for example "7" becomes 7, and
    ''' otherwise keep the value a new ChucDanh starts with.
    ''' </summary>
    Private Function Converting(ByVal drChucDanh As DataRow) As ChucDanh
        Try
            Dim objChucDanh As New ChucDanh
            If drChucDanh("ID_chuc_danh").ToString() <> "" Then
                objChucDanh.ID_chuc_danh = CInt(drChucDanh("ID_chuc_danh").ToString())
            End If
            objChucDanh.Ma_chuc_danh = drChucDanh("Ma_chuc_danh").ToString()
            objChucDanh.Ten_chuc_danh = drChucDanh("Ten_chuc_danh").ToString()
            ' There is no empty check here, so "True" or "False" convert directly, but a DBNull
            ' value gives an empty string that CBool cannot convert, and the exception surfaces
            ' from the constructor.
            objChucDanh.Huong_phu_cap_tham_nien = CBool(drChucDanh("Huong_phu_cap_tham_nien").ToString())
            If drChucDanh("Phu_cap_uu_dai_chuc_danh").ToString() <> "" Then
                objChucDanh.Phu_cap_uu_dai_chuc_danh = CInt(drChucDanh("Phu_cap_uu_dai_chuc_danh").ToString())
            End If
            Return objChucDanh
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
