Namespace Passwordstate

    Public Class User

        Public Shared Sub UpdateLastLoginDate(ByVal UserID As String)

            ' This uses the server's local time, and an unknown UserID updates no row.
            Database.Execute("UPDATE Users SET LastLoginDate = @p0 WHERE UserID = @p1", DateTime.Now, UserID)

        End Sub

    End Class

End Namespace
