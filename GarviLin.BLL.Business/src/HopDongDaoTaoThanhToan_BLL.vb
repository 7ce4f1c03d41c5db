' Passes HopDongDaoTaoThanhToan records between callers and HopDongDaoTaoThanhToan_DAL: listing by
' ID_hd, listing by ID_tt, and insert, update and delete, each returning whatever the DAL call
' returns. Every public method creates its own DAL object for that one call and shares no state
' with the others, so the methods can be called in any order. Converting maps one DataRow onto the
' entity and skips the assignment for guarded columns whose text form is empty.
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Collections
Imports GarviLin.Entity
Imports GarviLin.DAL

Public Class HopDongDaoTaoThanhToan_BLL
    Private arrHopDongDaoTaoThanhToan As ArrayList
#Region "Constructor"
    ''' <summary>
    ''' Does no loading, unlike HopDongDaoTao_BLL, which fills its list in the constructor, so an
    ''' instance is ready for the per-call DAL methods at once.
    ''' </summary>
    Public Sub New()
        Try

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Load"
    ''' <summary>
    ''' Returns the rows for ID_hd as the DAL gives them, with no conversion to entities; any DAL
    ''' exception is rethrown to the caller.
    ''' </summary>
    Public Function Load_HopDongDaoTaoThanhToan_List(ByVal ID_hd As Integer) As DataTable
        Try
            Dim HopDongDaoTaoThanhToan_DAL As New DAL.DBManager.HopDongDaoTaoThanhToan_DAL()
            Return HopDongDaoTaoThanhToan_DAL.Load_HopDongDaoTaoThanhToan_List(ID_hd)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Keyed by ID_tt rather than ID_hd; the DAL's table is passed through untouched.
    ''' </summary>
    Public Function Load_HopDongDaoTaoThanhToanChungTu_List(ByVal ID_tt As Integer) As DataTable
        Try
            Dim HopDongDaoTaoThanhToan_DAL As New DAL.DBManager.HopDongDaoTaoThanhToan_DAL()
            Return HopDongDaoTaoThanhToan_DAL.Load_HopDongDaoTaoThanhToanChungTu_List(ID_tt)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Insert"
    ''' <summary>
    ''' The integer result comes straight from the DAL insert, which decides what it counts or
    ''' identifies.
    ''' </summary>
    Public Function Insert_HopDongDaoTaoThanhToan(ByVal objHopDongDaoTaoThanhToan As Entity.Entity.HopDongDaoTaoThanhToan) As Integer
        Try
            Dim HopDongDaoTaoThanhToan_DAL As New DAL.DBManager.HopDongDaoTaoThanhToan_DAL()
            Return HopDongDaoTaoThanhToan_DAL.Insert_HopDongDaoTaoThanhToan(objHopDongDaoTaoThanhToan)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Update"
    ''' <summary>
    ''' ID_tt selects the row separately from any ID_tt held in the entity; both go to the DAL
    ''' unchanged.
    ''' </summary>
    Public Function Update_HopDongDaoTaoThanhToan(ByVal objHopDongDaoTaoThanhToan As Entity.Entity.HopDongDaoTaoThanhToan, ByVal ID_tt As Integer) As Integer
        Try
            Dim HopDongDaoTaoThanhToan_DAL As New DAL.DBManager.HopDongDaoTaoThanhToan_DAL()
            Return HopDongDaoTaoThanhToan_DAL.Update_HopDongDaoTaoThanhToan(objHopDongDaoTaoThanhToan, ID_tt)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Delete"
    ''' <summary>
    ''' Deletes by ID_tt and returns the DAL's integer result.
    ''' </summary>
    Public Function Delete_HopDongDaoTaoThanhToan(ByVal ID_tt As Integer) As Integer
        Try
            Dim HopDongDaoTaoThanhToan_DAL As New DAL.DBManager.HopDongDaoTaoThanhToan_DAL()
            Return HopDongDaoTaoThanhToan_DAL.Delete_HopDongDaoTaoThanhToan(ID_tt)
        Catch ex As Exception
            Throw ex
        End Try

    End Function
#End Region

#Region "Converting"
    ''' <summary>
    ''' Builds an entity from one row. DBNull.ToString() gives an empty string, so the guarded
    ''' columns (IDs, dates, So_tien) keep the entity's default value when null, while the unguarded
    ''' text columns receive an empty string. Guarded values are assigned as text and reach each
    ''' property through Visual Basic's implicit conversion, so date text is parsed with the current
    ''' culture.
    ''' </summary>
    Private Function Converting(ByVal drHopDongDaoTaoThanhToan As DataRow) As Entity.Entity.HopDongDaoTaoThanhToan
        Try
                    Dim objHopDongDaoTaoThanhToan As New Entity.Entity.HopDongDaoTaoThanhToan
                    If drHopDongDaoTaoThanhToan("ID_tt").ToString() <> "" Then objHopDongDaoTaoThanhToan.ID_tt = drHopDongDaoTaoThanhToan("ID_tt").ToString()
                    If drHopDongDaoTaoThanhToan("ID_hd").ToString() <> "" Then objHopDongDaoTaoThanhToan.ID_hd = drHopDongDaoTaoThanhToan("ID_hd").ToString()
                    objHopDongDaoTaoThanhToan.So_chung_tu = drHopDongDaoTaoThanhToan("So_chung_tu").ToString()
                    If drHopDongDaoTaoThanhToan("Ngay_chung_tu").ToString() <> "" Then objHopDongDaoTaoThanhToan.Ngay_chung_tu = drHopDongDaoTaoThanhToan("Ngay_chung_tu").ToString()
                    objHopDongDaoTaoThanhToan.Nguoi_nop = drHopDongDaoTaoThanhToan("Nguoi_nop").ToString()
                    objHopDongDaoTaoThanhToan.Dia_chi = drHopDongDaoTaoThanhToan("Dia_chi").ToString()
                    objHopDongDaoTaoThanhToan.Noi_dung = drHopDongDaoTaoThanhToan("Noi_dung").ToString()
                    If drHopDongDaoTaoThanhToan("So_tien").ToString() <> "" Then objHopDongDaoTaoThanhToan.So_tien = drHopDongDaoTaoThanhToan("So_tien").ToString()
                    objHopDongDaoTaoThanhToan.Thu = drHopDongDaoTaoThanhToan("Thu").ToString()
                    objHopDongDaoTaoThanhToan.Chi = drHopDongDaoTaoThanhToan("Chi").ToString()
                    objHopDongDaoTaoThanhToan.Ghi_chu = drHopDongDaoTaoThanhToan("Ghi_chu").ToString()
                    objHopDongDaoTaoThanhToan.CreateUserName = drHopDongDaoTaoThanhToan("CreateUserName").ToString()
                    objHopDongDaoTaoThanhToan.ModifyUserName = drHopDongDaoTaoThanhToan("ModifyUserName").ToString()
                    If drHopDongDaoTaoThanhToan("CreateDate").ToString() <> "" Then objHopDongDaoTaoThanhToan.CreateDate = drHopDongDaoTaoThanhToan("CreateDate").ToString()
                    If drHopDongDaoTaoThanhToan("ModifyDate").ToString() <> "" Then objHopDongDaoTaoThanhToan.ModifyDate = drHopDongDaoTaoThanhToan("ModifyDate").ToString()
                    Return objHopDongDaoTaoThanhToan
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
