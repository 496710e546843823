' Stand-in for the Telerik.Web.UI control library, which no registry here serves. It holds only
' the five types the introduction page uses, with no members of their own: each behaves as the
' System.Web control it inherits.
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Telerik.Web.UI

    Public Class RadCodeBlock
        Inherits Control
    End Class

    Public Class RadStyleSheetManager
        Inherits Control
    End Class

    Public Class RadScriptManager
        Inherits ScriptManager
    End Class

    Public Class RadAjaxManager
        Inherits WebControl
    End Class

    Public Class RadAjaxPanel
        Inherits Panel
    End Class

End Namespace
