' Stand-in for the Telerik.Web.UI control library, which no registry here serves:
' plain ASP.NET controls under the names that the page's markup uses, and nothing more.
Imports System.Web.UI

Namespace Telerik.Web.UI

    ' Renders the markup it holds.
    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    ' Renders nothing.
    Public Class RadAjaxManager
        Inherits Control
    End Class

    ' A panel that holds the fields.
    Public Class RadAjaxPanel
        Inherits WebControls.Panel
    End Class

End Namespace
