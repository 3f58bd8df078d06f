Imports System.Configuration
Imports Mono.Data.Sqlite

Namespace Passwordstate

    Public Class Audit

        ' Adds an audit row for the session's user; ID1 and ID2 are the ids of the records it concerns (0 for none).
        Public Shared Sub AddAuditing(ByVal Activity As String, ByVal Description As String, ByVal ID1 As Integer, ByVal ID2 As Integer)

            Using Connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString),
                  Command As New SqliteCommand("INSERT INTO Auditing (AuditDate, UserID, Activity, Description, ID1, ID2) VALUES (@AuditDate, @UserID, @Activity, @Description, @ID1, @ID2)", Connection)
                Command.Parameters.AddWithValue("@AuditDate", DateTime.Now)
                Command.Parameters.AddWithValue("@UserID", HttpContext.Current.Session("UserID"))
                Command.Parameters.AddWithValue("@Activity", Activity)
                Command.Parameters.AddWithValue("@Description", Description)
                Command.Parameters.AddWithValue("@ID1", ID1)
                Command.Parameters.AddWithValue("@ID2", ID2)
                Connection.Open()
                Command.ExecuteNonQuery()
            End Using

        End Sub

    End Class

End Namespace
