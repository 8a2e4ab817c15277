''' <summary>
''' Accounting / Expenses: the ACCOUNTINGENTRY_EXPENSE rows, as the income tab shows its entries, plus
''' the effort (sale, purchase or listing) each expense was for. Given a client ID, only that
''' client's entries.
''' </summary>
Public Class tabAccountingEntriesExpense
    Inherits tabAccountingEntriesIncome

    Public Sub New(ByVal clientID As String)
        MyBase.New("Expenses", clientID, True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = EntriesSQL("ACCOUNTINGENTRY_EXPENSE", "EXPENSEEFFORT.Name AS [Effort], ", _
                  "LEFT JOIN EXPENSEEFFORT ON ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = EXPENSEEFFORT.ID ", mstrClientID)
        FillGrid(gridRecords, ListSQL, "Expense Record", ClientValues(mstrClientID))
    End Sub

End Class
