' Stand-in for Telerik's RadCodeBlock (see README.md): renders the markup it holds as it is, so the
' scripts in it stay global functions.

Namespace Telerik.Web.UI

    Public Class RadCodeBlock
        Inherits System.Web.UI.Control
    End Class

End Namespace
