Imports GarviLin.DAL.DBManager
Public Class DanhMuc_BLL
    Public Function LoadDanhMuc(ByVal sql As String) As DataTable
        Return New DanhMuc_DAL().LoadDanhMuc(sql)
    End Function
End Class
