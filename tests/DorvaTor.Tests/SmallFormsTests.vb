Imports System.IO
Imports System.Windows.Forms

'Help > About, Help > Register, Tools > Mortgage Payment Calculator and Clients > Mapping.
<Collection("User folder")>
Public Class SmallFormsTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return CType(frm.Controls.Find(strName, True)(0), T)
    End Function

    <Fact>
    Public Sub AboutShowsTheTrialEditionWithoutALicence()
        BaseDialogTests.MainWindowDatabase()
        Using frm As New DorvaTor.frmHelpAbout()
            frm.Show()
            Assert.Equal("Edition: TRIAL", Find(Of Control)(frm, "lblEdition").Text)
        End Using
    End Sub

    <Fact>
    Public Sub RegisterWithoutTheLicensingServiceWritesNoLicenceAndStaysTrial()
        Dim objCulture As DorvaTor.Culture = BaseDialogTests.WithUserFolder(Function() New DorvaTor.Culture())
        Dim strLicence As String = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "DorvaTor.lic")
        Using frm As New DorvaTor.frmRegister(objCulture)
            frm.Show()
            Find(Of Control)(frm, "txtName").Text = "A. Agent"
            Find(Of Control)(frm, "txtLicenseKey").Text = "KEY-1234"
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() CType(Find(Of Control)(frm, "btnRegister"), Button).PerformClick()))
            Assert.NotEqual(DialogResult.OK, frm.DialogResult)
        End Using
        Assert.False(File.Exists(strLicence))
    End Sub

    <Fact>
    Public Sub MortgageCalculatorShowsTheMonthlyPayment()
        Using frm As New DorvaTor.frmMortgageCalculator()
            frm.Show()
            Find(Of Control)(frm, "calcPrincipal").Text = "100000"
            Find(Of Control)(frm, "calcRate").Text = "6"
            Find(Of Control)(frm, "calcYears").Text = "25"
            CType(Find(Of Control)(frm, "btnCalculate"), Button).PerformClick()
            Assert.Equal("Payment: " & FormatCurrency(644.3, 2), Find(Of Control)(frm, "lblPayment").Text)
            ' Without a loan amount there is no payment to show.
            Find(Of Control)(frm, "calcPrincipal").Text = ""
            CType(Find(Of Control)(frm, "btnCalculate"), Button).PerformClick()
            Assert.StartsWith("Enter the loan amount", Find(Of Control)(frm, "lblPayment").Text)
        End Using
    End Sub

    <Fact>
    Public Sub MappingListsTheClientsOrTheOneGiven()
        Dim objData As New DorvaTor.DataAccess(BaseDialogTests.MainWindowDatabase())
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, Address1, City) VALUES (""m1"", ""Ann"", ""Zed"", ""1 Main St"", ""Ottawa"")")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, Address1, City) VALUES (""m2"", ""Bob"", ""Abel"", ""2 King St"", ""Perth"")")
        objData.Close()
        Using frm As New DorvaTor.frmMapping("")
            frm.Show()
            Assert.Equal({"Abel, Bob - 2 King St, Perth", "Zed, Ann - 1 Main St, Ottawa"}, CType(Find(Of Control)(frm, "lstAddresses"), ListBox).Items.Cast(Of String)().ToArray())
        End Using
        Using frm As New DorvaTor.frmMapping("m1")
            frm.Show()
            Assert.Equal(1, CType(Find(Of Control)(frm, "lstAddresses"), ListBox).Items.Count)
        End Using
    End Sub

End Class
