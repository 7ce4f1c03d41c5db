' Passes calls through to DanhSachDoiTuongHocPhi_DAL for per-term DoiTuongHocPhi records and two
' catalogue lists. Each method creates its own DAL instance and returns its result unchanged, so
' there is no shared state and no required call order. A record is addressed by ID_sv, Hoc_ky and
' Nam_hoc, where Hoc_ky is an Integer and Nam_hoc a String. The Nganh2 methods mirror the plain
' ones but filter by dsID_dt instead of dsID_lop.
Imports GarviLin.DAL.DBManager

Public Class DanhSachDoiTuongHocPhi_BLL
    Public Sub New()
        Try
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' The two catalogue loaders take no filter and return whatever the DAL query yields.
    ''' </summary>
    Public Function Load_DanhMucDoiTuongHocPhi_List() As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhMucDoiTuongHocPhi_List
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_DanhMucDoiTuongChinhSach_List() As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhMucDoiTuongChinhSach_List
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Takes the same Hoc_ky, Nam_hoc and dsID_lop inputs as Load_DanhSachDoiTuongHocPhi_List.
    ''' dsID_lop is one String passed through, and its format is fixed by the DAL.
    ''' </summary>
    Public Function Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_List(Hoc_ky, Nam_hoc, dsID_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Nganh2 counterpart: identical except that the third filter is dsID_dt, forwarded as it is.
    ''' </summary>
    Public Function Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_Nganh2_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_dt As String) As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhSachSinhVienChuaXacDinhDoiTuongHocPhi_Nganh2_List(Hoc_ky, Nam_hoc, dsID_dt)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_DanhSachDoiTuongHocPhi_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_lop As String) As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhSachDoiTuongHocPhi_List(Hoc_ky, Nam_hoc, dsID_lop)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function Load_DanhSachDoiTuongHocPhi_Nganh2_List(ByVal Hoc_ky As Integer, ByVal Nam_hoc As String, ByVal dsID_dt As String) As DataTable
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Load_DanhSachDoiTuongHocPhi_Nganh2_List(Hoc_ky, Nam_hoc, dsID_dt)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The source pair (Hoc_ky_old, Nam_hoc_old) comes first and the target pair second. Swapping
    ''' the pairs compiles because the types match, and the DAL then receives the terms reversed.
    ''' The Integer result is returned as it is.
    ''' </summary>
    Public Function Coppy_DanhSachDoiTuongHocPhi(ByVal Hoc_ky_old As Integer, ByVal Nam_hoc_old As String, ByVal Hoc_ky_new As Integer, ByVal Nam_hoc_new As String) As Integer
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Coppy_DanhSachDoiTuongHocPhi(Hoc_ky_old, Nam_hoc_old, Hoc_ky_new, Nam_hoc_new)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' No field of the entity is checked here. CheckExist_svDanhSachDoiTuongHocPhi, with the same
    ''' three keys, can be called first to test for an existing record.
    ''' </summary>
    Public Function Insert_DanhSachDoiTuongHocPhi(ByVal objDanhSachDoiTuongHocPhi As Entity.Entity.DanhSachDoiTuongHocPhi) As Integer
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Insert_DanhSachDoiTuongHocPhi(objDanhSachDoiTuongHocPhi)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' ID_sv, Hoc_ky and Nam_hoc are passed beside the entity rather than read from it, so the
    ''' caller must supply them even when the entity holds the same values.
    ''' </summary>
    Public Function Update_DanhSachDoiTuongHocPhi(ByVal objDanhSachDoiTuongHocPhi As Entity.Entity.DanhSachDoiTuongHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Update_DanhSachDoiTuongHocPhi(objDanhSachDoiTuongHocPhi, ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Nganh2 variant of the update, with the same argument order and the same key triple.
    ''' </summary>
    Public Function Update_DanhSachDoiTuongHocPhi_Nganh2(ByVal objDanhSachDoiTuongHocPhi As Entity.Entity.DanhSachDoiTuongHocPhi, ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Update_DanhSachDoiTuongHocPhi_Nganh2(objDanhSachDoiTuongHocPhi, ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The key triple is forwarded unchanged, and the DAL's Integer result is returned without
    ''' interpretation.
    ''' </summary>
    Public Function Delete_DanhSachDoiTuongHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Integer
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.Delete_DanhSachDoiTuongHocPhi(ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' The name here has an extra "sv", but it calls the DAL's CheckExist_DanhSachDoiTuongHocPhi
    ''' with the same three keys and returns its Boolean unchanged.
    ''' </summary>
    Public Function CheckExist_svDanhSachDoiTuongHocPhi(ByVal ID_sv As Integer, ByVal Hoc_ky As Integer, ByVal Nam_hoc As String) As Boolean
        Try
            Dim objDanhSachDoiTuongHocPhi_DAL As New DanhSachDoiTuongHocPhi_DAL
            Return objDanhSachDoiTuongHocPhi_DAL.CheckExist_DanhSachDoiTuongHocPhi(ID_sv, Hoc_ky, Nam_hoc)
        Catch ex As Exception
            Throw ex
        End Try
    End Function

End Class
