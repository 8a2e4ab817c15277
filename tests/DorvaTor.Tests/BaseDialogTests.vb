Imports System.IO
Imports System.Reflection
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

    'The main window's Culture (frmMain.objCulture, a Friend of the default instance), which the data
    'classes read, pointed at a fresh copy of the shipped database.
    Friend Shared Function MainWindowDatabase() As String
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As Object = WithUserFolder(Function() objForms.GetType().GetProperty("frmMain").GetValue(objForms))
        Dim objCulture As DorvaTor.Culture = GetType(DorvaTor.frmMain).GetField("objCulture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objMain)
        objCulture.DatabaseConnString = DatabaseTests.FreshDatabase()
        Return objCulture.DatabaseConnString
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

    <Fact>
    Public Sub TemplateGroupDialogAddsAGroupAndRenamesIt()
        Dim strConnection As String = MainWindowDatabase()
        Using frm As New DorvaTor.frmTemplateType(DorvaTor.Enumerations.DialogMode.NewRecord)
            frm.Show()
            Assert.Equal("Add New Template Group", frm.Text)
            frm.Controls.Find("txtName", True)(0).Text = "Open house letters"
            CType(frm.Controls.Find("OK_Button", True)(0), Button).PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using
        Dim strID As String = DorvaTor.Culture.GetTextField("EMAILTEMPLATE_TYPE", "ID", "TemplateType = ""Open house letters""", strConnection, "", "")
        Assert.NotEqual("", strID)

        Using frm As New DorvaTor.frmTemplateType(DorvaTor.Enumerations.DialogMode.EditRecord, strID)
            frm.Show()
            Assert.Equal("Edit Template Group - Open house letters", frm.Text)
            frm.Controls.Find("txtName", True)(0).Text = "Viewing letters"
            CType(frm.Controls.Find("OK_Button", True)(0), Button).PerformClick()
        End Using
        Assert.Equal("Viewing letters", DorvaTor.Culture.GetTextField("EMAILTEMPLATE_TYPE", "TemplateType", "ID = """ & strID & """", strConnection, "", ""))
    End Sub

End Class
