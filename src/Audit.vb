Namespace Passwordstate

    Public Class Audit

        ' Adds an audit row for the session's user; ID1 and ID2 are the ids of the records it concerns (0 for none).
        Public Shared Sub AddAuditing(ByVal Activity As String, ByVal Description As String, ByVal ID1 As Integer, ByVal ID2 As Integer)

            Database.Execute("INSERT INTO Auditing (AuditDate, UserID, Activity, Description, ID1, ID2) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                             DateTime.Now, HttpContext.Current.Session("UserID"), Activity, Description, ID1, ID2)

        End Sub

    End Class

End Namespace
