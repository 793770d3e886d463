Imports System.Data
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports MelleLio.WsHelpDesk.Proxy
Imports Reporting
Imports Pelravia.UserControls
Imports Pelravia.WebLibrary

Namespace Pelravia.Bank
    Public Module BizGlobalModule

        ''' <summary>Makes a new 6-digit OTP for the mode, keeps it in the session and sends it to the client.</summary>
        Public Function SendOTP(ByVal clientId As String, ByVal mode As Integer, ByVal reserved As Integer) As String
            Dim bytes(3) As Byte
            Using generator = RandomNumberGenerator.Create()
                generator.GetBytes(bytes)
            End Using
            Dim otp = (BitConverter.ToUInt32(bytes, 0) Mod 1000000UI).ToString("D6")
            HttpContext.Current.Session("OTP_" & mode) = otp

            Dim str As New StringBuilder
            str.AppendFormat("@p_PassMode : {0} |", mode)
            str.AppendFormat("@p_ClientID : {0} |", clientId)
            str.AppendFormat("@p_OTP : {0} |", otp)
            Dim objAppSettings As New AppGlobalClient
            objAppSettings.SendMail_SMS(str.ToString)
            objAppSettings.Close()
            Return "An OTP has been sent to your registered mobile number and e-mail."
        End Function

        ''' <summary>Checks the OTP last sent for the mode (mode 0 asks none, and then the profile password),
        ''' and each password that is given; shows why it fails.</summary>
        Public Function ValidateOTP(ByVal clientId As String, ByVal otp As String, ByVal mode As Integer, ByVal profilePassword As String, ByVal transactionPassword As String, ByVal request As HttpRequest, ByVal userId As Integer, ByVal sessionId As String) As Boolean
            Dim failure As String = Nothing
            If mode > 0 AndAlso (String.IsNullOrEmpty(otp) OrElse otp <> CStr(HttpContext.Current.Session("OTP_" & mode))) Then
                failure = "Invalid OTP."
            ElseIf (mode = 0 OrElse Not String.IsNullOrEmpty(profilePassword)) AndAlso Not PasswordMatches(profilePassword, 2, request, sessionId) Then
                failure = "Invalid profile password."
            ElseIf Not String.IsNullOrEmpty(transactionPassword) AndAlso Not PasswordMatches(transactionPassword, 1, request, sessionId) Then
                failure = "Invalid transaction password."
            End If
            If failure Is Nothing Then Return True
            MessageBox.Show(failure, MessageBox.eMessageType.Error)
            Return False
        End Function

        ''' <summary>Whether the signed-in user's password of that kind (1 transaction, 2 profile) is this one.</summary>
        Private Function PasswordMatches(ByVal password As String, ByVal kind As Integer, ByVal request As HttpRequest, ByVal sessionId As String) As Boolean
            Dim objAuth As New AuthenticationClient
            Dim ds = objAuth.AuthenticateTranPwd(SessionHelper.User.LoginName, password, sessionId, String.Format("<loginInfo><REMOTE_ADDR>{0}</REMOTE_ADDR></loginInfo>", request.UserHostAddress), kind)
            objAuth.Close()
            Return ds.Tables(0).Rows.Count > 0
        End Function

        ''' <summary>Sends the report of the data set to the browser as a PDF attachment named after the title, and ends the response.</summary>
        Public Sub DownLoadPDF(ByVal ds As DataSet, ByVal title As String, ByVal reportFile As String, ByVal reserved As Integer)
            Dim pdf = ReportRenderer.RenderPdf(reportFile, title, ds.Tables(0))
            Dim response = HttpContext.Current.Response
            response.Clear()
            response.ContentType = "application/pdf"
            response.AddHeader("Content-Disposition", String.Format("attachment; filename=""{0}.pdf""", title))
            response.BinaryWrite(pdf)
            response.Flush()
            response.SuppressContent = True
            response.End()
        End Sub

    End Module
End Namespace
