Imports System.Configuration
Imports MySqlConnector

Namespace DBManager
    ''' <summary>
    ''' Connection helper that every *_DAL class uses. The connection string is read from the
    ''' config file of the running program (connection string "UniFees").
    ''' </summary>
    Public Class DBHelper
        Public Const ConnectionName As String = "UniFees"

        Public Shared Function ConnectionString() As String
            Dim cs As ConnectionStringSettings = ConfigurationManager.ConnectionStrings(ConnectionName)
            If cs Is Nothing Then Throw New ConfigurationErrorsException("Connection string '" & ConnectionName & "' is missing from the config file.")
            Return cs.ConnectionString
        End Function

        Public Shared Function GetConnection() As MySqlConnection
            Dim cn As New MySqlConnection(ConnectionString())
            cn.Open()
            Return cn
        End Function

        ''' <summary>A parameter for new SQL; Nothing becomes NULL.</summary>
        Public Shared Function P(ByVal name As String, ByVal value As Object) As MySqlParameter
            If value Is Nothing Then value = DBNull.Value
            Return New MySqlParameter(name, value)
        End Function

        Private Shared Function NewCommand(ByVal cn As MySqlConnection, ByVal sql As String, ByVal prms() As MySqlParameter) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, cn)
            If prms IsNot Nothing Then cmd.Parameters.AddRange(prms)
            Return cmd
        End Function

        Public Shared Function ExecuteDataTable(ByVal sql As String, ByVal ParamArray prms() As MySqlParameter) As DataTable
            Using cn As MySqlConnection = GetConnection(), cmd As MySqlCommand = NewCommand(cn, sql, prms)
                Dim dt As New DataTable
                Using da As New MySqlDataAdapter(cmd)
                    da.Fill(dt)
                End Using
                Return dt
            End Using
        End Function

        Public Shared Function ExecuteNonQuery(ByVal sql As String, ByVal ParamArray prms() As MySqlParameter) As Integer
            Using cn As MySqlConnection = GetConnection(), cmd As MySqlCommand = NewCommand(cn, sql, prms)
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Public Shared Function ExecuteScalar(ByVal sql As String, ByVal ParamArray prms() As MySqlParameter) As Object
            Using cn As MySqlConnection = GetConnection(), cmd As MySqlCommand = NewCommand(cn, sql, prms)
                Return cmd.ExecuteScalar()
            End Using
        End Function

        ''' <summary>Runs an INSERT and returns the new AUTO_INCREMENT id.</summary>
        Public Shared Function ExecuteInsert(ByVal sql As String, ByVal ParamArray prms() As MySqlParameter) As Integer
            Using cn As MySqlConnection = GetConnection(), cmd As MySqlCommand = NewCommand(cn, sql, prms)
                cmd.ExecuteNonQuery()
                Return CInt(cmd.LastInsertedId)
            End Using
        End Function
    End Class
End Namespace
