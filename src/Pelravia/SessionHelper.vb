Imports System.Web

Namespace Pelravia.WebLibrary
    ''' <summary>The signed-in user, as the sign-in service put it into the session.</summary>
    Public NotInheritable Class SessionHelper

        Public Class SessionUser
            Public Property UserId As Integer
            Public Property LoginName As String
        End Class

        Private Sub New()
        End Sub

        ''' <summary>
        ''' A key the sign-in never set gives Nothing here.
        ''' </summary>
        Private Shared Function Value(ByVal key As String) As Object
            Return HttpContext.Current.Session(key)
        End Function

        Public Shared ReadOnly Property User As SessionUser
            Get
                ' A new SessionUser is built on every access, so changing its properties does not
                ' change the session. If the session has no UserId, Nothing converts to 0, while a
                ' missing LoginName stays Nothing.
                Return New SessionUser With {.UserId = Value("UserId"), .LoginName = Value("LoginName")}
            End Get
        End Property

        Public Shared ReadOnly Property LoggedInClientId As String
            Get
                Return Value("ClientId")
            End Get
        End Property

        Public Shared ReadOnly Property LoggedInUserId As Integer
            Get
                ' This reads the same session key as User.UserId, so the two always agree, and a
                ' missing value gives 0.
                Return Value("UserId")
            End Get
        End Property

        Public Shared ReadOnly Property IsProfilePasswordRequired As Boolean
            Get
                ' A session without this key gives False, because Nothing converts to False.
                Return Value("IsProfilePasswordRequired")
            End Get
        End Property

    End Class
End Namespace
