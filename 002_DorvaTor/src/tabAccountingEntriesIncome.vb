''' <summary>
''' Accounting / Income: the ACCOUNTINGENTRY_INCOME rows with their period, account, sub-account and
''' client, the columns the income reports print. Given a client ID, only that client's entries.
''' New and Edit open frmLedgerEntry; Delete removes the selected entries. The expense tab is the
''' same list of its own table.
''' </summary>
Public Class tabAccountingEntriesIncome
    Inherits tabRecordList

    Protected mstrClientID As String
    Protected mblnExpense As Boolean

    Public Sub New(ByVal clientID As String)
        Me.New("Income", clientID, False)
    End Sub

    Protected Sub New(ByVal title As String, ByVal clientID As String, ByVal isExpense As Boolean)
        MyBase.New(title)
        mstrClientID = clientID
        mblnExpense = isExpense
        RefreshGrid(True)
    End Sub

    ''' <summary>
    ''' The entries of one ledger table (income or expense), joined as the accounting reports join
    ''' them, with the given extra columns and join. A client's ID, when given, is the one "?" value.
    ''' </summary>
    Friend Shared Function EntriesSQL(ByVal table As String, ByVal extraColumns As String, ByVal extraJoin As String, ByVal clientID As String) As String
        Return "SELECT " & table & ".ID, ACCOUNTINGPERIOD.PeriodName AS [Period], " & table & ".EntryDate AS [Entry Date], " & _
               table & ".CheckNum AS [Check #], " & table & ".Description, ACCOUNTLEVEL1.AccountName AS [Account], " & _
               "ACCOUNTLEVEL2.AccountName AS [Sub-Account], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], " & extraColumns & _
               table & ".Amount, " & table & ".GST, " & table & ".ProvStateTax AS [Prov/State Tax], " & table & ".EntryMemo AS [Memo] " & _
               "FROM " & IIf(extraJoin = "", "", "(").ToString & "(((" & table & " LEFT JOIN ACCOUNTINGPERIOD ON " & table & ".AccountingPeriodID = ACCOUNTINGPERIOD.ID) " & _
               "LEFT JOIN ACCOUNTLEVEL1 ON " & table & ".AccountID = ACCOUNTLEVEL1.ID) " & _
               "LEFT JOIN ACCOUNTLEVEL2 ON " & table & ".SubAccountID = ACCOUNTLEVEL2.ID) " & _
               "LEFT JOIN CUSTOMER ON " & table & ".ClientID = CUSTOMER.ID" & IIf(extraJoin = "", " ", ") ").ToString & extraJoin & _
               IIf(clientID = "", "", "WHERE " & table & ".ClientID = ? ").ToString & "ORDER BY " & table & ".EntryDate"
    End Function

    ''' <summary>The "?" values of EntriesSQL: the client's ID, or none.</summary>
    Friend Shared Function ClientValues(ByVal clientID As String) As Object()
        If clientID = "" Then Return New Object() {}
        Return New Object() {clientID}
    End Function

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = EntriesSQL("ACCOUNTINGENTRY_INCOME", "", "", mstrClientID)
        FillGrid(gridRecords, ListSQL, "Income Record", ClientValues(mstrClientID))
    End Sub

    ''' <summary>New and Edit open the entry dialog (a new entry for this tab's client, if any) and refresh on OK.</summary>
    Public Overrides Sub NewRecord()
        Using frm As New frmLedgerEntry(Enumerations.DialogMode.NewRecord, mblnExpense, Nothing, mstrClientID)
            If frm.ShowDialog() = DialogResult.OK Then RefreshGrid()
        End Using
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Using frm As New frmLedgerEntry(Enumerations.DialogMode.EditRecord, mblnExpense, colIDs(0), mstrClientID)
            If frm.ShowDialog() = DialogResult.OK Then RefreshGrid()
        End Using
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & IIf(mblnExpense, " selected expense entr(ies)", " selected income entr(ies)").ToString) Then Exit Sub
        Dim objEntry As LedgerEntry = If(mblnExpense, CType(New ExpenseLedgerEntry(frmMain.objCulture), LedgerEntry), New IncomeLedgerEntry(frmMain.objCulture))
        For Each strID As String In colIDs
            objEntry.ObjectID = strID
            objEntry.Delete()
        Next
        RefreshGrid()
    End Sub

End Class
