Imports GarviLin.DAL.DBManager

''' <summary>The given SQL of frmLopList (class decision number): run and read.</summary>
Partial Public Class DanhMuc_BLL
    Public Function Execute(ByVal sql As String) As Integer
        Return New DanhMuc_DAL().Execute(sql)
    End Function

    Public Function DanhMuc_Load(ByVal sql As String) As DataTable
        Return New DanhMuc_DAL().LoadDanhMuc(sql)
    End Function
End Class
