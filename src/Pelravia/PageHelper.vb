Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace Pelravia.WebLibrary
    Public NotInheritable Class PageHelper

        Private Sub New()
        End Sub

        ''' <summary>Clears the given controls: the text of text boxes and the choice of lists, in them and in their children.</summary>
        Public Shared Sub ResetControls(Optional ByVal container As Control = Nothing, Optional ByVal control1 As Control = Nothing, Optional ByVal control2 As Control = Nothing)
            For Each target In {container, control1, control2}
                If target Is Nothing Then Continue For
                If TypeOf target Is TextBox Then CType(target, TextBox).Text = String.Empty
                If TypeOf target Is ListControl Then CType(target, ListControl).ClearSelection()
                For Each child As Control In target.Controls
                    ResetControls(child)
                Next
            Next
        End Sub

    End Class
End Namespace
