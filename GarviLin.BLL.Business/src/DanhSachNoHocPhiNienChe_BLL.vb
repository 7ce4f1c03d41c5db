' Passes calls through to DanhSachNoHocPhiNienChe_DAL. Each public method builds a new DAL
' instance, forwards its arguments and returns the result as it is, and the Catch blocks only
' rethrow. Records are addressed by ID_sv, Hoc_ky and Nam_hoc, and the list is filtered by
' dsID_lop together with that term pair.
Imports GarviLin.DAL.DBManager

Public Class DanhSachNoHocPhiNienChe_BLL
    Public Sub New()

    End Sub

    Private arrDanhSachNoHocPhiNienChe As ArrayList

    ''' <summary>
    ''' The table is returned exactly as the DAL built it, with no STT column added, so callers must
    ''' not expect the numbering that the BienLaiHoaDon_BLL loaders append.
    ''' </summary>
    Public Function Load_DanhSachNoHocPhiNienChe(ByVal dsID_lop As String, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As DataTable
        Try
            Dim objDanhSachNoHocPhiNienChe_DAL As New DanhSachNoHocPhiNienChe_DAL
            Dim dt As DataTable = objDanhSachNoHocPhiNienChe_DAL.Load_DanhSachNoHocPhiNienChe(dsID_lop, Hoc_ky, Nam_hoc)
            Return dt
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Insert_DanhSachNoHocPhiNienChe(ByVal objDanhSachNoHocPhiNienChe As Entity.Entity.DanhSachNoHocPhiNienChe) As Integer
        Try
            Dim objDanhSachNoHocPhiNienChe_DAL As New DanhSachNoHocPhiNienChe_DAL
            Return objDanhSachNoHocPhiNienChe_DAL.Insert_DanhSachNoHocPhiNienChe(objDanhSachNoHocPhiNienChe)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' As with the other updates, the key triple travels beside the entity, and the DAL's Integer
    ''' result is returned without interpretation.
    ''' </summary>
    Public Function Update_DanhSachNoHocPhiNienChe(ByVal objDanhSachNoHocPhiNienChe As Entity.Entity.DanhSachNoHocPhiNienChe, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            Dim objDanhSachNoHocPhiNienChe_DAL As New DanhSachNoHocPhiNienChe_DAL
            Return objDanhSachNoHocPhiNienChe_DAL.Update_DanhSachNoHocPhiNienChe(objDanhSachNoHocPhiNienChe, ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Delete_DanhSachNoHocPhiNienChe(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            Dim objDanhSachNoHocPhiNienChe_DAL As New DanhSachNoHocPhiNienChe_DAL
            Return objDanhSachNoHocPhiNienChe_DAL.Delete_DanhSachNoHocPhiNienChe(ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns the DAL's Boolean for the given ID_sv, Hoc_ky and Nam_hoc. Calling it before
    ''' Insert_DanhSachNoHocPhiNienChe lets a caller check for an existing record with the same
    ''' keys.
    ''' </summary>
    Public Function CheckExist_svDanhSachNoHocPhiNienChe(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
        Try
            Dim objDanhSachNoHocPhiNienChe_DAL As New DanhSachNoHocPhiNienChe_DAL
            Return objDanhSachNoHocPhiNienChe_DAL.CheckExist_DanhSachNoHocPhiNienChe(ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
