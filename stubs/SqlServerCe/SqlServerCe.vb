' Stand-in for SQL Server Compact (System.Data.SqlServerCe), whose engine runs only on Windows.
' It has only the members that the forms call and hands the SQL work to Mono's SQLite provider,
' Mono.Data.Sqlite: the .sdf file that a connection names is an SQLite database.
Imports System.Data
Imports Mono.Data.Sqlite

Namespace System.Data.SqlServerCe

    Public Class SqlCeConnection
        Friend ReadOnly Connection As SqliteConnection

        Public Sub New(connectionString As String)
            Connection = New SqliteConnection(connectionString)
        End Sub

        Public Sub Open()
            Connection.Open()
        End Sub

        Public Sub Close()
            Connection.Close()
        End Sub
    End Class

    Public Class SqlCeCommand
        Friend ReadOnly Command As SqliteCommand
        Public ReadOnly Parameters As SqlCeParameterCollection

        Public Sub New(commandText As String, connection As SqlCeConnection)
            Command = New SqliteCommand(commandText, connection.Connection)
            Parameters = New SqlCeParameterCollection(Command)
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return Command.ExecuteNonQuery()
        End Function
    End Class

    Public Class SqlCeParameterCollection
        Private ReadOnly Command As SqliteCommand

        Friend Sub New(command As SqliteCommand)
            Me.Command = command
        End Sub

        Public Sub AddWithValue(parameterName As String, value As Object)
            Command.Parameters.AddWithValue(parameterName, value)
        End Sub
    End Class

    Public Class SqlCeDataAdapter
        Public ReadOnly SelectCommand As SqlCeCommand

        Public Sub New(selectCommandText As String, connection As SqlCeConnection)
            SelectCommand = New SqlCeCommand(selectCommandText, connection)
        End Sub

        Public Function Fill(dataSet As DataSet, srcTable As String) As Integer
            Return New SqliteDataAdapter(SelectCommand.Command).Fill(dataSet, srcTable)
        End Function
    End Class

End Namespace
