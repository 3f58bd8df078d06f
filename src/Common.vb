Imports System.Configuration

Namespace Passwordstate

    Public Class Common

        ' The style block for the page head: the colours of the login page's body and of its dialog's title bar, from web.config.
        Public Shared Function ReturnCSSStyling() As String

            Return "<style type=""text/css"">" &
                ".LoginBaseColor { background-color: " & ConfigurationManager.AppSettings("LoginBaseColor") & "; } " &
                ".LoginDialogTitleBaseColor { background-color: " & ConfigurationManager.AppSettings("LoginDialogTitleBaseColor") & "; color: white; }" &
                "</style>"

        End Function

        ' Sends the browser to the sign-in page when the session no longer holds a signed-in user; signing in returns to Path.
        Public Shared Sub QuerySessionStatus(ByVal Path As String)

            If HttpContext.Current.Session("UserID") = "" Then _
                HttpContext.Current.Response.Redirect("/logins/forms/login.aspx?ReturnUrl=" & HttpUtility.UrlEncode(Path), True)

        End Sub

        Public Shared Function GetIPAddress() As String

            Return HttpContext.Current.Request.UserHostAddress

        End Function

    End Class

End Namespace
