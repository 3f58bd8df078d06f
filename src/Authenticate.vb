Imports System.Configuration
Imports System.Net.Configuration
Imports System.Net.Mail

Namespace Passwordstate

    Public Class Authenticate

        Public Shared Sub UpdateScramblePadPin(ByVal Pin As String, ByVal UserID As String)

            Database.Execute("UPDATE Users SET ScramblePadPin = @p0 WHERE UserID = @p1", Pin, UserID)

        End Sub

        ' True when Pin is the stored pin of the session's user; a user with no pin never matches. A failure adds one to
        ' the session's LoginFailureCount when CountFailure is set.
        Public Shared Function ValidateScramblePadPin(ByVal Pin As String, ByVal CountFailure As Boolean) As Boolean

            Dim Session As SessionState.HttpSessionState = HttpContext.Current.Session
            Dim StoredPin As String = If(TryCast(Database.Execute("SELECT ScramblePadPin FROM Users WHERE UserID = @p0", Session("UserID")), String), "")
            Dim Valid As Boolean = StoredPin <> "" AndAlso Pin = StoredPin

            If Not Valid AndAlso CountFailure Then _
                Session("LoginFailureCount") = Session("LoginFailureCount") + 1

            Return Valid

        End Function

        ' Audits the failed attempt and e-mails an alert to the user, by the delivery that web.config sets.
        Public Shared Sub SendFailedLoginAttemptAlert(ByVal UserID As String, ByVal AuthType As String)

            Dim Description As String = "Failed '" & AuthType & "' login attempt for UserID '" & UserID & "' from the IP Address '" & Common.GetIPAddress() & "'."
            Audit.AddAuditing("Login Attempt Failed", Description, 0, 0)

            Dim EmailAddress As String = If(TryCast(Database.Execute("SELECT EmailAddress FROM Users WHERE UserID = @p0", UserID), String), "")
            If EmailAddress = "" Then Return

            ' Mono's SmtpClient reads the sender from web.config but not the delivery, which is set here from the same settings.
            Dim Settings As SmtpSection = ConfigurationManager.GetSection("system.net/mailSettings/smtp")
            Using Message As New MailMessage(), Client As New SmtpClient()
                Client.DeliveryMethod = Settings.DeliveryMethod
                Client.PickupDirectoryLocation = Settings.SpecifiedPickupDirectory.PickupDirectoryLocation
                Message.To.Add(EmailAddress)
                Message.Subject = "Failed login attempt"
                Message.Body = Description
                Client.Send(Message)
            End Using

        End Sub

    End Class

End Namespace
