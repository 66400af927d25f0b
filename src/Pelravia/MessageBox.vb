Namespace Pelravia.UserControls

    ''' <summary>
    ''' Shows the page's messages in the master page's message board (uxMessageBoardDiv).
    ''' </summary>
    Public Class MessageBox

        Public Enum eMessageType
            [Error]
            Information
            Success
        End Enum

        Public Shared Sub Show(ByVal text As String)
            Show(text, eMessageType.Information)
        End Sub

        ''' <summary>Puts the text, which may hold markup such as &lt;br&gt;, into the board and shows it.</summary>
        Public Shared Sub Show(ByVal text As String, ByVal type As eMessageType)
            Dim board As HtmlControls.HtmlGenericControl = CType(CurrentPage.Master.FindControl("uxMessageBoardDiv"), HtmlControls.HtmlGenericControl)
            board.InnerHtml = text
            board.Attributes("class") = "message " & type.ToString().ToLowerInvariant()
            board.Visible = True
        End Sub

        ''' <summary>Registers ConfirmDelete(), the confirm dialog that the button's click calls.</summary>
        Public Shared Sub AddDeleteConfirmation(ByVal button As Button)
            button.Page.ClientScript.RegisterClientScriptBlock(GetType(MessageBox), "ConfirmDelete",
                "function ConfirmDelete() { return confirm('Are you sure you want to delete this record?'); }", True)
        End Sub

        Private Shared ReadOnly Property CurrentPage() As Page
            Get
                Return CType(HttpContext.Current.Handler, Page)
            End Get
        End Property

    End Class

End Namespace
