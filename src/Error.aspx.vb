''' <summary>
''' Code-behind of Error.aspx: shows the id the page redirects with, HTML-encoded.
''' </summary>
Partial Public Class ErrorPage
    Inherits System.Web.UI.Page

    Protected WithEvents uxErrorId As Literal

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        uxErrorId.Text = Server.HtmlEncode(Request.QueryString("id"))
    End Sub
End Class
