' Stand-in for the home page of the larger program (see README.md), where a successful logon lands: it says whether the
' session is authenticated, and for which user.

Imports System.Web.SessionState

Namespace SignIn

    Public Class HomeHandler
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal Context As HttpContext) Implements IHttpHandler.ProcessRequest

            Dim Status As String = "The session is not authenticated."
            If Context.Session("Authenticated") = "True" Then _
                Status = "The session is authenticated for UserID '" & HttpUtility.HtmlEncode(Context.Session("UserID")) & "'."

            Context.Response.ContentType = "text/html"
            Context.Response.Write("<!DOCTYPE html><html><head><title>Home</title></head><body>" &
                                   "<p>" & Status & "</p><p><a href=""/logins/forms/login.aspx"">Sign in</a></p></body></html>")

        End Sub

    End Class

End Namespace
