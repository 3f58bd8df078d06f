Imports Passwordstate

Public Partial Class logins_forms_scramble
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Stored in ViewState so the count survives the postbacks raised by Timer1 and Timer2. CInt of
    ''' a missing entry gives 0, so the first read before any assignment returns 0. Both timers
    ''' share this one counter, which is why each handler that starts a timer resets it to 0.
    ''' </summary>
    Public Property Counter As Integer
        Get
            Return CInt(ViewState("Counter"))
        End Get
        Set(ByVal value As Integer)
            ViewState("Counter") = value
        End Set
    End Property
    Public Shared NewPinNo As String = ""
    ''' <summary>
    ''' Holds the letters already handed out during one call to GenerateScrambleLetters. It is an
    ''' instance field, so it is empty on each new request until that method fills it.
    ''' </summary>
    Public UsedLetters As String = ""

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Everything below runs only on the first load. The letter labels are assigned here and
        ' not on postbacks, so the same letters are still there when AuthenticateScramblePadPin
        ' decodes the typed PIN.
        If Not Page.IsPostBack Then
            Session.Timeout = "1440"    ' We want Session timeout set to a high value on this page. Otherwise if user takes too long to enter details, then postback may fail
            Dim func As String = System.Environment.NewLine & Common.ReturnCSSStyling()

            If Session("BackgroundFileName") IsNot Nothing AndAlso Session("BackgroundFileName") <> "" Then
                Dim background As String = "<style type=""text/css"">body { background: url('/images/logos/" & Session("BackgroundFileName") & "') no-repeat center center fixed; -webkit-background-size: cover; -moz-background-size: cover; -o-background-size: cover; background-size: cover; }</style>"

                func += background
            End If

            litHead.Text = func

            If Session("BuildNo") = "" Then _
                Response.Redirect("/")
            If Session("InitialFormsAuthOkay") = False Then _
                Response.Redirect("/logins/forms/login.aspx")
            ' When IPAddressValid is "False", the check for another authentication page is skipped
            ' and the user stays here.
            If Session("IPAddressValid") = "False" Then
            Else
                CheckCorrectAuthenticationPage()
            End If

            ' The lockout check runs before any letters are generated, so a user at or over the
            ' limit never gets a usable pad.
            If Session("LoginFailureCount") >= Session("BruteForceAttempts") Then _
                System.Web.HttpContext.Current.Response.Redirect("/error/bruteforcelockout.aspx", True)


            GenerateScrambleLetters()

            ' A user who already has a PIN in session does not need to generate one. Hiding the
            ' button also clears the check at the top of LogonButton_Click.
            If Session("ScramblePadPin") <> "" Then
                GeneratePinNoButton.Visible = False
            End If

            ' Build HTML Title
            Page.Title = HttpUtility.HtmlEncode(Session("PageTitle"))
            DialogTitleLabel.Text = HttpUtility.HtmlEncode(Session("DialogTitle"))

            ' get Logo image path based on name retrieved from database
            If Session("DialogLogoFileName").ToString() <> "" Then
                Logo.Attributes("src") = "/images/logos/" & Session("DialogLogoFileName").ToString()
            End If

            ' Disable any buttons that may require extra permissions
            If Session("PassiveNode") = True Then
                GeneratePinNoButton.Enabled = False
                GeneratePinNoButton.OnClientClick = Nothing
                GeneratePinNoButton.CssClass = "stLink2_Disabled"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sends the user to the page for their configured authentication option and forwards the
    ''' current query string. Option "7", and any value not listed, leaves the user on this page.
    ''' </summary>
    Public Sub CheckCorrectAuthenticationPage()

        Select Case CStr(Session("AuthenticateUsingOption"))
            Case "5"
                Response.Redirect("/logins/forms/google.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "6"
                Response.Redirect("/logins/forms/securid.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "7"
            Case "10"
                Response.Redirect("/logins/forms/temppincode.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "12"
                Response.Redirect("/logins/forms/authanvil.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "14"
                Response.Redirect("/logins/forms/duo.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "16"
                Response.Redirect("/logins/forms/safenet.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "18"
                Response.Redirect("/logins/otp.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "19"
                Response.Redirect("/default.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "21"
                Response.Redirect("/logins/radius.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
            Case "23"
                Response.Redirect("/logins/yubikey.aspx?" + HttpContext.Current.Request.QueryString.ToString(), True)
        End Select

    End Sub

    ''' <summary>
    ''' Assigns ten distinct values to Letter0 through Letter9. A label's position is the digit it
    ''' stands for, so Letter3 encodes 3.
    ''' </summary>
    Public Sub GenerateScrambleLetters()

        ' Must be cleared first, or values from an earlier call would still count as used and be
        ' excluded.
        UsedLetters = ""

        Letter0.Text = GenerateUniqueLetter()
        Letter1.Text = GenerateUniqueLetter()
        Letter2.Text = GenerateUniqueLetter()
        Letter3.Text = GenerateUniqueLetter()
        Letter4.Text = GenerateUniqueLetter()
        Letter5.Text = GenerateUniqueLetter()
        Letter6.Text = GenerateUniqueLetter()
        Letter7.Text = GenerateUniqueLetter()
        Letter8.Text = GenerateUniqueLetter()
        Letter9.Text = GenerateUniqueLetter()

    End Sub

    ''' <summary>
    ''' Draws from the generator again and again until the result is not already in UsedLetters,
    ''' then records it. This only ends if the generator can produce at least ten distinct values
    ''' across the ten calls.
    ''' </summary>
    Public Function GenerateUniqueLetter() As String

        Dim RandomLetter As String = ""
        Dim FoundUniqueLetter As Boolean = False

        While (Not FoundUniqueLetter)

            RandomLetter = RandomPassword.Generate(True, False, 1, 1, False, True, False, False, False, False, "", False, "", 0, 0, "P", "D", 0, "", False, "")

            If (UsedLetters.Contains(RandomLetter)) Then
                FoundUniqueLetter = False
            Else
                FoundUniqueLetter = True
                UsedLetters = UsedLetters + RandomLetter
            End If

        End While

        Return RandomLetter

    End Function

    Protected Sub GeneratePinNoButton_Click(sender As Object, e As System.EventArgs) Handles GeneratePinNoButton.Click

        ' Both timers are stopped before Counter is reset, so a tick from the error-message timer
        ' cannot run the shared count past its stop value.
        Timer1.Enabled = False
        Timer2.Enabled = False

        Dim GeneratedPinNo As String = RandomPassword.Generate(True, False, Session("ScramblePadMinPinLength"), Session("ScramblePadMinPinLength"), False, False, True, False, False, False, "", False, "", 0, 0, "P", "D", 0, "", False, "")
        StatusLabel.ForeColor = Drawing.Color.ForestGreen
        StatusLabel.Text = "Your new Pin number is : " & GeneratedPinNo & " (hiding in 30 seconds)"
        StatusLabel.Visible = True

        Counter = 0

        ' The new PIN is saved for the user before it is put in session. The session copy is what
        ' Timer1_Tick shows during the countdown.
        Authenticate.UpdateScramblePadPin(GeneratedPinNo, Session("UserID"))

        ' Hiding the button is what lets LogonButton_Click go ahead, because it checks that
        ' button's visibility.
        GeneratePinNoButton.Visible = False

        Session("ScramblePadPin") = GeneratedPinNo
        Counter = 0
        Timer1.Enabled = True

    End Sub

    Protected Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        ' The PIN is shown with a countdown of 30 minus the tick count. After 10 ticks it reads
        ' "hiding in 20". On the 30th tick the message is cleared and the timer stops.
        Counter = Counter + 1
        StatusLabel.ForeColor = Drawing.Color.ForestGreen
        StatusLabel.Text = "Your new Pin number is : " & CStr(Session("ScramblePadPin")) & " (hiding in " & 30 - Counter & " seconds)"

        If Counter = 30 Then
            StatusLabel.Text = ""
            Timer1.Enabled = False
            GeneratePinNoButton.Visible = False
            PinNo.Focus()
        End If

    End Sub

    Protected Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        Counter = Counter + 1
        ' Clears the failure message after the fifth tick and stops the timer. This uses the same
        ' Counter that Timer1 uses.
        If Counter = 5 Then
            StatusLabel.Text = ""
            Timer2.Enabled = False
        End If

    End Sub

    Protected Sub LogonButton_Click(sender As Object, e As EventArgs) Handles LogonButton.Click

        Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)

        litHead.Text = System.Environment.NewLine & Common.ReturnCSSStyling()

        ' A visible generate button means the user has no PIN in session yet, so there is nothing
        ' to log in with.
        If GeneratePinNoButton.Visible = True Then
            RadAjaxManager1.Alert("You must first generate a Pin Number before you can login.")
            Return
        End If

        If PinNo.Text = "" Then
            RadAjaxManager1.Alert("You must first enter a ScramblePad Pin before executing.")
            Return
        End If

        Timer1.Enabled = False
        Timer2.Enabled = False

        AuthenticateScramblePadPin()

    End Sub

    ''' <summary>
    ''' Turns the typed letters back into digits by position. Each character, made uppercase, is
    ''' compared with the ten labels, and the index of the matching label is added to TempPin. If
    ''' Letter3 shows "K" and Letter7 shows "Q", typing "kq" gives "37". A character that matches no
    ''' label adds nothing. Because the labels are distinct, a character adds at most one digit.
    ''' </summary>
    Public Sub AuthenticateScramblePadPin()

        Dim TempPin As String = ""
        Dim LoginPin As String = PinNo.Text

        Dim I As Integer = 0
        Dim Digit As Integer = 0
        Dim Letter(9) As String
        Dim TempLetter As String = ""

        Letter(0) = Letter0.Text
        Letter(1) = Letter1.Text
        Letter(2) = Letter2.Text
        Letter(3) = Letter3.Text
        Letter(4) = Letter4.Text
        Letter(5) = Letter5.Text
        Letter(6) = Letter6.Text
        Letter(7) = Letter7.Text
        Letter(8) = Letter8.Text
        Letter(9) = Letter9.Text

        For I = 0 To PinNo.Text.Length - 1

            TempLetter = Microsoft.VisualBasic.Mid(UCase(LoginPin), I + 1, 1)

            For Digit = 0 To 9

                If TempLetter = Letter(Digit) Then _
                    TempPin = TempPin & Digit.ToString()

            Next

        Next

        ' On success the failure count is set back to 0. The session PIN is cleared so that a
        ' later visit shows the generate button again.
        If Authenticate.ValidateScramblePadPin(TempPin, True) Then
            Session("Authenticated") = "True"
            Session("LoginFailureCount") = 0
            Session("ScramblePadPin") = ""

            Audit.AddAuditing("Login Attempt Succeeded", "Successful 'ScramblePad' login for UserID '" & Session("UserID") & "' from the IP Address '" & Common.GetIPAddress() & "'.", 0, 0)

            Passwordstate.User.UpdateLastLoginDate(Session("UserID"))

            ' With no query string the user goes to the site root. Otherwise the query string is
            ' passed on to default.aspx.
            If Request.QueryString.ToString = "" Then _
                Response.Redirect("/")

            Response.Redirect("/default.aspx?" & Request.QueryString.ToString())
        Else
            Session("Authenticated") = ""
            Authenticate.SendFailedLoginAttemptAlert(Session("UserID"), "ScramblePad")

            ' Checks the failure limit again after a failed attempt, so reaching it sends the user
            ' to the lockout page instead of letting them retry.
            If Session("LoginFailureCount") >= Session("BruteForceAttempts") Then _
            System.Web.HttpContext.Current.Response.Redirect("/error/bruteforcelockout.aspx", True)

            StatusLabel.Text = "The Pin number you entered was incorrect. Please try again."
            StatusLabel.ForeColor = Drawing.Color.Red
            ' Counter is reset so that Timer2 clears the error message after five ticks from now.
            ' The letters stay the same for the retry.
            Counter = 0
            Timer2.Enabled = True
        End If

    End Sub

End Class
