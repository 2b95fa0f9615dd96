' Stand-in for the framework's data layer: runs parameterized SQL against the SQLite database
' that ConnectionString names, through Mono.Data.Sqlite. Values are bound as @p0, @p1, ...
Imports Mono.Data.Sqlite

Namespace MicroFour.StrataFrame.Data

    Public NotInheritable Class DataLayer

        Private Sub New()
        End Sub

        ''' <summary>The connection string of the database that every query runs against.</summary>
        Public Shared Property ConnectionString As String

        Public Shared Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable()
            Using connection As New SqliteConnection(ConnectionString)
                Using adapter As New SqliteDataAdapter(CreateCommand(connection, sql, values))
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Shared Function ExecuteScalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using connection As New SqliteConnection(ConnectionString)
                connection.Open()
                Return CreateCommand(connection, sql, values).ExecuteScalar()
            End Using
        End Function

        Private Shared Function CreateCommand(ByVal connection As SqliteConnection, ByVal sql As String, ByVal values() As Object) As SqliteCommand
            Dim command As SqliteCommand = connection.CreateCommand()
            command.CommandText = sql
            For index As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & index, values(index))
            Next
            Return command
        End Function

    End Class

End Namespace
