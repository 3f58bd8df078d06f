' Stand-in for Telerik's RadButton (see README.md): a plain button that takes a skin name.

Namespace Telerik.Web.UI

    Public Class RadButton
        Inherits System.Web.UI.WebControls.Button

        Public Property Skin As String

    End Class

End Namespace
