Imports System.Drawing.Color
Partial Class MoneyNetTransfer
    Inherits System.Web.UI.Page

End Class
