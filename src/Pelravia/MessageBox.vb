Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.HtmlControls
Imports System.Web.UI.WebControls

Namespace Pelravia.UserControls
    ''' <summary>Shows messages in the master page's message board, and asks the browser to confirm deletes.</summary>
    Public NotInheritable Class MessageBox

        ''' <summary>
        ''' Each member's name, lowercased, becomes the second CSS class of the board in Show, so
        ''' Error renders as class "message error".
        ''' </summary>
        Public Enum eMessageType
            Information
            Success
            [Error]
        End Enum

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Needs the current handler to be a Page with a master page that holds
        ''' "uxMessageBoardDiv"; otherwise the casts or the lookup throw instead of showing
        ''' anything.
        ''' </summary>
        Public Shared Sub Show(ByVal message As String, Optional ByVal type As eMessageType = eMessageType.Information)
            Dim board = CType(CType(HttpContext.Current.Handler, Page).Master.FindControl("uxMessageBoardDiv"), HtmlGenericControl)
            board.InnerText = message
            ' Replaces the board's whole class attribute, so the last call wins, and InnerText
            ' HTML-encodes the message.
            board.Attributes("class") = "message " & type.ToString().ToLowerInvariant()
            board.Visible = True
        End Sub

        ''' <summary>
        ''' The browser's confirm returns false on Cancel, which stops the postback.
        ''' </summary>
        Public Shared Sub AddDeleteConfirmation(ByVal button As Button)
            button.OnClientClick = "return confirm('Are you sure you want to delete this beneficiary?');"
        End Sub

    End Class
End Namespace
