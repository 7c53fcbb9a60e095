Imports System.Configuration
Imports System.Data.Common

Namespace Passwordstate

    ''' <summary>
    ''' Reaches the database of web.config's connection string "Database" through its provider's factory,
    ''' so that SqlClient and Mono.Data.Sqlite both serve. Values are passed as the parameters @P0, @P1, ...
    ''' </summary>
    Friend Module Database

        ''' <summary>
        ''' Table.Load reads every row before the Using block ends, so the returned table still
        ''' holds its data after the reader, the command and the connection are disposed, in that
        ''' order.
        ''' </summary>
        Function Query(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
            Dim Table As New DataTable()
            Using Connection As DbConnection = OpenConnection(), Command As DbCommand = NewCommand(Connection, Sql, Values), Reader As DbDataReader = Command.ExecuteReader()
                Table.Load(Reader)
            End Using
            Return Table
        End Function

        ''' <summary>
        ''' Gives no result and ignores how many rows the statement touched.
        ''' </summary>
        Sub Execute(ByVal Sql As String, ByVal ParamArray Values() As Object)
            Using Connection As DbConnection = OpenConnection(), Command As DbCommand = NewCommand(Connection, Sql, Values)
                Command.ExecuteNonQuery()
            End Using
        End Sub

        ''' <summary>
        ''' Each call opens a fresh connection. The caller owns it and must dispose it, as Query and
        ''' Execute do through their Using blocks.
        ''' </summary>
        Private Function OpenConnection() As DbConnection
            Dim Settings As ConnectionStringSettings = ConfigurationManager.ConnectionStrings("Database")
            Dim Connection As DbConnection = DbProviderFactories.GetFactory(Settings.ProviderName).CreateConnection()
            Connection.ConnectionString = Settings.ConnectionString
            Connection.Open()
            Return Connection
        End Function

        Private Function NewCommand(ByVal Connection As DbConnection, ByVal Sql As String, ByVal Values() As Object) As DbCommand
            Dim Command As DbCommand = Connection.CreateCommand()
            Command.CommandText = Sql
            For i As Integer = 0 To Values.Length - 1
                Dim Parameter As DbParameter = Command.CreateParameter()
                Parameter.ParameterName = "@P" & i
                ' A Nothing value is sent as DBNull.Value, which providers bind as SQL NULL.
                Parameter.Value = If(Values(i), DBNull.Value)
                Command.Parameters.Add(Parameter)
            Next
            Return Command
        End Function

    End Module

End Namespace
