''' <summary>
''' Shows four tax rates from a shared Culture's AccountingSettings for editing and writes the
''' edited values back to that object and to the database. The constructor stores the Culture and
''' fills the text boxes from it. OK runs Save, which turns blank or non-numeric entries into 0,
''' copies the text into AccountingSettings and stores each rate under the ACCOUNTINGSETTINGS group,
''' then closes the dialog with DialogResult.OK.
''' </summary>
Public Class frmAccountingSettings
    Inherits dlgBaseDialog
    Private mobjCulture As Culture

    Protected Overrides Function Save() As Boolean
        ' Text that is empty or fails IsNumeric becomes 0, so each assignment to a setting below
        ' gets a number; for example, "abc" is saved as 0.
        If txtExpenseGSTRate.Text.Length = 0 Or Not IsNumeric(txtExpenseGSTRate.Text) Then txtExpenseGSTRate.Text = 0
        If txtExpenseProvStateTaxRate.Text.Length = 0 Or Not IsNumeric(txtExpenseProvStateTaxRate.Text) Then txtExpenseProvStateTaxRate.Text = 0
        If txtIncomeGSTRate.Text.Length = 0 Or Not IsNumeric(txtIncomeGSTRate.Text) Then txtIncomeGSTRate.Text = 0
        If txtIncomeProvStateTaxRate.Text.Length = 0 Or Not IsNumeric(txtIncomeProvStateTaxRate.Text) Then txtIncomeProvStateTaxRate.Text = 0
        With mobjCulture.AccountingSettings
            .ExpenseGSTRate = txtExpenseGSTRate.Text
            .ExpenseProvStateTaxRate = txtExpenseProvStateTaxRate.Text
            .IncomeProvStateTaxRate = txtIncomeProvStateTaxRate.Text
            .IncomeGSTRate = txtIncomeGSTRate.Text
        End With
        ' Each rate is written from the settings object, not the text box, so the database gets
        ' the setting's own ToString form of the value.
        mobjCulture.SaveSettingToDatabase("ExpenseGSTRate", mobjCulture.AccountingSettings.ExpenseGSTRate.ToString, "ACCOUNTINGSETTINGS")
        mobjCulture.SaveSettingToDatabase("ExpenseProvStateTaxRate", mobjCulture.AccountingSettings.ExpenseProvStateTaxRate.ToString, "ACCOUNTINGSETTINGS")
        mobjCulture.SaveSettingToDatabase("IncomeGSTRate", mobjCulture.AccountingSettings.IncomeGSTRate.ToString, "ACCOUNTINGSETTINGS")
        mobjCulture.SaveSettingToDatabase("IncomeProvStateTaxRate", mobjCulture.AccountingSettings.IncomeProvStateTaxRate.ToString, "ACCOUNTINGSETTINGS")
    End Function
    '-------------------------------------------------------------------------------------------
    'Purpose: special CTOR for this form because it needs access to the Culture
    '-------------------------------------------------------------------------------------------
    Public Sub New(ByRef argCulture As Culture)
        InitializeComponent()
        ' The Culture must be stored before PopulateData runs, because PopulateData reads its
        ' AccountingSettings.
        mobjCulture = argCulture
        PopulateData()
    End Sub

    '-------------------------------------------------------------------------------------------
    'Purpose: render data into controls
    '-------------------------------------------------------------------------------------------
    Private Sub PopulateData()
        With mobjCulture.AccountingSettings
            txtExpenseGSTRate.Text = .ExpenseGSTRate.ToString
            txtExpenseProvStateTaxRate.Text = .ExpenseProvStateTaxRate.ToString
            txtIncomeGSTRate.Text = .IncomeGSTRate.ToString
            txtIncomeProvStateTaxRate.Text = .IncomeProvStateTaxRate.ToString
        End With
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No Save runs on this path, so edits made in the text boxes are discarded.
        MyBase.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' DialogResult is set to OK only after Save returns, so a caller that sees OK knows the
        ' settings were written.
        Save()
        MyBase.DialogResult = System.Windows.Forms.DialogResult.OK
        MyBase.Close()
    End Sub
End Class
