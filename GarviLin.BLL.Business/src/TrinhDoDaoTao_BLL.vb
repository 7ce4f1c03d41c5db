' Reads the whole TrinhDoDaoTao list once in the constructor, converts each row with Converting,
' and keeps the entities in arrTrinhDoDaoTao for Danh_sach_trinh_do_dao_tao to turn back into a
' table. That cache is never reloaded, so changes made with this instance's Insert, Update or
' Delete methods appear in the list only on a new instance. The write and check methods each use a
' new TrinhDoDaoTao_DAL and return its result unchanged.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

Public Class TrinhDoDaoTao_BLL
    Private arrTrinhDoDaoTao As ArrayList
    Public Sub New()
        Try
            Dim objTrinhDoDaoTao_DAL As New TrinhDoDaoTao_DAL
            Dim dt As DataTable = objTrinhDoDaoTao_DAL.Load_TrinhDoDaoTao_List()
            Dim objTrinhDoDaoTao As TrinhDoDaoTao = Nothing
            Dim dr As DataRow = Nothing
            arrTrinhDoDaoTao = New ArrayList
            ' Rows are converted in the order the DAL returns them, and that order is kept in the
            ' cache and in the later table; any conversion error stops construction.
            For Each dr In dt.Rows
                objTrinhDoDaoTao = Converting(dr)
                arrTrinhDoDaoTao.Add(objTrinhDoDaoTao)
            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Function Danh_sach_trinh_do_dao_tao() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("Chon", GetType(Boolean))
        dt.Columns.Add("ID_trinh_do_dao_tao", GetType(Integer))
        dt.Columns.Add("Trinh_do_dao_tao", GetType(String))
        ' Thu_tu_trinh_do_dao_tao is copied as stored in each entity; this method does not sort by
        ' it.
        dt.Columns.Add("Thu_tu_trinh_do_dao_tao", GetType(Integer))
        For i As Integer = 0 To arrTrinhDoDaoTao.Count - 1
            Dim objTrinhDoDaoTao As TrinhDoDaoTao = arrTrinhDoDaoTao(i)
            Dim dr As DataRow = dt.NewRow
            dr("Chon") = False
            dr("ID_trinh_do_dao_tao") = objTrinhDoDaoTao.ID_trinh_do_dao_tao
            dr("Trinh_do_dao_tao") = objTrinhDoDaoTao.Trinh_do_dao_tao
            dr("Thu_tu_trinh_do_dao_tao") = objTrinhDoDaoTao.Thu_tu_trinh_do_dao_tao
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function
    Public Function Insert_TrinhDoDaoTao(ByVal objTrinhDoDaoTao As TrinhDoDaoTao) As Integer
        Try
            Dim objTrinhDoDaoTao_DAL As New TrinhDoDaoTao_DAL
            Return objTrinhDoDaoTao_DAL.Insert_TrinhDoDaoTao(objTrinhDoDaoTao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_TrinhDoDaoTao(ByVal objTrinhDoDaoTao As TrinhDoDaoTao, ByVal ID_trinh_do_dao_tao As Integer) As Integer
        Try
            Dim objTrinhDoDaoTao_DAL As New TrinhDoDaoTao_DAL
            Return objTrinhDoDaoTao_DAL.Update_TrinhDoDaoTao(objTrinhDoDaoTao, ID_trinh_do_dao_tao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_TrinhDoDaoTao(ByVal ID_trinh_do_dao_tao As Integer) As Integer
        Try
            Dim objTrinhDoDaoTao_DAL As New TrinhDoDaoTao_DAL
            Return objTrinhDoDaoTao_DAL.Delete_TrinhDoDaoTao(ID_trinh_do_dao_tao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Checks by the Trinh_do_dao_tao text rather than by an ID, and returns the DAL's integer as
    ''' is.
    ''' </summary>
    Public Function CheckExist_hrTrinhDoDaoTao(ByVal Trinh_do_dao_tao As String) As Integer
        Try
            Dim objTrinhDoDaoTao_DAL As New TrinhDoDaoTao_DAL
            Return objTrinhDoDaoTao_DAL.CheckExist_TrinhDoDaoTao(Trinh_do_dao_tao)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Private Function Converting(ByVal drTrinhDoDaoTao As DataRow) As TrinhDoDaoTao
        Try
            Dim objTrinhDoDaoTao As New TrinhDoDaoTao
            ' Both numeric columns are guarded because DBNull.ToString() is empty: a null ID or
            ' Thu_tu value keeps the entity's default, while text such as "2" is assigned.
            If drTrinhDoDaoTao("ID_trinh_do_dao_tao").ToString() <> "" Then
                objTrinhDoDaoTao.ID_trinh_do_dao_tao = drTrinhDoDaoTao("ID_trinh_do_dao_tao").ToString()
            End If
            objTrinhDoDaoTao.Trinh_do_dao_tao = drTrinhDoDaoTao("Trinh_do_dao_tao").ToString()
            If drTrinhDoDaoTao("Thu_tu_trinh_do_dao_tao").ToString() <> "" Then
                objTrinhDoDaoTao.Thu_tu_trinh_do_dao_tao = drTrinhDoDaoTao("Thu_tu_trinh_do_dao_tao").ToString()
            End If
            Return objTrinhDoDaoTao
        Catch ex As Exception

            Throw ex
        End Try
    End Function
End Class
