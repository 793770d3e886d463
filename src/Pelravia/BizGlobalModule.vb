Imports System.Data
Imports System.Web

Namespace Pelravia.Bank
    Public Module BizGlobalModule

        Public Function SendOTP(ByVal clientId As String, ByVal mode As Integer, ByVal reserved As Integer) As String
            Throw New NotImplementedException()
        End Function

        Public Function ValidateOTP(ByVal clientId As String, ByVal otp As String, ByVal mode As Integer, ByVal profilePassword As String, ByVal transactionPassword As String, ByVal request As HttpRequest, ByVal userId As Integer, ByVal sessionId As String) As Boolean
            Throw New NotImplementedException()
        End Function

        Public Sub DownLoadPDF(ByVal ds As DataSet, ByVal title As String, ByVal reportFile As String, ByVal reserved As Integer)
            Throw New NotImplementedException()
        End Sub

    End Module
End Namespace
