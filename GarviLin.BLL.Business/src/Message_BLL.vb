' Forwards Message entities to Message_DAL for insert, update and delete, creating a new DAL
' object for each call and returning its integer result. Nothing is loaded and no state is kept
' between calls, so the methods can be called in any order.
Imports System.Data.SqlTypes
Imports System.Collections
Imports GarviLin.Entity
Imports GarviLin.DAL
Public Class Message_BLL
    Private arrMessage As ArrayList
#Region "Constructor"
    ''' <summary>
    ''' Empty: unlike HopDongDaoTao_BLL, construction does no database work.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region



#Region "Insert"
    Public Function Insert_Message(ByVal objMessage As Entity.Entity.Message) As Integer
        Try
            Dim Message_DAL As New DAL.DBManager.Message_DAL()
            Return Message_DAL.Insert_Message(objMessage)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Update"
    ''' <summary>
    ''' ID selects the row and is passed with the entity unchanged.
    ''' </summary>
    Public Function Update_Message(ByVal objMessage As Entity.Entity.Message, ByVal ID As Integer) As Integer
        Try
            Dim Message_DAL As New DAL.DBManager.Message_DAL()
            Return Message_DAL.Update_Message(objMessage, ID)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

#Region "Delete"
    Public Function Delete_Message(ByVal ID As Integer) As Integer
        Try
            Dim Message_DAL As New DAL.DBManager.Message_DAL()
            Return Message_DAL.Delete_Message(ID)
        Catch ex As Exception
            Throw ex
        End Try
    End Function
#End Region

End Class
