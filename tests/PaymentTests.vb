Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Xunit

''' <summary>
''' Serial "Site" collection: these tests move money in the shared store and compare balances before
''' and after.
''' </summary>
<Collection("Site")>
Public Class PaymentTests

    ''' <summary>The balance of the customer's account, as Show Balance gives it.</summary>
    Private Shared Function Balance(ByVal login As String, ByVal accountId As String) As Decimal
        Dim customer = Browser.SignIn(login, login & "-login")
        customer.Choose("uxMakePayment")
        customer.PostBack("uxPaymentFromAccount", "", "uxPaymentFromAccount=" & accountId)
        customer.PostBack("uxShowBalanceDet", "")
        Return Decimal.Parse(customer.InnerText("uxClientBalance"), CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub PaymentMovesTheAmountSendsTheNoticeAndGivesTheSlip()
        Dim debitBefore = Balance("asha", "1"), creditBefore = Balance("ravi", "4")
        Dim customer = Browser.SignIn("asha", "asha-login")
        customer.ConfirmBeneficiary("Ravi Savings", "200200001", "CL1001", "asha-profile")
        ' Registered but not confirmed, so this account must be missing from the payment
        ' beneficiary list.
        customer.Register("Holder Two", "300300002")
        customer.Choose("uxMakePayment")
        Assert.Equal({"Select", "100100001-SB", "100100002-CA"}, customer.Options("uxPaymentFromAccount"))
        Assert.Contains("200200001", customer.Options("uxPaymentBenFiciaryList"))
        Assert.DoesNotContain("300300002", customer.Options("uxPaymentBenFiciaryList"))
        Assert.Equal({"Select", "Savings Account", "Current Account", "Fixed Deposit", "Recurring Deposit"}, customer.Options("uxAccountType"))

        customer.PostBack("uxPaymentFromAccount", "", "uxPaymentFromAccount=1")
        Assert.True(customer.Shows("uxShowBalanceDet"))
        ' The balance stays hidden until Show Balance is posted and is hidden again by Hide.
        Assert.False(customer.Shows("uxClientBalance"))
        customer.PostBack("uxShowBalanceDet", "")
        Assert.Equal(debitBefore.ToString("0.00", CultureInfo.InvariantCulture), customer.InnerText("uxClientBalance"))
        customer.PostBack("uxHideBalanceDet", "")
        Assert.False(customer.Shows("uxClientBalance"))

        ' The beneficiary is posted by the option value that OptionValue finds for the account
        ' number.
        customer.Click("uxPaymentNext", "uxPaymentBenFiciaryList=" & customer.OptionValue("200200001"), "uxPaymentAmount=1500", "uxPaymentRemarks=Rent")
        Assert.DoesNotContain("disabled", customer.Tag("uxPaymentOTP"))
        Assert.True(customer.Shows("uxPaymentTranLogin") AndAlso customer.Shows("uxPaymentTranPassword"))
        customer.Click("uxPaymentFinal", "uxPaymentOTP=" & Browser.LastOtp("CL1001", 7), "uxPaymentPassword=asha-tran")

        ' A successful payment answers with a PDF slip instead of a page, and Html holds its raw
        ' body from "%PDF-" to "%%EOF".
        Assert.Equal("application/pdf", customer.ContentType)
        Assert.StartsWith("%PDF-", customer.Html)
        Assert.EndsWith("%%EOF" & vbLf, customer.Html)
        Assert.Matches("\(RefNo: \d+\)", customer.Html)
        Assert.Contains("(FromAccNo: 100100001)", customer.Html)
        Assert.Contains("(ToAccNo: 200200001)", customer.Html)
        Assert.Contains("(Amount: 1500)", customer.Html)
        ' The last outbox entry is the payment notice, ending with its parameter list.
        Assert.EndsWith("@p_PassMode : 4 |@p_ClientID : CL1001 |@p_Amount : 1500 |@p_FromAcNo : 100100001 |@p_ToAcNo : 200200001 |", Browser.Outbox().Last())
        ' Worked example: a 1500 payment lowers the debit balance by exactly 1500 and raises the
        ' credit balance by exactly 1500.
        Assert.Equal({debitBefore - 1500, creditBefore + 1500}, {Balance("asha", "1"), Balance("ravi", "4")})
    End Sub

    <Fact>
    Public Sub PaymentGivesAMessageForEachMissingFieldAndMovesNoMoneyOnAWrongOtpOrAnAmountOverTheBalance()
        Dim before = Balance("ravi", "4")
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        customer.ConfirmBeneficiary("Asha Savings", "100100001", "CL1002")
        customer.Choose("uxMakePayment")
        Dim beneficiary = "uxPaymentBenFiciaryList=" & customer.OptionValue("100100001")
        ' Each Next adds only the next missing field, so earlier values must persist. The checks
        ' run in order: account, beneficiary, amount, remarks.
        customer.Click("uxPaymentNext")
        Assert.Equal("Please select Account for transfer.", customer.Message)
        customer.Click("uxPaymentNext", "uxPaymentFromAccount=4")
        Assert.Equal("Please select beneficiary for Payment.", customer.Message)
        customer.Click("uxPaymentNext", beneficiary)
        Assert.Equal("Please Enter Amount for Payment.", customer.Message)
        customer.Click("uxPaymentNext", "uxPaymentAmount=999999")
        Assert.Equal("Please Enter Remarks for Payment.", customer.Message)

        customer.Click("uxPaymentNext", "uxPaymentRemarks=Too much")
        Assert.False(customer.Shows("uxPaymentTranLogin") OrElse customer.Shows("uxPaymentTranPassword"))
        Dim otp = Browser.LastOtp("CL1002", 7)
        ' The same trick as elsewhere guarantees a wrong OTP.
        customer.Click("uxPaymentFinal", "uxPaymentOTP=" & If(otp = "000000", "111111", "000000"))
        Assert.Equal("Invalid OTP.", customer.Message)
        customer.Click("uxPaymentFinal", "uxPaymentOTP=" & otp)
        ' Even with the right OTP, the over-balance amount is refused.
        Assert.Equal("Insufficient balance in the debit account.", customer.Message)

        customer.Click("uxPaymentCancel")
        Assert.True(customer.Shows("uxPaymentDetails"))
        Assert.False(customer.Shows("uxPaymentPasswordPanel"))
        customer.Click("uxResetPayment")
        ' Reset puts both dropdowns back to the "-1" placeholder value.
        Assert.Equal({"-1", "-1"}, {customer.Posted("uxPaymentFromAccount"), customer.Posted("uxPaymentBenFiciaryList")})
        ' An unchanged balance shows that neither refused attempt moved money.
        Assert.Equal(before, Balance("ravi", "4"))
    End Sub

    <Fact>
    Public Sub PaymentRefusesAMissingOrWrongTransactionPassword()
        Dim before = Balance("asha", "2")
        Dim customer = Browser.SignIn("asha", "asha-login")
        customer.ConfirmBeneficiary("Holder Three", "300300003", "CL1001", "asha-profile")
        customer.Choose("uxMakePayment")
        customer.Click("uxPaymentNext", "uxPaymentFromAccount=2", "uxPaymentBenFiciaryList=" & customer.OptionValue("300300003"), "uxPaymentAmount=100", "uxPaymentRemarks=Gift")
        Dim otp = Browser.LastOtp("CL1001", 7)
        customer.Click("uxPaymentFinal", "uxPaymentOTP=" & otp, "uxPaymentPassword=")
        Assert.Equal("Please Enter transaction password for Payment.", customer.Message)
        customer.Click("uxPaymentFinal", "uxPaymentOTP=" & otp, "uxPaymentPassword=wrong")
        Assert.Equal("Invalid transaction password.", customer.Message)
        Assert.Equal(before, Balance("asha", "2"))
    End Sub

End Class
