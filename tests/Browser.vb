Imports System.IO
Imports System.Net
Imports System.Text.RegularExpressions

' One visitor of the site, with its own session cookie; redirects are read, not followed.
Public Class Browser

    Public Const Pad As String = "/logins/forms/scramble.aspx"

    Private ReadOnly Site As SiteFixture
    Private ReadOnly Cookies As New CookieContainer()
    Public Status As Integer
    Public Location As String
    Public Html As String = ""
    Public Address As String

    Public Sub New(ByVal Site As SiteFixture)
        Me.Site = Site
    End Sub

    Public Sub Open(ByVal Address As String, Optional ByVal Form As String = Nothing)

        Dim Request As HttpWebRequest = WebRequest.Create(Site.Url & Address)
        Request.CookieContainer = Cookies
        Request.AllowAutoRedirect = False
        If Form IsNot Nothing Then
            Request.Method = "POST"
            Request.ContentType = "application/x-www-form-urlencoded"
            Using Writer As New StreamWriter(Request.GetRequestStream())
                Writer.Write(Form)
            End Using
        End If

        Dim Response As HttpWebResponse
        Try
            Response = Request.GetResponse()
        Catch Failure As WebException When Failure.Response IsNot Nothing
            Response = Failure.Response
        End Try
        Using Response
            Status = Response.StatusCode
            Location = Response.Headers("Location")
            Html = New StreamReader(Response.GetResponseStream()).ReadToEnd()
        End Using
        Me.Address = Address

    End Sub

    ' Signs in through the sign-in step and opens the pad.
    Public Sub SignIn(ByVal UserID As String, Optional ByVal Query As String = "")

        Open("/logins/forms/login.aspx", "UserName=" & UserID)
        Open(Pad & Query)

    End Sub

    ' Posts the page's form back, as the browser does when the control Target raises a postback.
    Public Sub PostBack(ByVal Target As String, Optional ByVal PinNo As String = "")

        Dim Form As String = "__EVENTTARGET=" & Target & "&__EVENTARGUMENT=&PinNo=" & Uri.EscapeDataString(PinNo)
        For Each Hidden As Match In Regex.Matches(Html, "name=""(__VIEWSTATE\w*|__EVENTVALIDATION)"" id=""\w+"" value=""([^""]*)""")
            Form &= "&" & Hidden.Groups(1).Value & "=" & Uri.EscapeDataString(Hidden.Groups(2).Value)
        Next
        Open(Address, Form)

    End Sub

    ' The pad's letters, in the order of the digits 0 to 9.
    Public Function Letters() As String

        Return String.Concat(Enumerable.Range(0, 10).Select(Function(Digit) Regex.Match(Html, "id=""Letter" & Digit & """[^>]*>([^<]*)<").Groups(1).Value))

    End Function

    ' The letters that stand for the digits of Pin, typed in lower case.
    Public Function Typed(ByVal Pin As String) As String

        Return String.Concat(Pin.Select(Function(Digit) Letters()(Val(Digit)))).ToLower()

    End Function

    Public Function StatusText() As String

        Return Regex.Match(Html, "id=""StatusLabel""[^>]*>([^<]*)<").Groups(1).Value

    End Function

    Public Function Alert() As String

        Return Regex.Match(Html, "alert\(""([^""]*)""\)").Groups(1).Value

    End Function

End Class
