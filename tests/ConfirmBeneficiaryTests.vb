Imports Xunit

''' <summary>
''' Joins the non-parallel "Site" collection, so these tests run one after another against the same
''' started site and bank store.
''' </summary>
<Collection("Site")>
Public Class ConfirmBeneficiaryTests

    <Fact>
    Public Sub ConfirmingAPendingBeneficiaryWithTheOtpConfirmsIt()
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        customer.Register("Holder Six", "300300006")
        customer.Choose("uxConfirmBeneficiary")
        customer.SelectRow("uxConfirmBeneficiaryGrid", "300300006")
        Assert.Equal({"Holder Six", "300300006"}, {customer.Value("uxConfirmBenName"), customer.Value("uxConfirmBenAccNo")})

        customer.Click("uxConfirmBenificiary")
        Assert.DoesNotContain("disabled", customer.Tag("uxConfirmOTP"))
        Assert.False(customer.Shows("uxConFirmBenProfile"))
        ' The OTP comes from Browser.LastOtp for client CL1002, which is Ravi's client id in these
        ' tests.
        customer.Click("uxConfirmBenFinal", "uxConfirmOTP=" & Browser.LastOtp("CL1002", 6))
        Assert.Equal("Intra Bank Beneficiary confirmed successfully.", customer.Message)
        Assert.True(customer.Shows("uxConfirmBeneficiaryGrid"))
        ' Once confirmed, the beneficiary leaves the pending grid but stays listed on the delete
        ' page, now with status Confirmed.
        Assert.DoesNotContain("300300006", customer.GridAccounts())

        customer.Choose("uxDeleteBeneficiary")
        customer.SelectRow("uxDeleteBeneficiaryGrid", "300300006")
        Assert.Equal("Confirmed", customer.Value("uxdeleteBeneficiaryStatus"))
    End Sub

    <Fact>
    Public Sub ConfirmingRefusesAMissingOrWrongOtpOrProfilePasswordAndBackReturnsToTheGrid()
        Dim customer = Browser.SignIn("asha", "asha-login")
        customer.Register("Ravi Current", "200200002")
        customer.Choose("uxConfirmBeneficiary")
        customer.SelectRow("uxConfirmBeneficiaryGrid", "200200002")
        customer.Click("uxConfirmBenificiary")
        ' Asha's confirm panel shows the profile password field, so both the OTP and the password
        ' are checked.
        Assert.True(customer.Shows("uxConFirmBenProfile"))
        Dim otp = Browser.LastOtp("CL1001", 6)

        ' Each of these four submissions leaves out or spoils exactly one input, so each message
        ' pins one check: missing OTP, missing profile password, wrong OTP, wrong password.
        customer.Click("uxConfirmBenFinal", "uxConfirmOTP=", "uxConFirmBenProfilePassword=asha-profile")
        Assert.Equal("Please Enter OTP for confirmation", customer.Message)
        customer.Click("uxConfirmBenFinal", "uxConfirmOTP=" & otp, "uxConFirmBenProfilePassword=")
        Assert.Equal("Please Enter Profile password for confirmation", customer.Message)
        ' The wrong OTP can never equal the real one: if the real OTP is "000000" the test sends
        ' "111111", otherwise it sends "000000".
        customer.Click("uxConfirmBenFinal", "uxConfirmOTP=" & If(otp = "000000", "111111", "000000"), "uxConFirmBenProfilePassword=asha-profile")
        Assert.Equal("Invalid OTP.", customer.Message)
        customer.Click("uxConfirmBenFinal", "uxConfirmOTP=" & otp, "uxConFirmBenProfilePassword=wrong")
        Assert.Equal("Invalid profile password.", customer.Message)

        ' Two ways back: cancelling on the final panel returns to the grid, and cancelling after
        ' selecting a row leaves the beneficiary pending.
        customer.Click("uxCancelBenFinal")
        Assert.True(customer.Shows("uxConfirmBeneficiaryGrid"))
        customer.SelectRow("uxConfirmBeneficiaryGrid", "200200002")
        customer.Click("uxCancelConfirm")
        Assert.Contains("200200002", customer.GridAccounts())
    End Sub

    <Fact>
    Public Sub PendingBeneficiariesArePagedByFive()
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        ' Six registrations against a page size of five force a second page holding at least one
        ' row.
        For Each accountNo In {"300300001", "300300002", "300300003", "300300004", "300300005", "200200003"}
            customer.Register("Holder " & accountNo, accountNo)
        Next
        customer.Choose("uxConfirmBeneficiary")
        Dim firstPage = customer.GridAccounts()
        Assert.Equal(5, firstPage.Count)
        ' "Page$2" is the grid's paging postback argument, and the two pages must share no
        ' account.
        customer.PostBack("uxConfirmBeneficiaryGrid", "Page$2")
        Assert.NotEmpty(customer.GridAccounts())
        Assert.Empty(customer.GridAccounts().Intersect(firstPage))
    End Sub

End Class
