Imports Xunit

''' <summary>
''' The shared collection name keeps xUnit from running these tests in parallel with others in
''' "Site", since they all use one running site and its in-process store.
''' </summary>
<Collection("Site")>
Public Class AddBeneficiaryTests

    <Fact>
    Public Sub SignedInCustomerOpensThePageAndEachOptionShowsItsPanel()
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        Dim panels = {"uxManageBeneficiaryPanel", "uxConfirmBeneficiaryPanel", "uxMakePaymentPanel", "uxDeleteBeneficiaryPanel"}
        ' Before any radio is chosen, none of the four panels is rendered.
        Assert.All(panels, Sub(panel) Assert.False(customer.Shows(panel)))
        For Each radio In {"uxManageBeneficiary", "uxConfirmBeneficiary", "uxMakePayment", "uxDeleteBeneficiary"}
            customer.Choose(radio)
            ' Each radio must render exactly one panel, named after the radio with "Panel"
            ' appended.
            Assert.Equal({radio & "Panel"}, panels.Where(Function(panel) customer.Shows(panel)))
        Next
    End Sub

    <Fact>
    Public Sub RegisteringABeneficiaryShowsItsNewIdAndCancelClearsTheBoxes()
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        customer.Choose("uxManageBeneficiary")
        ' The store refuses a second registration of the same account by the same user, so this
        ' passes only while ravi has no beneficiary with 100100003.
        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=Asha Fixed", "uxBeneficiaryAcNo=100100003")
        Assert.Matches("^Intra Bank Beneficiary registered successfully and your Beneficiary ID is \[ \d+ \]$", customer.Message)
        ' Joining the two values checks that both boxes were cleared after a successful
        ' registration.
        Assert.Equal("", customer.Value("uxBeneficiaryName") & customer.Value("uxBeneficiaryAcNo"))

        ' Cancel posts filled boxes, but they come back empty and the board stays hidden.
        customer.Click("uxCancelReg", "uxBeneficiaryName=Someone", "uxBeneficiaryAcNo=100100002")
        Assert.Equal("", customer.Value("uxBeneficiaryName") & customer.Value("uxBeneficiaryAcNo"))
        Assert.Null(customer.Message)
    End Sub

    <Fact>
    Public Sub RegisteringGivesAMessageForEmptyFieldsAndForAccountsTheServiceRefuses()
        Dim customer = Browser.SignIn("asha", "asha-login")
        customer.Choose("uxManageBeneficiary")
        ' The empty name is reported before the account number, and both are reported before the
        ' service is asked.
        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=", "uxBeneficiaryAcNo=200200003")
        Assert.Equal("Enter Beneficiary Name.", customer.Message)
        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=Ravi", "uxBeneficiaryAcNo=")
        Assert.Equal("Enter Beneficiary Account No.", customer.Message)
        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=Ravi", "uxBeneficiaryAcNo=999999999")
        Assert.Equal("Account number 999999999 is not held by the bank.", customer.Message)

        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=Ravi", "uxBeneficiaryAcNo=200200003")
        Assert.StartsWith("Intra Bank Beneficiary registered successfully", customer.Message)
        ' A different name does not matter, because duplicates are detected by user and account
        ' number only.
        customer.Click("uxRegBenefeciary", "uxBeneficiaryName=Ravi again", "uxBeneficiaryAcNo=200200003")
        Assert.Equal("Account number 200200003 is already your beneficiary.", customer.Message)
    End Sub

End Class
