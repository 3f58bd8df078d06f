' Builds the control tree for a ScramblePad PIN login page and hands it to the page framework.
' FrameworkInitialize calls __BuildControlTree, which adds, in output order, the doctype literal,
' the server head, the body literal, the server form and the closing literal. Each container's
' builder calls one small builder per child and adds the results through IParserAccessor, so child
' order is render order. Most builders also store their control in an inherited field and report
' it to __PageInspector_SetTraceData, which does nothing unless a tracing helper type loads. The
' form holds a script manager, two disabled timers, an AJAX manager that wires five triggers to
' the controls they refresh, a masked PIN box with a logon link, ten digit and letter label pairs,
' a generate link and a status label.
Imports System.Reflection
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace ASP
    ''' <summary>
    ''' Concrete page type for the app-relative path set in the constructor. It inherits
    ''' logins_forms_scramble, which supplies the control fields (Head1, PinNo, Number0, StatusLabel
    ''' and the rest) that the builders below assign, so the base class works with the same
    ''' instances that get rendered.
    ''' </summary>
    <System.Runtime.CompilerServices.CompilerGlobalScope>
    Public Class logins_forms_scramble_aspx
        Inherits Global.logins_forms_scramble

        ''' <summary>
        ''' Shared by all instances of the page. It is False until the first constructor run has
        ''' stored the file dependency list, and later instances then reuse __fileDependencies
        ''' instead of rebuilding it.
        ''' </summary>
        Private Shared __initialized As Boolean
        ''' <summary>
        ''' Wrapped dependency list for the markup file and its code file.
        ''' GetWrappedFileDependencies produces it once, and FrameworkInitialize attaches it to
        ''' every instance. It is Nothing until the first constructor run finishes.
        ''' </summary>
        Private Shared __fileDependencies As Object
        ''' <summary>
        ''' Resolved once, when the type is first used. It is Nothing when the tracing assembly
        ''' cannot be loaded or has no public SetTraceData method, and in that case every trace call
        ''' below is skipped.
        ''' </summary>
        Private Shared __PageInspector_SetTraceDataMethod As MethodInfo = __PageInspector_LoadHelper("SetTraceData")

        ''' <summary>
        ''' Sets the page's app-relative path on each instance, fills the shared dependency list on
        ''' the first construction only, and raises the request's script timeout. The list names two
        ''' files, the .aspx markup and its .vb code file, as the files this page depends on.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Sub New()
            Me.AppRelativeVirtualPath = "~/logins/forms/scramble.aspx"
            ' The guard limits the dependency work to the first instance in the application
            ' domain. __initialized is assigned after __fileDependencies has been stored.
            If Not __initialized Then
                Dim dependencies(1) As String
                dependencies(0) = "~/logins/forms/scramble.aspx"
                dependencies(1) = "~/logins/forms/scramble.aspx.vb"
                ' Wraps the two virtual paths in the form the framework expects.
                ' AddWrappedFileDependencies in FrameworkInitialize consumes that form.
                __fileDependencies = Me.GetWrappedFileDependencies(dependencies)
                __initialized = True
            End If
            ' Server.ScriptTimeout is measured in seconds. 30,000,000 seconds divided by 86,400
            ' seconds per day is about 347 days before the runtime would abort a request to this
            ' page.
            Me.Server.ScriptTimeout = 30000000
        End Sub

        ''' <summary>
        ''' Returning False turns off automatic wiring of handlers by name, such as Page_Load. A
        ''' handler in the base class therefore runs only if it is attached explicitly, for example
        ''' with a Handles clause.
        ''' </summary>
        Protected Overrides ReadOnly Property SupportAutoEvents As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' Emits the leading blank lines, the HTML5 doctype and the opening html tag as raw text.
        ''' It is the first child added to the page, so anything inserted ahead of it in
        ''' __BuildControlTree would render before the doctype.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control2() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & vbCrLf & "<!DOCTYPE html>" & vbCrLf & vbCrLf & "<html xmlns=""http://www.w3.org/1999/xhtml"">" & vbCrLf)
            ' Reports the literal to the tracing hook. When no helper is loaded this call does
            ' nothing, so the trace calls never change the rendered output.
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 226, 68, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Looks up a public method by name on the browser tracing helper type. Type.GetType is
        ''' called with throwOnError and ignoreCase both False, so a missing assembly or type yields
        ''' Nothing instead of an exception. GetMethod also yields Nothing for an unknown name, and
        ''' callers treat Nothing as tracing being unavailable.
        ''' </summary>
        Private Shared Function __PageInspector_LoadHelper(helperName As String) As MethodInfo
            Dim helperType As Type = Type.GetType("Microsoft.WebTools.BrowserLink.Runtime.WebForms.TraceHelpers, Microsoft.WebTools.BrowserLink.Tracing, Version=16.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a", False, False)
            If helperType IsNot Nothing Then
                Return helperType.GetMethod(helperName)
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Forwards one control's trace record to the helper as a static call, with Nothing as the
        ''' target. Every caller passes a five-element array: the control, Nothing, two integers and
        ''' a Boolean. In this class the Boolean is True for each LiteralControl and False for every
        ''' other control. Invoke checks the argument count and types only at run time, so the array
        ''' shape must match the helper's parameters.
        ''' </summary>
        Private Sub __PageInspector_SetTraceData(parameters As Object())
            If __PageInspector_SetTraceDataMethod IsNot Nothing Then
                __PageInspector_SetTraceDataMethod.Invoke(Nothing, parameters)
            End If
        End Sub

        ''' <summary>
        ''' Favicon link for the head. The ~/ in Href is resolved against the application root when
        ''' the link renders, unlike the root-absolute script and logo paths in this page, which are
        ''' emitted unchanged.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control3() As HtmlLink
            Dim ctrl As New HtmlLink()
            ' HtmlLink has a typed property only for Href, so rel and type go through
            ' IAttributeAccessor and render as plain attributes on the link tag.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("rel", "shortcut icon")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "image/x-icon")
            ctrl.Href = "~/images/favicon.ico"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 330, 76, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Stylesheet link. It is added to the head before the inline style block, so for rules of
        ''' equal specificity the inline styles later in the document take precedence over this
        ''' file.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control4() As HtmlLink
            Dim ctrl As New HtmlLink()
            ctrl.Href = "~/App_Themes/stylesheet-8000.css"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("rel", "stylesheet")
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("type", "text/css")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 408, 81, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Script tags for jQuery and the site library, emitted as plain text. Their src values
        ''' start with /, so they are not rewritten and resolve from the web site root rather than
        ''' the application root. They render before the inline script held by the RadCodeBlock.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control5() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/jquery-3.4.1.min.js""></script>" & vbCrLf &
                "<script type=""text/javascript"" src=""/App_JScript/cs_library-8806.min.js""></script>" & vbCrLf &
                "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 489, 171, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Empty title element. It renders whatever Page.Title holds at render time, which is blank
        ''' unless code sets it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control6() As HtmlTitle
            Dim ctrl As New HtmlTitle()
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 660, 15, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Named Literal placed in the head after the title. Its Text starts empty, so it adds
        ''' nothing to the output until code assigns it. Storing it in litHead lets the base class
        ''' put extra head markup at this exact position.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControllitHead() As Literal
            Dim ctrl As New Literal()
            litHead = ctrl
            ctrl.ID = "litHead"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 677, 43, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Inline page styles. The html, body and form rule fixes the page to the viewport with no
        ''' scrolling. #centered is 500px wide and positioned at 50% and 50%, so its -250px left
        ''' margin, half the width, centers it horizontally, while the -200px top margin lifts it by
        ''' a fixed amount. box1 has no right border, so adjacent keypad cells share one line, and
        ''' box2 draws all four borders. A box1 cell is 25 + 5 + 5 + 1 = 36px wide, a box2 cell
        ''' 37px, so the ten cells take 9 × 36 + 37 = 361px.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control7() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "<style type=""text/css"">" & vbCrLf &
                "    html, body, form" & vbCrLf &
                "    {" & vbCrLf &
                "        height: 100%;" & vbCrLf &
                "        margin: 0;" & vbCrLf &
                "        padding: 0;" & vbCrLf &
                "        overflow: hidden;" & vbCrLf &
                "    }" & vbCrLf &
                "    " & vbCrLf &
                "    #centered" & vbCrLf &
                "    {" & vbCrLf &
                "        width: 500px;" & vbCrLf &
                "        position: absolute;" & vbCrLf &
                "        top: 50%;" & vbCrLf &
                "        left: 50%;" & vbCrLf &
                "        background-color: #cdcdcd;" & vbCrLf &
                "        padding: 1px;" & vbCrLf &
                "        margin: -200px auto auto -250px; /* text-align: center; */" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    .titleHeader {" & vbCrLf &
                "        text-align: right; " & vbCrLf &
                "        vertical-align: top; " & vbCrLf &
                "        width: 470px; /* needs to be 30px less than the #centered width above so it displays right aligned, cross browser*/" & vbCrLf &
                "    }" & vbCrLf &
                "    .box1" & vbCrLf &
                "    {" & vbCrLf &
                "        text-align: center;" & vbCrLf &
                "        position: relative;" & vbCrLf &
                "        font-size: 12px;" & vbCrLf &
                "        color: #545454;" & vbCrLf &
                "        width: 25px;" & vbCrLf &
                "        padding: 5px !important;" & vbCrLf &
                "        float: left;" & vbCrLf &
                "        text-align: center;" & vbCrLf &
                "        border-left: 1px solid #637e8c;" & vbCrLf &
                "        border-top: 1px solid #637e8c;" & vbCrLf &
                "        border-bottom: 1px solid #637e8c;" & vbCrLf &
                "        border-right: 0px;" & vbCrLf &
                "    }" & vbCrLf &
                "    " & vbCrLf &
                "    .box2" & vbCrLf &
                "    {" & vbCrLf &
                "        position: relative;" & vbCrLf &
                "        font-size: 12px;" & vbCrLf &
                "        color: #545454;" & vbCrLf &
                "        width: 25px;" & vbCrLf &
                "        padding: 5px !important;" & vbCrLf &
                "        float: left;" & vbCrLf &
                "        text-align: center;" & vbCrLf &
                "        border: 1px solid #637e8c;" & vbCrLf &
                "    }" & vbCrLf &
                "</style>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 720, 1278, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Client script for the login form. The ASP.NET AJAX client runtime calls a global
        ''' pageLoad after each load, including after partial updates, so focus returns to PinNo
        ''' every time. clickLogonButton copies the logon link's href into window.location, which
        ''' runs the link's javascript: postback as if the link were clicked. Both functions find
        ''' elements by the IDs PinNo and LogonButton. Those match the server IDs here because the
        ''' controls are added directly to the form, with no naming container between them and the
        ''' page.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control8() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "<script type=""text/javascript"">" & vbCrLf &
                "    function pageLoad() {" & vbCrLf &
                "        document.getElementById('PinNo').focus();" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "    function clickLogonButton() {" & vbCrLf &
                "        window.location.href = document.getElementById('LogonButton').href;" & vbCrLf &
                "    }" & vbCrLf &
                vbCrLf &
                "  </script>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2054, 256, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Holds the inline script literal as its only child, so the script renders at the end of
        ''' the head through the Telerik code block. The control is stored in RadCodeBlock1 so the
        ''' base class can reach it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlRadCodeBlock1() As Telerik.Web.UI.RadCodeBlock
            Dim ctrl As New Telerik.Web.UI.RadCodeBlock()
            RadCodeBlock1 = ctrl
            ctrl.ID = "RadCodeBlock1"
            Dim parser As IParserAccessor = ctrl
            ' The parsed child becomes the code block's content. Any other markup added to this
            ' block must also go through AddParsedSubObject to be rendered.
            parser.AddParsedSubObject(__BuildControl__control8())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 1998, 335, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the server-side head and fills it in this order: favicon link, stylesheet link,
        ''' script tags, title, the litHead placeholder, inline styles and the script block. The
        ''' order is the output order: the external scripts come before the inline script, and the
        ''' inline styles follow the external stylesheet so they take precedence.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlHead1() As HtmlHead
            Dim ctrl As New HtmlHead("head")
            Head1 = ctrl
            ctrl.ID = "Head1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control3())
            parser.AddParsedSubObject(__BuildControl__control4())
            parser.AddParsedSubObject(__BuildControl__control5())
            parser.AddParsedSubObject(__BuildControl__control6())
            parser.AddParsedSubObject(__BuildControllitHead())
            parser.AddParsedSubObject(__BuildControl__control7())
            parser.AddParsedSubObject(__BuildControlRadCodeBlock1())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 294, 2048, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the body element as plain text. The body is not a server control, so the form
        ''' built next is the only server container inside it, and control61 supplies the matching
        ''' close tag.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control9() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "<body class=""LoginBaseColor"">" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2342, 33, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Line break between the form tag and the script manager. This literal and the next two
        ''' only reproduce the markup's spacing.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control10() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2407, 2, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Script manager for the page. It is the first server control in the form and sits ahead
        ''' of the timers and the AJAX manager, because controls that need a script manager require
        ''' it to appear before them. AsyncPostBackTimeout is in seconds, so a partial postback may
        ''' run for 3600 seconds, one hour, before the client gives up.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlRadScriptManager1() As Telerik.Web.UI.RadScriptManager
            Dim ctrl As New Telerik.Web.UI.RadScriptManager()
            RadScriptManager1 = ctrl
            ctrl.ID = "RadScriptManager1"
            ctrl.AsyncPostBackTimeout = 3600
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2409, 119, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control11() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2528, 2, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' AJAX timer that posts back every 1000 ms, one second, once it is running. It starts
        ''' disabled, so it ticks only after its Enabled property is set to True. Its ticks go
        ''' through the AJAX manager, which refreshes StatusLabel and GeneratePinNoButton.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlTimer1() As Timer
            Dim ctrl As New Timer()
            Timer1 = ctrl
            ctrl.ID = "Timer1"
            ctrl.Interval = 1000
            ' Enabled False is also the state the timer comes back to on each new page request
            ' unless view state or code changes it.
            ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2530, 72, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control12() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2602, 2, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Second one-second timer, which also starts disabled. Under the AJAX settings its ticks
        ''' refresh only StatusLabel, not the generate link.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlTimer2() As Timer
            Dim ctrl As New Timer()
            Timer2 = ctrl
            ctrl.ID = "Timer2"
            ctrl.Interval = 1000
            ctrl.Enabled = False
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2604, 72, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control13() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2676, 6, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Update target naming GeneratePinNoButton by its server ID as a string. Renaming the link
        ''' without changing this ID would leave the setting pointing at a control that no longer
        ''' exists.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control17() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "GeneratePinNoButton"
            Return updated
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control18() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "StatusLabel"
            Return updated
        End Function

        ''' <summary>
        ''' Fills the update list for the generate link's setting. A click refreshes the link itself
        ''' and StatusLabel, so changes made to either during that postback reach the browser
        ''' without a full page reload.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control16(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control17())
            __ctrl.Add(__BuildControl__control18())
        End Sub

        ''' <summary>
        ''' Declares GeneratePinNoButton as an AJAX initiator. Its postbacks become partial requests
        ''' that re-render only the controls listed by control16.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control15() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "GeneratePinNoButton"
            __BuildControl__control16(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control21() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "StatusLabel"
            Return updated
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control22() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "GeneratePinNoButton"
            Return updated
        End Function

        ''' <summary>
        ''' Timer1's update list holds the same two controls as the generate link's list, but in the
        ''' reverse order, StatusLabel first.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control20(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control21())
            __ctrl.Add(__BuildControl__control22())
        End Sub

        ''' <summary>
        ''' Routes Timer1 ticks through AJAX, so each tick can change the status text and the
        ''' generate link while the rest of the page stays as it is in the browser.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control19() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "Timer1"
            __BuildControl__control20(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control25() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "StatusLabel"
            Return updated
        End Function

        ''' <summary>
        ''' Timer2's list has the single entry StatusLabel, so a Timer2 tick cannot change any other
        ''' control on screen.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control24(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control25())
        End Sub

        ''' <summary>
        ''' Declares Timer2 as an initiator. Like Timer1, it posts back only while enabled.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control23() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "Timer2"
            __BuildControl__control24(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control28() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "StatusLabel"
            Return updated
        End Function

        ''' <summary>
        ''' LogonButton's list also holds only StatusLabel.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control27(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control28())
        End Sub

        ''' <summary>
        ''' Clicking LogonButton, directly or through clickLogonButton from the Enter key, posts
        ''' back through AJAX and re-renders only StatusLabel. The PIN box and keypad labels are not
        ''' listed, so changes made to them during that request do not reach the browser.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control26() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "LogonButton"
            __BuildControl__control27(setting.UpdatedControls)
            Return setting
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control31() As Telerik.Web.UI.AjaxUpdatedControl
            Dim updated As New Telerik.Web.UI.AjaxUpdatedControl()
            updated.ControlID = "StatusLabel"
            Return updated
        End Function

        <DebuggerNonUserCode>
        Private Sub __BuildControl__control30(__ctrl As Telerik.Web.UI.AjaxUpdatedControlsCollection)
            __ctrl.Add(__BuildControl__control31())
        End Sub

        ''' <summary>
        ''' Makes PinNo an initiator that updates StatusLabel. A TextBox posts back on its own only
        ''' when AutoPostBack is on, and this builder does not set it, so this entry takes effect
        ''' only if that property is enabled.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control29() As Telerik.Web.UI.AjaxSetting
            Dim setting As New Telerik.Web.UI.AjaxSetting()
            setting.AjaxControlID = "PinNo"
            __BuildControl__control30(setting.UpdatedControls)
            Return setting
        End Function

        ''' <summary>
        ''' Adds the five initiator settings in this order: the generate link, Timer1, Timer2,
        ''' LogonButton and PinNo. Each AjaxControlID and each updated ControlID must match a server
        ''' ID in this form.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControl__control14(__ctrl As Telerik.Web.UI.AjaxSettingsCollection)
            __ctrl.Add(__BuildControl__control15())
            __ctrl.Add(__BuildControl__control19())
            __ctrl.Add(__BuildControl__control23())
            __ctrl.Add(__BuildControl__control26())
            __ctrl.Add(__BuildControl__control29())
        End Sub

        ''' <summary>
        ''' Creates the AJAX manager and stores it in RadAjaxManager1. It is placed after the script
        ''' manager it depends on. The controls its settings name are matched by ID, and most of
        ''' them, including the PIN box, the logon link and the status label, are added later in the
        ''' form.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlRadAjaxManager1() As Telerik.Web.UI.RadAjaxManager
            Dim ctrl As New Telerik.Web.UI.RadAjaxManager()
            RadAjaxManager1 = ctrl
            ' The theme skin is applied first, so the ID, attribute and settings assigned after
            ' this line override anything the skin supplies. The other skinned builders below
            ' follow the same order.
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "RadAjaxManager1"
            ' The timeout goes through IAttributeAccessor as the string "3600" instead of a typed
            ' property, unlike the integer assigned on the script manager.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("AsyncPostBackTimeout", "3600")
            __BuildControl__control14(ctrl.AjaxSettings)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2682, 1571, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the centered dialog: the #centered div, the outer white table and the title bar
        ''' cell. These tags stay open until control33, control59 and control60 close them, so
        ''' markup moved between literals must keep every open tag paired with its close.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control32() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "    <div id=""centered"">" & vbCrLf &
                "        <table cellspacing=""0"" cellpadding=""0"" style=""width: 100%; background-color: white; border-style: none;"">" & vbCrLf &
                "            <tr>" & vbCrLf &
                "                <td style=""vertical-align: top;"">" & vbCrLf &
                "                    <table cellspacing=""0"" cellpadding=""0"" style=""width: 100%;"">" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td class=""LoginDialogTitleBaseColor"" style=""vertical-align: top; height: 30px; color: white; font-size: 14px; padding-top: 4px; padding-left: 8px;"">" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4253, 534, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Title bar text. Only the skin and ID are applied here, so it renders empty unless code
        ''' sets its Text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlDialogTitleLabel() As Label
            Dim ctrl As New Label()
            DialogTitleLabel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "DialogTitleLabel"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4787, 60, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the title bar row and table, then opens the padded body area and the
        ''' right-aligned header cell that holds the logo.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control33() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                     </table>" & vbCrLf &
                "                    <div style=""float: left; padding: 10px 15px 10px 15px;"">" & vbCrLf &
                "                         <table cellspacing=""0"" cellpadding=""0"" style=""width: 100%;"">" & vbCrLf &
                "                            <tr>" & vbCrLf &
                "                                <td class=""titleHeader"">" & vbCrLf &
                "                                    <div style=""float: right;"" class=""title2"">" & vbCrLf &
                "                                    ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 4847, 472, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Dialog logo. Its Src starts with /, so it is emitted as is and resolves from the site
        ''' root. Border 0 and an empty Alt render it as a decorative image without a frame.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLogo() As HtmlImage
            Dim ctrl As New HtmlImage()
            Logo = ctrl
            ctrl.ID = "Logo"
            ctrl.Src = "/images/logos/dialog_logo.png"
            ctrl.Alt = ""
            ctrl.Border = 0
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5319, 86, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Header caption, the Login heading, the instructions and the start of the PIN row. The
        ''' string ends inside an open td, so the PinNo box added next lands in that cell.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control34() As LiteralControl
            Dim ctrl As New LiteralControl("<br />" & vbCrLf &
                "                                    ScramblePad Authentication</div>" & vbCrLf &
                "                                </td>" & vbCrLf &
                "                            </tr>" & vbCrLf &
                "                                                     <tr>" & vbCrLf &
                "                            <td valign=""top"" style=""height: 15px;"">" & vbCrLf &
                "                                <div class=""titleUnderline"" style=""width: 100%; margin-top: 20px;"">&nbsp;Login</div>" & vbCrLf &
                "                                <div style=""padding-top: 5px; padding-left: 20px;"">" & vbCrLf &
                "                                    Enter the corresponding letters for your ScramblePad pin number." & vbCrLf &
                "                                    <br />" & vbCrLf &
                "                                    <br />" & vbCrLf &
                "                                    <table style=""padding-left: 10px;"">" & vbCrLf &
                "                                    <tr>" & vbCrLf &
                "                                    <td><strong>ScramblePad Pin</strong>&nbsp;:&nbsp; </td>" & vbCrLf &
                "                                    <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 5405, 921, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' PIN entry box. Password mode masks the typing, and the framework does not write the
        ''' entered text back into the page, so the box is empty after each round trip. Autocomplete
        ''' is switched off twice: by AutoCompleteType and by an explicit autocomplete="off"
        ''' attribute.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlPinNo() As TextBox
            Dim ctrl As New TextBox()
            PinNo = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "PinNo"
            ctrl.Width = New Unit(220.0, UnitType.Pixel)
            ctrl.TextMode = TextBoxMode.Password
            ctrl.AutoCompleteType = AutoCompleteType.Disabled
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("autocomplete", "off")
            ' Traps the Enter key, key code 13, calls clickLogonButton and returns false, so the
            ' browser does not also submit the form by default. All other keys pass through
            ' unchanged.
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("onkeydown", "if (event.keyCode == 13) { clickLogonButton(); return false; }")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6326, 207, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the text box cell and opens the cell that holds the logon link.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control35() As LiteralControl
            Dim ctrl As New LiteralControl("&nbsp;</td>" & vbCrLf & "                                    <td>")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6533, 53, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Logon link. As a LinkButton it renders an anchor whose href is a javascript: postback,
        ''' and clickLogonButton depends on that when Enter is pressed in PinNo.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLogonButton() As LinkButton
            Dim ctrl As New LinkButton()
            LogonButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LogonButton"
            ctrl.CssClass = "stLink2"
            ctrl.Text = "Logon"
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6586, 82, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the PIN table and the instructions block, then opens the keypad row. The 60px
        ''' left padding indents the ten cells, and the string ends inside the first box1 div so
        ''' Number0 lands in it.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control36() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </td>" & vbCrLf &
                "                                    </tr>" & vbCrLf &
                "                                    </table>" & vbCrLf &
                "                                    <br />" & vbCrLf &
                "                                </div>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td valign=""top"" style=""text-align: center;"">" & vbCrLf &
                "                                <div style=""padding-left: 60px !important; "">" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 6668, 564, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Digit caption for the first keypad cell. Each of the ten cells holds a fixed digit label
        ''' NumberN whose text is N, followed by a bold LetterN label. The builders differ only in
        ''' index and trace data, so a style change must be repeated in all ten pairs.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlNumber0() As Label
            Dim ctrl As New Label()
            Number0 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number0"
            ctrl.Text = "0"
            ' Digit labels share a 12pt font and 25px width with the letter labels. Only the
            ' digits also set a 21px height.
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7232, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control37() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7330, 42, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Bold letter slot under digit 0. Its text starts empty, so the cell shows only the digit
        ''' until code assigns Letter0 a letter.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLetter0() As Label
            Dim ctrl As New Label()
            Letter0 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter0"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7372, 102, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes one keypad cell and opens the next box1 cell. The same string separates each pair
        ''' up to the ninth cell.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control38() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7474, 142, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Digit 1, built exactly like Number0 apart from its ID and text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlNumber1() As Label
            Dim ctrl As New Label()
            Number1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number1"
            ctrl.Text = "1"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7616, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control39() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7714, 42, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Letter slot for digit 1. Like every LetterN label, it starts empty.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLetter1() As Label
            Dim ctrl As New Label()
            Letter1 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter1"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7756, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control40() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 7858, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber2() As Label
            Dim ctrl As New Label()
            Number2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number2"
            ctrl.Text = "2"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8000, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control41() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8098, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter2() As Label
            Dim ctrl As New Label()
            Letter2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter2"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8140, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control42() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8242, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber3() As Label
            Dim ctrl As New Label()
            Number3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number3"
            ctrl.Text = "3"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8384, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control43() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8482, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter3() As Label
            Dim ctrl As New Label()
            Letter3 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter3"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8524, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control44() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8626, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber4() As Label
            Dim ctrl As New Label()
            Number4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number4"
            ctrl.Text = "4"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8768, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control45() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8866, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter4() As Label
            Dim ctrl As New Label()
            Letter4 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter4"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 8908, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control46() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9010, 142, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Digit 5 in the sixth cell. The index in each NumberN ID matches the digit shown.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlNumber5() As Label
            Dim ctrl As New Label()
            Number5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number5"
            ctrl.Text = "5"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9152, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control47() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9250, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter5() As Label
            Dim ctrl As New Label()
            Letter5 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter5"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9292, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control48() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9394, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber6() As Label
            Dim ctrl As New Label()
            Number6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number6"
            ctrl.Text = "6"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9536, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control49() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9634, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter6() As Label
            Dim ctrl As New Label()
            Letter6 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter6"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9676, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control50() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9778, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber7() As Label
            Dim ctrl As New Label()
            Number7 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number7"
            ctrl.Text = "7"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 9920, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control51() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10018, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter7() As Label
            Dim ctrl As New Label()
            Letter7 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter7"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10060, 102, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control52() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box1"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10162, 142, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlNumber8() As Label
            Dim ctrl As New Label()
            Number8 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number8"
            ctrl.Text = "8"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10304, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control53() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10402, 42, True})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControlLetter8() As Label
            Dim ctrl As New Label()
            Letter8 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter8"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10444, 102, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Opens the tenth and last cell with class box2 instead of box1. Only this cell draws a
        ''' right border, so the row ends in a closed outline.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control54() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                    <div class=""box2"">" & vbCrLf &
                "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10546, 142, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Last digit label, placed in the box2 cell opened just above.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlNumber9() As Label
            Dim ctrl As New Label()
            Number9 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Number9"
            ctrl.Text = "9"
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            ctrl.Height = New Unit(21.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10688, 98, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control55() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10786, 42, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Last letter slot, which completes the ten digit and letter pairs, 0 through 9.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLetter9() As Label
            Dim ctrl As New Label()
            Letter9 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "Letter9"
            ctrl.Text = ""
            ctrl.Font.Bold = True
            ctrl.Font.Size = New FontUnit(New Unit(12.0, UnitType.Point))
            ctrl.Width = New Unit(25.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10828, 102, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the last cell, the keypad wrapper and its row, then opens the centered row that
        ''' holds the generate link and the status text.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control56() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                                    </div>" & vbCrLf &
                "                                </div>" & vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                "                        <tr>" & vbCrLf &
                "                            <td valign=""top"" style=""text-align: center; padding-top: 5px;"">" & vbCrLf &
                "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 10930, 307, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Text of the generate link, added as the LinkButton's parsed child. A LinkButton that has
        ''' child controls renders them in place of its Text property.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control57() As LiteralControl
            Dim ctrl As New LiteralControl("Generate initial pin number")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11409, 27, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Link that requests an initial PIN. CausesValidation False lets it post back without
        ''' running page validators. As an AJAX initiator, it refreshes itself and StatusLabel.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlGeneratePinNoButton() As LinkButton
            Dim ctrl As New LinkButton()
            GeneratePinNoButton = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "GeneratePinNoButton"
            ctrl.CssClass = "homeLink"
            ctrl.CausesValidation = False
            ctrl.ToolTip = "Generate an initial ScramblePad Pin number for your account."
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control57())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11237, 216, False})
            Return ctrl
        End Function

        <DebuggerNonUserCode>
        Private Function __BuildControl__control58() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "                                ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11453, 34, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Status message target named in all five AJAX settings. It starts visible, with empty
        ''' text and a 15px height, so any of those initiators can write a message here during a
        ''' partial update.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlStatusLabel() As Label
            Dim ctrl As New Label()
            StatusLabel = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "StatusLabel"
            ctrl.Visible = True
            ctrl.Text = ""
            ctrl.Height = New Unit(15.0, UnitType.Pixel)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11487, 90, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the status row, the inner table, the padded body div and the outer table. Only
        ''' the #centered div stays open, for LogonButton2 and control60.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control59() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf &
                "                            </td>" & vbCrLf &
                "                        </tr>" & vbCrLf &
                vbCrLf &
                vbCrLf &
                "                        </table>" & vbCrLf &
                "                    </div>" & vbCrLf &
                "                </td>" & vbCrLf &
                "            </tr>" & vbCrLf &
                "        </table>" & vbCrLf &
                "        ")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11577, 202, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Second logon button, with the Metro skin. It is hidden by an inline display:none style
        ''' set through the attribute accessor, and it is not among the AJAX initiators, so any
        ''' postback it makes is a full one.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlLogonButton2() As Telerik.Web.UI.RadButton
            Dim ctrl As New Telerik.Web.UI.RadButton()
            LogonButton2 = ctrl
            ctrl.ApplyStyleSheetSkin(Me)
            ctrl.ID = "LogonButton2"
            ctrl.Skin = "Metro"
            ctrl.Text = "Logon"
            DirectCast(ctrl, IAttributeAccessor).SetAttribute("style", "display: none;")
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11779, 121, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes the #centered div opened in control32.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control60() As LiteralControl
            Dim ctrl As New LiteralControl(vbCrLf & "    </div>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11900, 14, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Builds the single server form and adds its 63 children in document order. The script
        ''' manager comes first among the server controls, and the literals between the controls
        ''' carry the table and div structure, so reordering any child moves markup with it. Each
        ''' field, such as PinNo or StatusLabel, is assigned while its builder runs, so all of them
        ''' are set once this method returns.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControlform1() As HtmlForm
            Dim ctrl As New HtmlForm()
            form1 = ctrl
            ctrl.ID = "form1"
            Dim parser As IParserAccessor = ctrl
            parser.AddParsedSubObject(__BuildControl__control10())
            parser.AddParsedSubObject(__BuildControlRadScriptManager1())
            parser.AddParsedSubObject(__BuildControl__control11())
            parser.AddParsedSubObject(__BuildControlTimer1())
            parser.AddParsedSubObject(__BuildControl__control12())
            parser.AddParsedSubObject(__BuildControlTimer2())
            parser.AddParsedSubObject(__BuildControl__control13())
            parser.AddParsedSubObject(__BuildControlRadAjaxManager1())
            parser.AddParsedSubObject(__BuildControl__control32())
            parser.AddParsedSubObject(__BuildControlDialogTitleLabel())
            parser.AddParsedSubObject(__BuildControl__control33())
            parser.AddParsedSubObject(__BuildControlLogo())
            parser.AddParsedSubObject(__BuildControl__control34())
            parser.AddParsedSubObject(__BuildControlPinNo())
            parser.AddParsedSubObject(__BuildControl__control35())
            parser.AddParsedSubObject(__BuildControlLogonButton())
            parser.AddParsedSubObject(__BuildControl__control36())
            parser.AddParsedSubObject(__BuildControlNumber0())
            parser.AddParsedSubObject(__BuildControl__control37())
            parser.AddParsedSubObject(__BuildControlLetter0())
            parser.AddParsedSubObject(__BuildControl__control38())
            parser.AddParsedSubObject(__BuildControlNumber1())
            parser.AddParsedSubObject(__BuildControl__control39())
            parser.AddParsedSubObject(__BuildControlLetter1())
            parser.AddParsedSubObject(__BuildControl__control40())
            parser.AddParsedSubObject(__BuildControlNumber2())
            parser.AddParsedSubObject(__BuildControl__control41())
            parser.AddParsedSubObject(__BuildControlLetter2())
            parser.AddParsedSubObject(__BuildControl__control42())
            parser.AddParsedSubObject(__BuildControlNumber3())
            parser.AddParsedSubObject(__BuildControl__control43())
            parser.AddParsedSubObject(__BuildControlLetter3())
            parser.AddParsedSubObject(__BuildControl__control44())
            parser.AddParsedSubObject(__BuildControlNumber4())
            parser.AddParsedSubObject(__BuildControl__control45())
            parser.AddParsedSubObject(__BuildControlLetter4())
            parser.AddParsedSubObject(__BuildControl__control46())
            parser.AddParsedSubObject(__BuildControlNumber5())
            parser.AddParsedSubObject(__BuildControl__control47())
            parser.AddParsedSubObject(__BuildControlLetter5())
            parser.AddParsedSubObject(__BuildControl__control48())
            parser.AddParsedSubObject(__BuildControlNumber6())
            parser.AddParsedSubObject(__BuildControl__control49())
            parser.AddParsedSubObject(__BuildControlLetter6())
            parser.AddParsedSubObject(__BuildControl__control50())
            parser.AddParsedSubObject(__BuildControlNumber7())
            parser.AddParsedSubObject(__BuildControl__control51())
            parser.AddParsedSubObject(__BuildControlLetter7())
            parser.AddParsedSubObject(__BuildControl__control52())
            parser.AddParsedSubObject(__BuildControlNumber8())
            parser.AddParsedSubObject(__BuildControl__control53())
            parser.AddParsedSubObject(__BuildControlLetter8())
            parser.AddParsedSubObject(__BuildControl__control54())
            parser.AddParsedSubObject(__BuildControlNumber9())
            parser.AddParsedSubObject(__BuildControl__control55())
            parser.AddParsedSubObject(__BuildControlLetter9())
            parser.AddParsedSubObject(__BuildControl__control56())
            parser.AddParsedSubObject(__BuildControlGeneratePinNoButton())
            parser.AddParsedSubObject(__BuildControl__control58())
            parser.AddParsedSubObject(__BuildControlStatusLabel())
            parser.AddParsedSubObject(__BuildControl__control59())
            parser.AddParsedSubObject(__BuildControlLogonButton2())
            parser.AddParsedSubObject(__BuildControl__control60())
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 2375, 9546, False})
            Return ctrl
        End Function

        ''' <summary>
        ''' Closes body and html after the form. It is the last child of the page, so a child added
        ''' after it in __BuildControlTree would render outside the document.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Function __BuildControl__control61() As LiteralControl
            Dim ctrl As New LiteralControl("            " & vbCrLf & "</body>" & vbCrLf & "</html>" & vbCrLf)
            Me.__PageInspector_SetTraceData(New Object() {ctrl, Nothing, 11921, 32, True})
            Return ctrl
        End Function

        ''' <summary>
        ''' Configures and fills the page. View state encryption is set to Always before any child
        ''' exists, and InitializeCulture runs before the builders so culture settings are in place
        ''' while controls are created. The five children are added in output order: doctype, head,
        ''' body opening, form, closing tags.
        ''' </summary>
        <DebuggerNonUserCode>
        Private Sub __BuildControlTree(__ctrl As logins_forms_scramble_aspx)
            __ctrl.ViewStateEncryptionMode = System.Web.UI.ViewStateEncryptionMode.Always
            InitializeCulture()
            Dim parser As IParserAccessor = __ctrl
            parser.AddParsedSubObject(__BuildControl__control2())
            parser.AddParsedSubObject(__BuildControlHead1())
            parser.AddParsedSubObject(__BuildControl__control9())
            parser.AddParsedSubObject(__BuildControlform1())
            parser.AddParsedSubObject(__BuildControl__control61())
        End Sub

        ''' <summary>
        ''' Called by the page framework before the page life cycle runs. The base call comes first,
        ''' then the tree is built, then the shared dependency list from the constructor is
        ''' attached. Request validation is turned off for this page last, so posted values reach
        ''' the page's code without the built-in validation check.
        ''' </summary>
        <DebuggerNonUserCode>
        Protected Overrides Sub FrameworkInitialize()
            MyBase.FrameworkInitialize()
            __BuildControlTree(Me)
            Me.AddWrappedFileDependencies(__fileDependencies)
            Me.ValidateRequestMode = System.Web.UI.ValidateRequestMode.Disabled
        End Sub

        ''' <summary>
        ''' Returns a fixed number that the framework uses to identify this page type, for example
        ''' when it checks posted view state. The value must stay the same between requests.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overrides Function GetTypeHashCode() As Integer
            Return -1519166820
        End Function

        ''' <summary>
        ''' Passes the request straight to the base page, which runs the full life cycle,
        ''' FrameworkInitialize included.
        ''' </summary>
        <DebuggerNonUserCode>
        Public Overrides Sub ProcessRequest(context As HttpContext)
            MyBase.ProcessRequest(context)
        End Sub
    End Class
End Namespace
