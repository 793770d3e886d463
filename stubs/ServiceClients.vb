' Stand-in for the client classes of the bank's help-desk web service (MelleLio.WsHelpDesk.Proxy), which can't be had here.
' Each member does its work on the in-process BankStore instead of calling the service.
Imports System.Data
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Web.Hosting
Imports System.Configuration

Namespace MelleLio.WsHelpDesk.Proxy

    Public MustInherit Class ServiceClient
        ''' <summary>Closes the client; the stand-in holds no connection.</summary>
        Public Sub Close()
        End Sub

        ''' <summary>Drops the client after a failure; the stand-in holds no connection.</summary>
        Public Sub Abort()
        End Sub
    End Class

    Public Class FundTransferClient
        Inherits ServiceClient

        Public Function LoadBeneficiary(ByVal userId As Integer, ByVal isInterBank As Boolean, ByVal isForConfirmation As Boolean, ByVal beneId As Integer, ByVal isList As Integer) As DataSet
            Return BankStore.Query("Beneficiary",
                Function(r) r("UserId") = userId AndAlso (Not isForConfirmation OrElse r("Status") = "Pending") AndAlso
                            (isList <> 1 OrElse r("Status") = "Confirmed") AndAlso (beneId <= 0 OrElse r("Id") = beneId),
                "Id", "BenName", "BenAccNo", "Status")
        End Function

        Public Function RegisterBeneficiary(ByVal userId As Integer, ByVal isInterBank As Boolean, ByVal name As String, ByVal accountNo As String, ByVal extra As String) As String
            SyncLock BankStore.Data
                If BankStore.Find("Account", Function(r) r("AccountNumber") = accountNo) Is Nothing Then
                    Return String.Format("Account number {0} is not held by the bank.", accountNo)
                End If
                If BankStore.Find("Beneficiary", Function(r) r("UserId") = userId AndAlso r("BenAccNo") = accountNo) IsNot Nothing Then
                    Return String.Format("Account number {0} is already your beneficiary.", accountNo)
                End If
                Return BankStore.Table("Beneficiary").Rows.Add(Nothing, userId, name, accountNo, "Pending")("Id").ToString()
            End SyncLock
        End Function

        Public Function ConfirmBeneficiary(ByVal beneId As Integer, ByVal mode As Integer) As String
            SyncLock BankStore.Data
                Dim row = BankStore.Find("Beneficiary", Function(r) r("Id") = beneId AndAlso r("Status") = "Pending")
                If row Is Nothing Then Return "No pending beneficiary with this ID."
                row("Status") = "Confirmed"
                Return "0"
            End SyncLock
        End Function

        Public Function DeleteBeneficiary(ByVal beneId As Integer) As String
            SyncLock BankStore.Data
                Dim row = BankStore.Find("Beneficiary", Function(r) r("Id") = beneId)
                If row Is Nothing Then Return "No beneficiary with this ID."
                BankStore.Table("Beneficiary").Rows.Remove(row)
                Return "0"
            End SyncLock
        End Function

        Public Function Transfer(ByVal fromAccountNo As String, ByVal toAccountNo As String, ByVal amount As String, ByVal remarks As String, ByVal channel As Integer) As Integer
            Dim value As Decimal
            If Not Decimal.TryParse(amount, NumberStyles.Number, CultureInfo.InvariantCulture, value) OrElse value <= 0 Then
                Throw New ApplicationException("Enter a valid amount.")
            End If
            SyncLock BankStore.Data
                Dim source = BankStore.Find("Account", Function(r) r("AccountNumber") = fromAccountNo)
                Dim target = BankStore.Find("Account", Function(r) r("AccountNumber") = toAccountNo)
                If source Is Nothing OrElse target Is Nothing Then Throw New ApplicationException("Account not found.")
                If value > source("Balance") Then Throw New ApplicationException("Insufficient balance in the debit account.")
                source("Balance") -= value
                target("Balance") += value
                Return BankStore.Table("Transfer").Rows.Add(Nothing, fromAccountNo, toAccountNo, value, remarks, Now, channel)("RefNo")
            End SyncLock
        End Function

        Public Function GetTransferDetail(ByVal parameters As String) As DataSet
            Dim refNo = CInt(Regex.Match(parameters, "@p_RefNo : (\d+)").Groups(1).Value)
            Return BankStore.Query("Transfer", Function(r) r("RefNo") = refNo, "RefNo", "FromAccNo", "ToAccNo", "Amount", "Remarks", "TranDate")
        End Function

    End Class

    Public Class AuthenticationClient
        Inherits ServiceClient

        Public Function GetHdAccountsAndMenus(ByVal userId As Integer, ByVal parentLoginId As String) As DataSet
            Dim ds = BankStore.Query("Account", Function(r) r("UserId") = userId, "AccountId", "AccountNumber", "Head", "AccountTypeCode", "Balance")
            Dim accounts = ds.Tables("Account")
            accounts.Columns.Add("AccountNumberWithHead")
            For Each row As DataRow In accounts.Rows
                row("AccountNumberWithHead") = row("AccountNumber") & "-" & row("Head")
            Next
            Return ds
        End Function

        ''' <summary>The user's row when the password of that kind (1 transaction, 2 profile) matches; an empty table otherwise.</summary>
        Public Function AuthenticateTranPwd(ByVal loginName As String, ByVal password As String, ByVal sessionId As String, ByVal loginInfo As String, ByVal passwordKind As Integer) As DataSet
            Dim column = If(passwordKind = 1, "TranPassword", "ProfilePassword")
            Return BankStore.Query("Customer", Function(r) r("LoginName") = loginName AndAlso r(column) = password, "UserId", "LoginName", "ClientId")
        End Function

    End Class

    Public Class AppGlobalClient
        Inherits ServiceClient

        Private Shared ReadOnly OutboxLock As New Object

        Public Function GetAccountTypeList() As DataSet
            Return BankStore.Query("AccountType", Function(r) True, "Description", "Value")
        End Function

        ''' <summary>Stand-in for the SMS and e-mail gateway: appends the message, with the time, to the outbox file that web.config names.</summary>
        Public Sub SendMail_SMS(ByVal parameters As String)
            Dim outbox = HostingEnvironment.MapPath(ConfigurationManager.AppSettings("OutboxFile"))
            SyncLock OutboxLock
                Directory.CreateDirectory(Path.GetDirectoryName(outbox))
                File.AppendAllText(outbox, Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & parameters & Environment.NewLine)
            End SyncLock
        End Sub

    End Class

End Namespace
