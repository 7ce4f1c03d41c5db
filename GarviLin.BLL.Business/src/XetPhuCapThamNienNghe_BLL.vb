' Forwards reads, writes and an existence check for XetPhuCapThamNienNghe records to
' XetPhuCapThamNienNghe_DAL. Each call makes a new DAL object and returns its result directly, so
' nothing is cached or shared between calls. These methods do not read the inherited
' XetPhuCapThamNienNghe members; the entity to save comes in as an argument. The two list queries
' differ in what they take: one filters only by ID_phong_ban_list, and the other also takes
' ID_chuc_danh.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity.Entity

Public Class XetPhuCapThamNienNghe_BLL
    Inherits XetPhuCapThamNienNghe

    Public Function Load_XetPhuCapThamNienNghe(ByVal ID_xet_phu_cap_tham_nien_nghe As Integer) As DataTable
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Load_XetPhuCapThamNienNghe(ID_xet_phu_cap_tham_nien_nghe)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Only the ID_phong_ban_list string is passed, and its format is whatever the DAL expects.
    ''' </summary>
    Public Function Load_DanhSachDaXetPhuCapThamNienNghe_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Load_DanhSachDaXetPhuCapThamNienNghe_List(ID_phong_ban_list)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Takes the same ID_phong_ban_list string as above plus ID_chuc_danh, and both are passed
    ''' through untouched.
    ''' </summary>
    Public Function Load_DanhSachXetPhuCapThamNienNghe_List(ByVal ID_phong_ban_list As String, ByVal ID_chuc_danh As Integer) As DataTable
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Load_DanhSachXetPhuCapThamNienNghe_List(ID_phong_ban_list, ID_chuc_danh)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_XetPhuCapThamNienNghe(ByVal objXetPhuCapThamNienNghe As XetPhuCapThamNienNghe) As Integer
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Insert_XetPhuCapThamNienNghe(objXetPhuCapThamNienNghe)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_XetPhuCapThamNienNghe(ByVal objXetPhuCapThamNienNghe As XetPhuCapThamNienNghe) As Integer
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Update_XetPhuCapThamNienNghe(objXetPhuCapThamNienNghe)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Delete_XetPhuCapThamNienNghe(ByVal ID_xet_phu_cap_tham_nien_nghe As Integer) As Integer
        Try
            Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
            Return objXetPhuCapThamNienNghe_DAL.Delete_XetPhuCapThamNienNghe(ID_xet_phu_cap_tham_nien_nghe)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' All five values go to the DAL in one call. There is no Try block, so a DAL error reaches the
    ''' caller directly, just as it does in the methods that rethrow.
    ''' </summary>
    Public Function CheckExist_hrXetPhuCapThamNienNghe(ByVal ID_can_bo As Integer, ByVal ID_chuc_danh As Integer, ByVal Dot_xet_phu_cap_tham_nien_nghe As Integer, ByVal Thang_xet_phu_cap_tham_nien_nghe As Integer, ByVal Nam_xet_phu_cap_tham_nien_nghe As Integer) As Boolean
        Dim objXetPhuCapThamNienNghe_DAL As New XetPhuCapThamNienNghe_DAL
        Return objXetPhuCapThamNienNghe_DAL.CheckExist_XetPhuCapThamNienNghe(ID_can_bo, ID_chuc_danh, Dot_xet_phu_cap_tham_nien_nghe, Thang_xet_phu_cap_tham_nien_nghe, Nam_xet_phu_cap_tham_nien_nghe)
    End Function
End Class
