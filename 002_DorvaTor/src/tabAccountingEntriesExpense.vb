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
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabAccountingEntriesIncome.EntriesSQL("ACCOUNTINGENTRY_EXPENSE", "EXPENSEEFFORT.Name AS [Effort], ", _
                  "LEFT JOIN EXPENSEEFFORT ON ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = EXPENSEEFFORT.ID ", mstrClientID)
        FillGrid(gridRecords, ListSQL, "Expense Record", tabAccountingEntriesIncome.ClientValues(mstrClientID))
    End Sub

    ''' <summary>New and Edit open the entry dialog (a new entry for this tab's client, if any) and refresh on OK.</summary>
    Public Overrides Sub NewRecord()
        Using frm As New frmLedgerEntry(Enumerations.DialogMode.NewRecord, True, Nothing, mstrClientID)
            If frm.ShowDialog() = DialogResult.OK Then RefreshGrid()
        End Using
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Using frm As New frmLedgerEntry(Enumerations.DialogMode.EditRecord, True, colIDs(0), mstrClientID)
            If frm.ShowDialog() = DialogResult.OK Then RefreshGrid()
        End Using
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
