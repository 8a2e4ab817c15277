'Fees deducted from a commission: the standard fee schedule, unless the listing or client overrides it.
<Collection("User folder")>
Public Class StandardFeeTests

    <Fact>
    Public Sub CommissionFeesAreTheStandardFeesUnlessOverridden()
        Dim objData As New DorvaTor.DataAccess(BaseDialogTests.MainWindowDatabase())
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f1"", ""Desk"", 200, False)")
        objData.blnExecuteSQL("INSERT INTO STANDARDFEES (ID, FeeName, Amount, IsPercentage) VALUES (""f2"", ""Franchise"", 10, True)")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName) VALUES (""c1"", ""Ann"")")
        objData.Close()

        ' 200 flat plus 10% of 5000.
        Assert.Equal(700.0, DorvaTor.CommissionCalculator.GetTotalFeesForListing(False, "l1", 5000))
        Assert.Equal(0.0, DorvaTor.CommissionCalculator.GetTotalFeesForListing(True, "l1", 5000))
        Assert.Equal(0.0, DorvaTor.CommissionCalculator.GetTotalFeesForListing(False, "l1", 0))

        ' A client's own purchase fees start as a copy of the standard ones.
        Assert.Equal(0.0, DorvaTor.CommissionCalculator.GetTotalFeesForClient(True, "c1", 5000))
        DorvaTor.Client.DuplicateStandardFees("c1")
        Assert.Equal(700.0, DorvaTor.CommissionCalculator.GetTotalFeesForClient(True, "c1", 5000))
    End Sub

End Class
