Imports System.Text.RegularExpressions
Imports Xunit

' Each job of the page, through the site as the start command serves it.
Public Class ScramblePadTests
    Implements IClassFixture(Of SiteFixture)

    ''' <summary>
    ''' One site is shared by every test of the class, and each test adds its own new users, so no
    ''' test reads another test's rows.
    ''' </summary>
    Private ReadOnly Site As SiteFixture

    Public Sub New(ByVal Site As SiteFixture)
        Me.Site = Site
    End Sub

    ''' <summary>
    ''' Each Browser has its own cookie container and so its own session. After this call, its page
    ''' is the pad.
    ''' </summary>
    Private Function SignedIn(ByVal UserID As String, Optional ByVal Query As String = "") As Browser
        Dim Visitor As New Browser(Site)
        Visitor.SignIn(UserID, Query)
        Return Visitor
    End Function

    <Fact>
    Public Sub OpeningThePadShowsTenDifferentLettersAndTheGenerateLinkOnlyToAUserWithNoPin()

        ' A user with no pin and no e-mail address.
        Dim NoPin As Browser = SignedIn(Site.AddUser(Nothing, Nothing))
        Assert.Matches("^[A-Z]{10}$", NoPin.Letters())
        ' Ten distinct letters map each digit to exactly one letter, so the typed letters decode
        ' to only one pin.
        Assert.Equal(10, NoPin.Letters().Distinct().Count())
        Assert.Contains("id=""GeneratePinNoButton""", NoPin.Html)

        Dim WithPin As Browser = SignedIn(Site.AddUser("2468", Nothing))
        Assert.Matches("^[A-Z]{10}$", WithPin.Letters())
        Assert.DoesNotContain("id=""GeneratePinNoButton""", WithPin.Html)

        ' Many visitors open their pads at the same time, and each pad still has ten different letters.
        Dim Visitors As Browser() = Enumerable.Range(1, 20).Select(Function(Visitor) SignedIn(Site.AddUser("2468", Nothing))).ToArray()
        Dim Pads As New Concurrent.ConcurrentBag(Of String)
        ' Lifts HttpWebRequest's per-host connection limit so the twenty visitors are not queued
        ' behind fewer connections.
        Net.ServicePointManager.DefaultConnectionLimit = Visitors.Length
        Parallel.ForEach(Visitors, New ParallelOptions With {.MaxDegreeOfParallelism = Visitors.Length},
                         Sub(Visitor)
                             ' 20 visitors times 200 loads gives 4000 pads, each checked below.
                             For Load As Integer = 1 To 200
                                 ' Under this load the Mono FastCGI host now and then closes a response right after
                                 ' its headers (nginx logs "upstream prematurely closed"); such a cut page is loaded again.
                                 Do
                                     Visitor.Open(Browser.Pad)
                                 Loop Until Visitor.Html.Contains("</html>")
                                 Pads.Add(Visitor.Letters())
                             Next
                         End Sub)
        Assert.All(Pads, Sub(Letters) Assert.Equal(10, Letters.Distinct().Count()))

    End Sub

    <Fact>
    Public Sub OpeningThePadWithNoSessionRedirectsHome()

        Dim Visitor As New Browser(Site)
        Visitor.Open(Browser.Pad)
        ' With no session, the pad redirects to "/" and not to the sign-in page, unlike a logon
        ' postback after the session is gone.
        Assert.Equal(302, Visitor.Status)
        Assert.Equal("/", Visitor.Location)

    End Sub

    <Fact>
    Public Sub GeneratingAPinShowsAndStoresItAndCountsDown()

        Dim UserID As String = Site.AddUser(Nothing, Nothing)
        Dim Visitor As Browser = SignedIn(UserID)
        ' The postback carries an empty PinNo and the view state of the pad opened at sign-in.
        Visitor.PostBack("GeneratePinNoButton")

        ' The pin is four digits, and the countdown starts at 30.
        Dim Shown As Match = Regex.Match(Visitor.StatusText(), "^Your new Pin number is : (\d{4}) \(hiding in 30 seconds\)$")
        Assert.True(Shown.Success, Visitor.StatusText())
        Dim Pin As String = Shown.Groups(1).Value
        ' The pin shown is the pin now stored for this user.
        Assert.Equal(Pin, Site.Query("SELECT ScramblePadPin FROM Users WHERE UserID = @p0", UserID))
        Assert.DoesNotContain("id=""GeneratePinNoButton""", Visitor.Html)

        ' Each Timer1 postback is one tick, taking the countdown from 30 to 29.
        Visitor.PostBack("Timer1")
        Assert.Equal("Your new Pin number is : " & Pin & " (hiding in 29 seconds)", Visitor.StatusText())

        ' Another user's new pin starts that user's own countdown, not this one's again.
        SignedIn(Site.AddUser(Nothing, Nothing)).PostBack("GeneratePinNoButton")
        ' The countdown belongs to this session: the other user's new pin did not reset it to 30,
        ' so it goes on to 28.
        Visitor.PostBack("Timer1")
        Assert.Equal("Your new Pin number is : " & Pin & " (hiding in 28 seconds)", Visitor.StatusText())

    End Sub

    <Fact>
    Public Sub TheNewPinHidesAtTheThirtiethTick()

        Dim Visitor As Browser = SignedIn(Site.AddUser(Nothing, Nothing))
        Visitor.PostBack("GeneratePinNoButton")
        ' 29 ticks take the countdown from 30 down to 1.
        For Tick As Integer = 1 To 29
            Visitor.PostBack("Timer1")
        Next
        Assert.EndsWith("(hiding in 1 seconds)", Visitor.StatusText())

        Visitor.PostBack("Timer1")
        ' The thirtieth tick empties the status, and Timer1 is rendered with enabled false in its
        ' client script settings.
        Assert.Equal("", Visitor.StatusText())
        Assert.Contains("""enabled"":false,""interval"":1000,""uniqueID"":""Timer1""", Visitor.Html)

    End Sub

    <Fact>
    Public Sub LogonWithTheRightLettersAuthenticatesAndRedirects()

        Dim UserID As String = Site.AddUser("2468", Nothing)
        Dim Visitor As Browser = SignedIn(UserID)
        ' Typed reads the letters from the pad opened at sign-in, which is the page whose view
        ' state this postback sends.
        Visitor.PostBack("LogonButton", Visitor.Typed("2468"))
        Assert.Equal(302, Visitor.Status)
        ' With no query on the pad, a logon goes to "/".
        Assert.Equal("/", Visitor.Location)

        ' The same cookie reaches the home stub, which reports what the logon left in the session.
        Visitor.Open("/")
        Assert.Contains("The session is authenticated for UserID '" & UserID & "'.", Visitor.Html)
        ' COUNT comes back from Mono.Data.Sqlite as a Long, so the expected value is 1L, not an
        ' Integer.
        Assert.Equal(1L, Site.Query("SELECT COUNT(*) FROM Auditing WHERE UserID = @p0 AND Activity = 'Login Attempt Succeeded'", UserID))
        Assert.Equal(1L, Site.Query("SELECT COUNT(*) FROM Users WHERE UserID = @p0 AND LastLoginDate IS NOT NULL", UserID))

        Dim WithQuery As Browser = SignedIn(Site.AddUser("2468", Nothing), "?Folder=7")
        WithQuery.PostBack("LogonButton", WithQuery.Typed("2468"))
        ' The pad's own query string is carried on to default.aspx.
        Assert.Equal("/default.aspx?Folder=7", WithQuery.Location)

    End Sub

    <Fact>
    Public Sub LogonWithWrongLettersIsAuditedMailedAndCountedToTheLockout()

        ' A new address makes MailsTo count only this test's mail, since the mail folder is shared
        ' by the whole class.
        Dim EmailAddress As String = Guid.NewGuid().ToString("N") & "@example.com"
        Dim UserID As String = Site.AddUser("2468", EmailAddress)
        Dim Visitor As Browser = SignedIn(UserID)
        Visitor.PostBack("LogonButton", Visitor.Typed("1357"))
        Assert.Equal(200, Visitor.Status)
        Assert.Equal("The Pin number you entered was incorrect. Please try again.", Visitor.StatusText())
        Assert.Equal(1L, Site.Query("SELECT COUNT(*) FROM Auditing WHERE UserID = @p0 AND Activity = 'Login Attempt Failed'", UserID))
        Assert.Equal(1, Site.MailsTo(EmailAddress))

        ' BruteForceAttempts is 3 in web.config.
        Visitor.PostBack("LogonButton", Visitor.Typed("1357"))
        Assert.Equal(200, Visitor.Status)
        ' The third wrong pin reaches the BruteForceAttempts of 3, so this postback redirects to
        ' the lockout page.
        Visitor.PostBack("LogonButton", Visitor.Typed("1357"))
        Assert.Equal("/error/bruteforcelockout.aspx", Visitor.Location)

        ' The lockout lasts: opening the pad again in the same session still redirects there.
        Visitor.Open(Browser.Pad)
        Assert.Equal("/error/bruteforcelockout.aspx", Visitor.Location)

    End Sub

    <Fact>
    Public Sub LogonAlertsWhenNoPinWasGeneratedOrNoneIsTyped()

        Dim NoPin As Browser = SignedIn(Site.AddUser(Nothing, Nothing))
        ' Any letters are refused while the user has no pin.
        NoPin.PostBack("LogonButton", "abcd")
        Assert.Equal("You must first generate a Pin Number before you can login.", NoPin.Alert())

        Dim WithPin As Browser = SignedIn(Site.AddUser("2468", Nothing))
        ' An empty pin is refused with an alert, and no logon is attempted.
        WithPin.PostBack("LogonButton", "")
        Assert.Equal("You must first enter a ScramblePad Pin before executing.", WithPin.Alert())

    End Sub

    <Fact>
    Public Sub LogonAfterTheSessionIsGoneSendsToTheSignInAndBack()

        Dim Visitor As Browser = SignedIn(Site.AddUser("2468", Nothing))
        ' The stranger has no cookie and so no session. Copying the pad's Html and Address lets it
        ' post that pad's own view state.
        Dim Stranger As New Browser(Site) With {.Html = Visitor.Html, .Address = Browser.Pad}
        Stranger.PostBack("LogonButton", Visitor.Typed("2468"))
        Assert.Equal(302, Stranger.Status)
        ' The lower-case %2f escapes are what HttpUtility.UrlEncode gives, as used in
        ' Common.QuerySessionStatus.
        Assert.Equal("/logins/forms/login.aspx?ReturnUrl=%2flogins%2fforms%2fscramble.aspx", Stranger.Location)

    End Sub

End Class
