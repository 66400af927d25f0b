Option Strict On
Option Explicit On

Imports System.Web
Imports System.Web.SessionState

Partial Public Class MoneyNetTransfer
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    ''' <summary>
    ''' Empty constructor; VB implicitly calls the base Page constructor, so nothing else runs here.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
