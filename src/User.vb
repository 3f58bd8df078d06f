Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Passwordstate

    Public Class User

        Public Shared Sub UpdateLastLoginDate(ByVal UserID As String)

            Using Connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString),
                  Command As New SqliteCommand("UPDATE Users SET LastLoginDate = @LastLoginDate WHERE UserID = @UserID", Connection)
                Command.Parameters.AddWithValue("@LastLoginDate", DateTime.Now)
                Command.Parameters.AddWithValue("@UserID", UserID)
                Connection.Open()
                Command.ExecuteNonQuery()
            End Using

        End Sub

    End Class

End Namespace
