' Stand-in for the forms sign-in of the larger program, the step before the ScramblePad page (see README.md). It
' stands for the sign-in service, so it checks no password: a user name that the database knows signs in, and the
' session gets the values that the ScramblePad page reads.

Imports System.Configuration
Imports System.Web.SessionState
Imports Mono.Data.Sqlite

Namespace SignIn

    Public Class LoginHandler
        Implements IHttpHandler, IRequiresSessionState

        Private Shared ReadOnly SettingNames As String() = {"BuildNo", "PageTitle", "DialogTitle", "DialogLogoFileName", "BackgroundFileName",
                                                             "BruteForceAttempts", "ScramblePadMinPinLength", "AuthenticateUsingOption", "PassiveNode"}

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal Context As HttpContext) Implements IHttpHandler.ProcessRequest

            Dim Message As String = ""

            If Context.Request.HttpMethod = "POST" Then
                Dim UserID As String = Context.Request.Form("UserName")
                Dim Pin As Object

                Using Connection As New SqliteConnection(ConfigurationManager.ConnectionStrings("Database").ConnectionString),
                      Command As New SqliteCommand("SELECT IFNULL(ScramblePadPin, '') FROM Users WHERE UserID = @UserID", Connection)
                    Command.Parameters.AddWithValue("@UserID", UserID)
                    Connection.Open()
                    Pin = Command.ExecuteScalar()
                End Using

                If Pin Is Nothing Then
                    Message = "Enter the user name of a known user."
                Else
                    Dim Session As HttpSessionState = Context.Session
                    Session.Clear()
                    For Each Name As String In SettingNames
                        Session(Name) = ConfigurationManager.AppSettings(Name)
                    Next
                    Session("IPAddressValid") = "True"
                    Session("InitialFormsAuthOkay") = True
                    Session("UserID") = UserID
                    Session("ScramblePadPin") = Pin
                    Session("LoginFailureCount") = 0

                    Dim ReturnUrl As String = Context.Request.QueryString("ReturnUrl")
                    Context.Response.Redirect(If(String.IsNullOrEmpty(ReturnUrl), "/logins/forms/scramble.aspx", ReturnUrl), False)
                    Return
                End If
            End If

            Context.Response.ContentType = "text/html"
            Context.Response.Write("<!DOCTYPE html><html><head><title>Sign in</title></head><body><form method=""post"">" &
                                   "<p>" & HttpUtility.HtmlEncode(Message) & "</p>" &
                                   "<label>User name <input type=""text"" name=""UserName"" /></label> <input type=""submit"" value=""Sign in"" />" &
                                   "</form></body></html>")

        End Sub

    End Class

End Namespace
