' Stand-in for Telerik's RadAjaxManager and its settings (see README.md). It holds the page's AJAX
' settings but does not make postbacks partial: they stay full page postbacks. Alert shows its
' message in a browser alert when the page comes back from that postback.

Imports System.Collections.ObjectModel
Imports System.Web.UI

Namespace Telerik.Web.UI

    Public Class RadAjaxManager
        Inherits System.Web.UI.WebControls.WebControl

        Public ReadOnly Property AjaxSettings As New AjaxSettingsCollection()

        Public Sub Alert(ByVal message As String)
            Page.ClientScript.RegisterStartupScript(GetType(RadAjaxManager), ClientID & "_Alert", "alert(" & HttpUtility.JavaScriptStringEncode(message, True) & ");", True)
        End Sub

        ' It has no markup of its own.
        Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)
        End Sub

    End Class

    Public Class AjaxSetting
        Public Property AjaxControlID As String
        Public ReadOnly Property UpdatedControls As New AjaxUpdatedControlsCollection()
    End Class

    Public Class AjaxUpdatedControl
        Public Property ControlID As String
    End Class

    Public Class AjaxSettingsCollection
        Inherits Collection(Of AjaxSetting)
    End Class

    Public Class AjaxUpdatedControlsCollection
        Inherits Collection(Of AjaxUpdatedControl)
    End Class

End Namespace
