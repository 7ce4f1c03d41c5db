Imports GarviLin.Entity.Entity
Imports GarviLin.DAL.DBManager
''' <summary>
''' The title and signature rows of the printed reports for a unit and user, loaded once by the
''' constructor: the user's own row first, then the unit's common row.
''' </summary>
Public Class BaoCaoTieuDe_BLL
    Private arrBaoCaoTieuDe As New List(Of BaoCaoTieuDe)

    Public Sub New(ByVal ID_dv As String, ByVal UserID As Integer)
        For Each dr As DataRow In New BaoCaoTieuDe_DAL().Load_BaoCaoTieuDe(ID_dv, UserID).Rows
            arrBaoCaoTieuDe.Add(Converting(dr))
        Next
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return arrBaoCaoTieuDe.Count
        End Get
    End Property

    Public Function BaoCaoTieuDe(ByVal i As Integer) As BaoCaoTieuDe
        Return arrBaoCaoTieuDe(i)
    End Function

    Public Function get_BaoCaoTieuDe(ByVal i As Integer) As BaoCaoTieuDe
        Return arrBaoCaoTieuDe(i)
    End Function

    ''' <summary>Saves the row of obj's unit and user (creating it when missing).</summary>
    Public Function Save_BaoCaoTieuDe(ByVal obj As BaoCaoTieuDe) As Integer
        Return New BaoCaoTieuDe_DAL().Save_BaoCaoTieuDe(obj)
    End Function

    Private Function Converting(ByVal dr As DataRow) As BaoCaoTieuDe
        Dim obj As New BaoCaoTieuDe
        obj.ID_dv = dr("ID_dv").ToString()
        obj.UserID = CInt(dr("UserID"))
        obj.Tieu_de_ten_bo = dr("Tieu_de_ten_bo").ToString()
        obj.Tieu_de_Ten_truong = dr("Tieu_de_Ten_truong").ToString()
        obj.Tieu_de_chuc_danh1 = dr("Tieu_de_chuc_danh1").ToString()
        obj.Tieu_de_chuc_danh2 = dr("Tieu_de_chuc_danh2").ToString()
        obj.Tieu_de_chuc_danh3 = dr("Tieu_de_chuc_danh3").ToString()
        obj.Tieu_de_chuc_danh4 = dr("Tieu_de_chuc_danh4").ToString()
        obj.Tieu_de_nguoi_ky1 = dr("Tieu_de_nguoi_ky1").ToString()
        obj.Tieu_de_nguoi_ky2 = dr("Tieu_de_nguoi_ky2").ToString()
        obj.Tieu_de_nguoi_ky3 = dr("Tieu_de_nguoi_ky3").ToString()
        obj.Tieu_de_nguoi_ky4 = dr("Tieu_de_nguoi_ky4").ToString()
        obj.Tieu_de_noi_ky = dr("Tieu_de_noi_ky").ToString()
        Return obj
    End Function
End Class
