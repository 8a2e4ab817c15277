Imports System.IO
Imports System.Windows.Forms

'The add/edit dialogs on dlgBaseDialog: OK runs the dialog's own Save.
'It points the user's folder (XDG_CONFIG_HOME) elsewhere.
<Collection("User folder")>
Public Class BaseDialogTests

    'Runs a part of the program's start with the user's folder (XDG_CONFIG_HOME) on a fresh copy of
    'the shipped database, and leaves it there for the tests beside it.
    Friend Shared Function WithUserFolder(Of T)(ByVal start As Func(Of T)) As T
        Dim strConfig As String = Path.Combine(Path.GetTempPath(), "dorvator-home-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(strConfig, "DorvaTor"))
        For Each strFile As String In {"database.mdb", "dorvator.udl"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, strFile), Path.Combine(strConfig, "DorvaTor", strFile))
        Next
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", strConfig)
        Return start()
    End Function

    <Fact>
    Public Sub TaxRateDialogSavesTheRatesOnOk()
        Dim objCulture As DorvaTor.Culture = WithUserFolder(Function() New DorvaTor.Culture())

        Using frm As New DorvaTor.frmAccountingSettings(objCulture)
            frm.Show()
            frm.Controls.Find("txtExpenseGSTRate", True)(0).Text = "5"
            frm.Controls.Find("txtExpenseProvStateTaxRate", True)(0).Text = "7.5"
            ' Blank or non-numeric rates are saved as 0.
            frm.Controls.Find("txtIncomeGSTRate", True)(0).Text = ""
            frm.Controls.Find("txtIncomeProvStateTaxRate", True)(0).Text = "abc"
            CType(frm.Controls.Find("btnOK", True)(0), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using

        Assert.Equal(5.0, objCulture.AccountingSettings.ExpenseGSTRate)
        Assert.Equal(0.0, objCulture.AccountingSettings.IncomeProvStateTaxRate)
        Assert.Equal("7.5", DorvaTor.Culture.GetTextField("ACCOUNTINGSETTINGS", "KeyValue", "KeyName = ""ExpenseProvStateTaxRate""", objCulture.DatabaseConnString, "", ""))
        Assert.Equal("0", DorvaTor.Culture.GetTextField("ACCOUNTINGSETTINGS", "KeyValue", "KeyName = ""IncomeGSTRate""", objCulture.DatabaseConnString, "", ""))
    End Sub

End Class
