' Stand-in for Telerik.Web.UI, which no registry serves here: the page's three controls, on ASP.NET's own.
Public Class RadScriptManager
    Inherits System.Web.UI.ScriptManager
End Class

Public Class RadAjaxPanel
    Inherits System.Web.UI.WebControls.Panel
End Class

Public Class RadCodeBlock
    Inherits System.Web.UI.Control
End Class
