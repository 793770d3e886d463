' Stand-in for the bank's sign-in service, which can't be had here: SignIn.axd checks a login and a password
' against the customers of BankStore and, on a match, puts into the session what the page reads, then opens the page.
Imports System.Data
Imports System.Web
Imports System.Web.SessionState

Namespace MelleLio.WsHelpDesk
    Public Class SignInHandler
        Implements IHttpHandler, IRequiresSessionState

        Public ReadOnly Property IsReusable As Boolean Implements IHttpHandler.IsReusable
            Get
                Return True
            End Get
        End Property

        Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
            Dim login = context.Request.Form("login"), password = context.Request.Form("password")
            Dim customer = BankStore.Find("Customer", Function(r) r("LoginName") = login AndAlso r("LoginPassword") = password)
            If customer Is Nothing Then
                If context.Request.HttpMethod = "POST" Then
                    context.Session.Abandon()
                    context.Response.Write("<p>Invalid login or password.</p>")
                End If
                context.Response.Write("<form method=""post""><input name=""login"" placeholder=""Login""> <input name=""password"" type=""password"" placeholder=""Password""> <input type=""submit"" value=""Sign in""></form>")
                Return
            End If
            context.Session("UserId") = customer("UserId")
            context.Session("LoginName") = customer("LoginName")
            context.Session("ClientId") = customer("ClientId")
            context.Session("ParentLoginId") = customer("ParentLoginId")
            context.Session("IsProfilePasswordRequired") = customer("IsProfilePasswordRequired")
            context.Session("IS_TRANPASSWORD_REQUIRED") = If(customer("IsTranPasswordRequired"), 1, 0)
            context.Response.Redirect("IntraBankTransfer.aspx")
        End Sub

    End Class
End Namespace
