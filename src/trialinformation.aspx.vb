' Page that, on its first request, fills a head literal with the CSS styling markup returned by a
' shared helper. The declared controls are bound to the page markup's elements of the same ID, and
' only litHead is used here.
Partial Public Class help_trialinformation
    Inherits System.Web.UI.Page

    Protected WithEvents litHead As Global.System.Web.UI.WebControls.Literal
    Protected WithEvents Head1 As Global.System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadCodeBlock1 As Global.Telerik.Web.UI.RadCodeBlock
    Protected WithEvents RadScriptManager1 As Global.Telerik.Web.UI.RadScriptManager
    Protected WithEvents Image2 As Global.System.Web.UI.WebControls.Image
    Protected WithEvents SendEmailButton As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents Button2 As Global.System.Web.UI.WebControls.LinkButton
    Protected WithEvents MainPanel As Global.Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents form1 As Global.System.Web.UI.HtmlControls.HtmlForm

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load


        ' The styling is built only on the first request, so postbacks do not recompute it.
        If Not Page.IsPostBack Then
            ' The leading newline puts the styling markup on its own line in the rendered head.
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()
        End If
    End Sub

End Class
