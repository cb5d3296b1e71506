Imports System.Data.SqlClient

''' <summary>
''' Runs a command on its own connection, with optional parameters.
''' </summary>
Public Class SQLHelper

    ''' <summary>
    ''' Builds the command before opening the connection, then returns the row count SQL Server
    ''' reports. Leaving the Using blocks disposes the command and then the connection, even when
    ''' ExecuteNonQuery throws; the exception still reaches the caller.
    ''' </summary>
    Public Shared Function ExecuteNonQuery(ByVal connectionString As String, ByVal commandType As CommandType, ByVal commandText As String, Optional ByVal commandParameters As SqlParameter() = Nothing) As Integer
        Using cn As New SqlConnection(connectionString)
            Using cmd As SqlCommand = CreateCommand(cn, commandType, commandText, commandParameters)
                cn.Open()
                Return cmd.ExecuteNonQuery()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' There is no Open call because Fill opens the closed connection itself and closes it again.
    ''' Each result set of the batch becomes one table, so INSERT ...; SELECT scope_identity()
    ''' yields a single table.
    ''' </summary>
    Public Shared Function ExecuteDataSet(ByVal connectionString As String, ByVal commandType As CommandType, ByVal commandText As String, ByVal commandParameters As SqlParameter()) As DataSet
        Dim ds As New DataSet
        Using cn As New SqlConnection(connectionString)
            Using da As New SqlDataAdapter(CreateCommand(cn, commandType, commandText, commandParameters))
                da.Fill(ds)
            End Using
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' A SqlParameter can sit in only one command's collection, so every call needs new parameter
    ''' objects. Nothing adds none.
    ''' </summary>
    Private Shared Function CreateCommand(ByVal cn As SqlConnection, ByVal commandType As CommandType, ByVal commandText As String, ByVal commandParameters As SqlParameter()) As SqlCommand
        Dim cmd As New SqlCommand(commandText, cn)
        cmd.CommandType = commandType
        If commandParameters IsNot Nothing Then cmd.Parameters.AddRange(commandParameters)
        Return cmd
    End Function
End Class
