Imports System.Drawing.Color
Partial Public Class MoneyNetTransfer
    Inherits System.Web.UI.Page

End Class
