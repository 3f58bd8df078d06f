' Stand-in for Telerik's RadScriptManager (see README.md): the page's ASP.NET AJAX script manager,
' which Timer1 and Timer2 need on the page.

Namespace Telerik.Web.UI

    Public Class RadScriptManager
        Inherits System.Web.UI.ScriptManager
    End Class

End Namespace
