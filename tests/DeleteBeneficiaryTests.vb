Imports Xunit

''' <summary>
''' In the same serial "Site" collection, because deletions change the shared bank store.
''' </summary>
<Collection("Site")>
Public Class DeleteBeneficiaryTests

    <Fact>
    Public Sub DeletingABeneficiaryAsksTheBrowserAndRemovesIt()
        Dim customer = Browser.SignIn("ravi", "ravi-login")
        customer.Register("Asha Current", "100100002")
        customer.Choose("uxDeleteBeneficiary")
        customer.SelectRow("uxDeleteBeneficiaryGrid", "100100002")
        Assert.Equal({"Asha Current", "100100002", "Pending"}, {customer.Value("uxdeleteBeneficiaryName"), customer.Value("uxdeleteBeneficiaryAccountNo"), customer.Value("uxdeleteBeneficiaryStatus")})
        Assert.Equal("Delete", customer.Value("uxDeleteConfirm"))
        ' Only the markup is checked here, which shows the Delete button carries a browser
        ' confirm() prompt.
        Assert.Contains("onclick=""return confirm(", customer.Tag("uxDeleteConfirm"))

        ' For Ravi, who has no profile password, one click deletes a pending beneficiary.
        customer.Click("uxDeleteConfirm")
        Assert.Equal("Intra Bank Beneficiary deleted successfully.", customer.Message)
        Assert.True(customer.Shows("uxDeleteBeneficiaryGrid"))
        Assert.DoesNotContain("100100002", customer.GridAccounts())
    End Sub

    <Fact>
    Public Sub CustomerWithAProfilePasswordDeletesOnlyWithTheRightOne()
        Dim customer = Browser.SignIn("asha", "asha-login")
        customer.Register("Holder Four", "300300004")
        customer.Choose("uxDeleteBeneficiary")
        customer.SelectRow("uxDeleteBeneficiaryGrid", "300300004")
        ' With a profile password, the first button reads "Confirm" with no prompt and only opens
        ' a second step. There the final button carries the confirm() prompt.
        Assert.Equal("Confirm", customer.Value("uxDeleteConfirm"))
        Assert.DoesNotContain("onclick", customer.Tag("uxDeleteConfirm"))

        customer.Click("uxDeleteConfirm")
        ' The second step shows the signed-in login id beside the profile password field.
        Assert.Equal("asha", customer.Value("uxdeleteLoginID"))
        Assert.Contains("onclick=""return confirm(", customer.Tag("uxDeleteFinal"))
        customer.Click("uxDeleteFinal", "uxdeleteProfilePassword=wrong")
        Assert.Equal("Invalid profile password.", customer.Message)
        ' After a refused password, cancelling returns to the grid, so the row must be selected
        ' again before retrying.
        customer.Click("uxdeleteFinalCancel")
        customer.SelectRow("uxDeleteBeneficiaryGrid", "300300004")

        customer.Click("uxDeleteConfirm")
        customer.Click("uxDeleteFinal", "uxdeleteProfilePassword=asha-profile")
        Assert.Equal("Intra Bank Beneficiary deleted successfully.", customer.Message)
        Assert.DoesNotContain("300300004", customer.GridAccounts())
    End Sub

End Class
