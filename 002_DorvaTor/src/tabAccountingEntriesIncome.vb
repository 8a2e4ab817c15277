''' <summary>
''' Accounting / Income: the ACCOUNTINGENTRY_INCOME rows with their period, account, sub-account and
''' client, the columns the income reports print. Given a client ID, only that client's entries.
''' </summary>
Public Class tabAccountingEntriesIncome
    Inherits tabTabBase

    Private mstrClientID As String
    Private mstrSortSetting As String = ""

    Public Sub New(ByVal clientID As String)
        MyBase.New()
        InitializeComponent()
        mstrClientID = clientID
        Header.CenterText = "Income Entries"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Income Record"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    ''' <summary>
    ''' The entries of one ledger table (income or expense), joined as the accounting reports join
    ''' them; extra columns and joins come first and last. The client's ID, when one is given, is
    ''' the one "?" value.
    ''' </summary>
    Friend Shared Function EntriesSQL(ByVal table As String, ByVal extraColumns As String, ByVal extraJoin As String, ByVal clientID As String) As String
        Return "SELECT " & table & ".ID, ACCOUNTINGPERIOD.PeriodName AS [Period], " & table & ".EntryDate AS [Entry Date], " & _
               table & ".CheckNum AS [Check #], " & table & ".Description, ACCOUNTLEVEL1.AccountName AS [Account], " & _
               "ACCOUNTLEVEL2.AccountName AS [Sub-Account], CUSTOMER.LastName & "", "" & CUSTOMER.FirstName AS [Client], " & extraColumns & _
               table & ".Amount, " & table & ".GST, " & table & ".ProvStateTax AS [Prov/State Tax], " & table & ".EntryMemo AS [Memo] " & _
               "FROM " & IIf(extraJoin = "", "", "(").ToString & "(((" & table & " LEFT JOIN ACCOUNTINGPERIOD ON " & table & ".AccountingPeriodID = ACCOUNTINGPERIOD.ID) " & _
               "LEFT JOIN ACCOUNTLEVEL1 ON " & table & ".AccountID = ACCOUNTLEVEL1.ID) " & _
               "LEFT JOIN ACCOUNTLEVEL2 ON " & table & ".SubAccountID = ACCOUNTLEVEL2.ID) " & _
               "LEFT JOIN CUSTOMER ON " & table & ".ClientID = CUSTOMER.ID" & IIf(extraJoin = "", " ", ") ").ToString & extraJoin & _
               IIf(clientID = "", "", "WHERE " & table & ".ClientID = ? ").ToString & "ORDER BY " & table & ".EntryDate"
    End Function

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = EntriesSQL("ACCOUNTINGENTRY_INCOME", "", "", mstrClientID)
        TabGridLists.ShowRows(Me, gridMain, TabGridLists.ReadTable(ListSQL, ClientValues(mstrClientID)), SingularName, mstrSortSetting)
    End Sub

    ''' <summary>The "?" values of EntriesSQL: the client's ID, or none.</summary>
    Friend Shared Function ClientValues(ByVal clientID As String) As Object()
        If clientID = "" Then Return New Object() {}
        Return New Object() {clientID}
    End Function

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub DeleteTab()
        If TabGridLists.DeleteSelected(gridMain, Function() New IncomeLedgerEntry(frmMain.objCulture)) Then RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(TabPage.Text, gridMain, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridMain)
    End Sub
End Class
