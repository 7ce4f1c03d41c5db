' Loads all LoaiHopDong rows in the constructor and keeps them as entities in arrLoaiHopDong.
' Danh_sach_loai_hop_dong reads only that cache, so its table reflects construction time and not
' later writes through the same instance. Insert, update, delete and the existence check each
' create a fresh LoaiHopDong_DAL and return its integer result unchanged. Each row is turned into
' an entity by Converting, which parses the ID and the Dai_han flag from their text form.
Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager

Public Class LoaiHopDong_BLL

#Region "Constructor"
    ''' <summary>
    ''' Filled once by the constructor and only read afterwards.
    ''' </summary>
    Private arrLoaiHopDong As ArrayList
    Public Sub New()
        Try
            Dim objDAL As New LoaiHopDong_DAL
            Dim dt As DataTable = objDAL.Load_LoaiHopDong_List

            Dim objLoaiHopDong As LoaiHopDong = Nothing
            Dim dr As DataRow = Nothing

            arrLoaiHopDong = New ArrayList

            ' If any row fails to convert, the exception leaves the constructor and no usable
            ' instance is produced.
            For Each dr In dt.Rows
                objLoaiHopDong = Converting(dr)
                arrLoaiHopDong.Add(objLoaiHopDong)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Methods"
    ''' <summary>
    ''' Dai_han is typed Boolean in the output, so the entity's flag is stored as a real Boolean.
    ''' Chon starts as False in each row.
    ''' </summary>
    Public Function Danh_sach_loai_hop_dong() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Chon", GetType(System.Boolean))
        dt.Columns.Add("ID_loai_hop_dong", GetType(System.Int32))
        dt.Columns.Add("Loai_hop_dong", GetType(System.String))
        dt.Columns.Add("Dai_han", GetType(System.Boolean))

        For i As Integer = 0 To arrLoaiHopDong.Count - 1
            Dim objLoaiHopDong As LoaiHopDong = CType(arrLoaiHopDong(i), LoaiHopDong)

            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_loai_hop_dong") = objLoaiHopDong.ID_loai_hop_dong
            dr("Loai_hop_dong") = objLoaiHopDong.Loai_hop_dong
            dr("Dai_han") = objLoaiHopDong.Dai_han

            dt.Rows.Add(dr)
        Next

        Return dt
    End Function

    Public Function Insert_LoaiHopDong(ByVal objLoaiHopDong As LoaiHopDong) As Integer
        Try
            Dim objDAL As New LoaiHopDong_DAL
            Return objDAL.Insert_LoaiHopDong(objLoaiHopDong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Update_LoaiHopDong(ByVal objLoaiHopDong As LoaiHopDong, ByVal ID_loai_hop_dong As Integer) As Integer
        Try
            Dim objDAL As New LoaiHopDong_DAL
            Return objDAL.Update_LoaiHopDong(objLoaiHopDong, ID_loai_hop_dong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_LoaiHopDong(ByVal ID_loai_hop_dong As Integer) As Integer
        Try
            Dim objDAL As New LoaiHopDong_DAL
            Return objDAL.Delete_LoaiHopDong(ID_loai_hop_dong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The existence check goes by the Loai_hop_dong text, not by ID.
    ''' </summary>
    Public Function CheckExist_hrLoaiHopDong(ByVal Loai_hop_dong As String) As Integer
        Try
            Dim objDAL As New LoaiHopDong_DAL
            Return objDAL.CheckExist_LoaiHopDong(Loai_hop_dong)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Function Converting(ByVal drLoaiHopDong As DataRow) As LoaiHopDong
        Try
            Dim objLoaiHopDong As New LoaiHopDong

            If drLoaiHopDong("ID_loai_hop_dong").ToString <> "" Then objLoaiHopDong.ID_loai_hop_dong = CType(drLoaiHopDong("ID_loai_hop_dong").ToString, Integer)
            objLoaiHopDong.Loai_hop_dong = drLoaiHopDong("Loai_hop_dong").ToString
            ' Dai_han has no empty check. A stored True gives the text "True", which parses back
            ' to True, but a null gives an empty string and the conversion throws.
            objLoaiHopDong.Dai_han = CType(drLoaiHopDong("Dai_han").ToString, Boolean)

            Return objLoaiHopDong

        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
