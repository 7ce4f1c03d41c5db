' Passes reads, writes and an existence check through to XetNghiHuu_DAL, creating a new DAL object
' for each call and returning its result unchanged. One read selects by ID_xet_nghi_huu, while
' three list reads each take an ID_phong_ban_list string passed on as is. Insert and Update take
' the whole entity, whereas Delete takes only the ID and the existence check takes four integers.
' The class inherits the XetNghiHuu entity, yet no method reads its own inherited fields.
' Exceptions are caught and thrown again with no other handling.
Imports GarviLin.DAL.DBManager
Imports GarviLin.Entity
Public Class XetNghiHuu_BLL
    Inherits Entity.Entity.XetNghiHuu
    ''' <summary>
    ''' Keyed by ID_xet_nghi_huu, unlike Load_XetLenLuong, which is keyed by ID_can_bo.
    ''' </summary>
    Public Function Load_XetNghiHuu(ByVal ID_xet_nghi_huu As Integer) As DataTable
        Try
            Dim objXetNghiHuu As New XetNghiHuu_DAL
            Return (objXetNghiHuu.Load_XetNghiHuu(ID_xet_nghi_huu))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' The three list methods below share one shape: a department list string in, a DataTable from
    ''' the DAL method of the same name out.
    ''' </summary>
    Public Function LietKe_DanhSachCanBo_XetNghiHuu_Load_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objXetNghiHuu As New XetNghiHuu_DAL
            Return (objXetNghiHuu.LietKe_DanhSachCanBo_XetNghiHuu_Load_List(ID_phong_ban_list))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function TongHopThoiGianDongBaoHiem_Load_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objXetNghiHuu As New XetNghiHuu_DAL
            Return (objXetNghiHuu.TongHopThoiGianDongBaoHiem_Load_List(ID_phong_ban_list))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Load_XetNghiHuu_DanhSachDaXet_List(ByVal ID_phong_ban_list As String) As DataTable
        Try
            Dim objXetNghiHuu As New XetNghiHuu_DAL
            Return (objXetNghiHuu.Load_XetNghiHuu_DanhSachDaXet_List(ID_phong_ban_list))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Insert_XetNghiHuu(ByVal objXetNghiHuu As Entity.Entity.XetNghiHuu) As Integer
        Try
            Dim objXetNghiHuuDAL As New XetNghiHuu_DAL()
            Return (objXetNghiHuuDAL.Insert_XetNghiHuu(objXetNghiHuu))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    Public Function Update_XetNghiHuu(ByVal objXetNghiHuu As Entity.Entity.XetNghiHuu) As Integer
        Try
            Dim objXetNghiHuuDAL As New XetNghiHuu_DAL()
            Return (objXetNghiHuuDAL.Update_XetNghiHuu(objXetNghiHuu))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Deletes by ID alone, so the caller must already know ID_xet_nghi_huu, for example from a row
    ''' returned by Load_XetNghiHuu_DanhSachDaXet_List.
    ''' </summary>
    Public Function Delete_XetNghiHuu(ByVal ID_xet_nghi_huu As Integer) As Integer
        Try
            Dim objXetNghiHuuDAL As New XetNghiHuu_DAL()
            Return (objXetNghiHuuDAL.Delete_XetNghiHuu(ID_xet_nghi_huu))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' All four values go to the DAL in the same order, so a call with ID_can_bo 5, year 2020,
    ''' month 6 and round 1 asks whether that exact combination already exists.
    ''' </summary>
    Public Function CheckExist_hrXetNghiHuu(ByVal ID_can_bo As Integer, ByVal Nam_xet_nghi_huu As Integer, ByVal Thang_xet_nghi_huu As Integer,
                                            ByVal Dot_xet_nghi_huu As Integer) As Boolean
        Try
            Dim objXetNghiHuuDAL As New XetNghiHuu_DAL()
            Return (objXetNghiHuuDAL.CheckExist_XetNghiHuu(ID_can_bo, Nam_xet_nghi_huu, Thang_xet_nghi_huu, Dot_xet_nghi_huu))
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
