Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Passwordstate

    Friend Class Database

        ' Runs one statement against the site's database, @p0, @p1 ... standing for Values in their order, and returns the
        ' first column of its first row (Nothing when it has none).
        Friend Shared Function Execute(ByVal Sql As String, ByVal ParamArray Values() As Object) As Object

            Using Connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString),
                  Command As New SqliteCommand(Sql, Connection)
                For I As Integer = 0 To Values.Length - 1
                    Command.Parameters.AddWithValue("@p" & I, Values(I))
                Next
                Connection.Open()
                Return Command.ExecuteScalar()
            End Using

        End Function

    End Class

End Namespace
