''' <summary>
''' Accounting / Expenses: the ACCOUNTINGENTRY_EXPENSE rows, as the income tab shows its entries, plus
''' the effort (sale, purchase or listing) each expense was for. Given a client ID, only that
''' client's entries.
''' </summary>
Public Class tabAccountingEntriesExpense
    Inherits tabRecordList

    Private mstrClientID As String

    Public Sub New(ByVal clientID As String)
        MyBase.New("Expenses")
        mstrClientID = clientID
        toolNew.Visible = False
        toolEdit.Visible = False
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabAccountingEntriesIncome.EntriesSQL("ACCOUNTINGENTRY_EXPENSE", "EXPENSEEFFORT.Name AS [Effort], ", _
                  "LEFT JOIN EXPENSEEFFORT ON ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = EXPENSEEFFORT.ID ", mstrClientID)
        FillGrid(gridRecords, ListSQL, "Expense Record", tabAccountingEntriesIncome.ClientValues(mstrClientID))
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected expense entr(ies)") Then Exit Sub
        Dim objEntry As New ExpenseLedgerEntry(frmMain.objCulture)
        For Each strID As String In colIDs
            objEntry.ObjectID = strID
            objEntry.Delete()
        Next
        RefreshGrid()
    End Sub

End Class
