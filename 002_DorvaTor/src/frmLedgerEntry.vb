''' <summary>
''' Adds or edits an income or expense entry (IncomeLedgerEntry / ExpenseLedgerEntry) for the
''' Accounting / Income and / Expenses tabs. A new entry starts in the active accounting period; GST
''' and provincial tax follow the amount at the rates of the accounting settings, and can be changed.
''' The effort (sale, purchase or listing) is asked for expenses only.
''' </summary>
Public Class frmLedgerEntry
    Inherits dlgBaseDialog

    Private mblnExpense As Boolean
    Private mobjEntry As LedgerEntry
    ''' <summary>The row's values by column: the loaded row when editing, so columns the dialog doesn't show keep theirs.</summary>
    Private mobjValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>Parallel to each combo's items: the ID of item i.</summary>
    Private mcolPeriodIDs, mcolAccountIDs, mcolSubAccountIDs, mcolClientIDs, mcolEffortIDs As List(Of String)

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal argExpense As Boolean, ByVal ObjectId As String, ByVal argClientID As String)
        MyBase.New(argMode, IIf(argExpense, "Expense Entry", "Income Entry").ToString)
        InitializeComponent()
        mblnExpense = argExpense
        If argExpense Then mobjEntry = New ExpenseLedgerEntry(frmMain.objCulture) Else mobjEntry = New IncomeLedgerEntry(frmMain.objCulture)
        lblEffort.Visible = argExpense
        cboEffort.Visible = argExpense

        mcolPeriodIDs = FillList(cboPeriod, False, "SELECT ID, PeriodName AS Name FROM ACCOUNTINGPERIOD ORDER BY StartDate")
        mcolAccountIDs = FillList(cboAccount, False, "SELECT ACCOUNTLEVEL1.ID, ACCOUNTLEVEL1.AccountName AS Name FROM ACCOUNTLEVEL1 INNER JOIN ACCOUNTTYPE " & _
                                  "ON ACCOUNTLEVEL1.AccountTypeID = ACCOUNTTYPE.ID WHERE ACCOUNTTYPE.Type = ? ORDER BY ACCOUNTLEVEL1.AccountName", IIf(argExpense, "Expense", "Income"))
        mcolClientIDs = FillList(cboClient, True, "SELECT ID, LastName & ', ' & FirstName AS Name FROM CUSTOMER ORDER BY LastName, FirstName")
        mcolEffortIDs = FillList(cboEffort, True, "SELECT ID, Name FROM EXPENSEEFFORT ORDER BY Name")

        If argMode = Enumerations.DialogMode.EditRecord AndAlso ObjectId IsNot Nothing Then
            mobjEntry.ObjectID = ObjectId
            Dim dataRead As OleDb.OleDbDataReader = mobjEntry.GetRecord(ObjectId)
            While dataRead.Read()
                For i As Integer = 0 To dataRead.FieldCount - 1
                    mobjValues(dataRead.GetName(i)) = dataRead(i)
                Next
            End While
            dataRead.Close()
            mobjEntry.DataAccObject.Close()
            PopulateData()
        Else
            cboPeriod.SelectedIndex = mcolPeriodIDs.IndexOf(Culture.GetTextField("ACCOUNTINGPERIOD", "ID", "IsActive = True", frmMain.objCulture.DatabaseConnString, "", ""))
            cboClient.SelectedIndex = Math.Max(0, mcolClientIDs.IndexOf(argClientID))
            cboEffort.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>Shows the loaded row; the taxes go in after the amount, whose change works them out anew.</summary>
    Private Sub PopulateData()
        cboPeriod.SelectedIndex = mcolPeriodIDs.IndexOf(Value("AccountingPeriodID"))
        If Not IsDBNull(mobjValues("EntryDate")) Then dtpDate.Value = CDate(mobjValues("EntryDate"))
        cboAccount.SelectedIndex = mcolAccountIDs.IndexOf(Value("AccountID"))
        cboSubAccount.SelectedIndex = Math.Max(0, mcolSubAccountIDs.IndexOf(Value("SubAccountID")))
        cboClient.SelectedIndex = Math.Max(0, mcolClientIDs.IndexOf(Value("ClientID")))
        If mblnExpense Then cboEffort.SelectedIndex = Math.Max(0, mcolEffortIDs.IndexOf(Value("ExpenseEffortID")))
        txtAmount.Text = Value("Amount")
        txtGST.Text = Value("GST")
        txtProvStateTax.Text = Value("ProvStateTax")
        txtCheckNum.Text = Value("CheckNum")
        txtDescription.Text = Value("Description")
        txtMemo.Text = Value("EntryMemo")
    End Sub

    Private Function Value(ByVal argColumn As String) As String
        Return DataAccess.DBNz(mobjValues(argColumn))
    End Function

    ''' <summary>Lists the Name column of a query's rows in the combo (after a blank item if asked) and returns their IDs, item for item.</summary>
    Private Function FillList(ByVal argCombo As ComboBox, ByVal argBlankFirst As Boolean, ByVal argSQL As String, ByVal ParamArray argValues() As Object) As List(Of String)
        Dim colIDs As New List(Of String)
        argCombo.Items.Clear()
        If argBlankFirst Then
            argCombo.Items.Add("")
            colIDs.Add("")
        End If
        Using cn As New OleDb.OleDbConnection(frmMain.objCulture.DatabaseConnString)
            Dim objCommand As New OleDb.OleDbCommand(argSQL, cn)
            For Each objValue As Object In argValues
                objCommand.Parameters.AddWithValue("?", objValue)
            Next
            cn.Open()
            Using rdr As OleDb.OleDbDataReader = objCommand.ExecuteReader()
                While rdr.Read()
                    colIDs.Add(rdr("ID").ToString)
                    argCombo.Items.Add(DataAccess.DBNz(rdr("Name")))
                End While
            End Using
        End Using
        Return colIDs
    End Function

    ''' <summary>The sub-accounts of the chosen account.</summary>
    Private Sub cboAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboAccount.SelectedIndexChanged
        Dim strAccountID As String = ""
        If cboAccount.SelectedIndex >= 0 Then strAccountID = mcolAccountIDs(cboAccount.SelectedIndex)
        mcolSubAccountIDs = FillList(cboSubAccount, True, "SELECT ID, AccountName AS Name FROM ACCOUNTLEVEL2 WHERE ParentAccountID = ? ORDER BY AccountName", strAccountID)
        cboSubAccount.SelectedIndex = 0
    End Sub

    ''' <summary>GST and provincial tax on the amount, at the settings' percentage rates for income or expenses.</summary>
    Private Sub txtAmount_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtAmount.TextChanged
        If Not IsNumeric(txtAmount.Text) Then Exit Sub
        Dim dblGSTRate, dblProvStateTaxRate As Double
        With frmMain.objCulture.AccountingSettings
            dblGSTRate = IIf(mblnExpense, .ExpenseGSTRate, .IncomeGSTRate)
            dblProvStateTaxRate = IIf(mblnExpense, .ExpenseProvStateTaxRate, .IncomeProvStateTaxRate)
        End With
        txtGST.Text = Math.Round(CDbl(txtAmount.Text) * dblGSTRate / 100, 2).ToString
        txtProvStateTax.Text = Math.Round(CDbl(txtAmount.Text) * dblProvStateTaxRate / 100, 2).ToString
    End Sub

    Protected Overrides Function Save() As Boolean
        If cboPeriod.SelectedIndex < 0 OrElse cboAccount.SelectedIndex < 0 Then
            MessageBox.Show("An Accounting Period and an Account are required for an entry", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        For Each objBox As TextBox In New TextBox() {txtAmount, txtGST, txtProvStateTax}
            If Not IsNumeric(objBox.Text) Then
                MessageBox.Show("The " & Controls("lbl" & objBox.Name.Substring(3)).Text & " must be a number", "Invalid Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                objBox.Focus()
                Return False
            End If
        Next

        mobjValues("AccountingPeriodID") = mcolPeriodIDs(cboPeriod.SelectedIndex)
        mobjValues("EntryDate") = dtpDate.Value.Date
        mobjValues("AccountID") = mcolAccountIDs(cboAccount.SelectedIndex)
        mobjValues("SubAccountID") = ChosenID(cboSubAccount, mcolSubAccountIDs)
        mobjValues("ClientID") = ChosenID(cboClient, mcolClientIDs)
        mobjValues("ExpenseEffortID") = ChosenID(cboEffort, mcolEffortIDs)
        mobjValues("Amount") = CDec(txtAmount.Text)
        mobjValues("GST") = CDec(txtGST.Text)
        mobjValues("ProvStateTax") = CDec(txtProvStateTax.Text)
        mobjValues("CheckNum") = txtCheckNum.Text
        mobjValues("Description") = txtDescription.Text
        mobjValues("EntryMemo") = txtMemo.Text
        Return mobjEntry.Save(mobjValues, Mode = Enumerations.DialogMode.NewRecord)
    End Function

    ''' <summary>The ID of an optional combo's item, or Null for its blank first item.</summary>
    Private Shared Function ChosenID(ByVal argCombo As ComboBox, ByVal argIDs As List(Of String)) As Object
        If argCombo.SelectedIndex <= 0 Then Return DBNull.Value
        Return argIDs(argCombo.SelectedIndex)
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.Save() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

End Class
