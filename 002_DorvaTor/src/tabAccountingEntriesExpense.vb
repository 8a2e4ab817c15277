''' <summary>
''' Accounting / Expenses: the ACCOUNTINGENTRY_EXPENSE rows, as the income tab shows its entries plus
''' the effort (sale, purchase or listing) each expense was for. Given a client ID, only that
''' client's entries.
''' </summary>
Public Class tabAccountingEntriesExpense
    Inherits tabTabBase

    Private mstrClientID As String
    Private mstrSortSetting As String = ""

    Public Sub New(ByVal clientID As String)
        MyBase.New()
        InitializeComponent()
        mstrClientID = clientID
        Header.CenterText = "Expense Entries"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Expense Record"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabAccountingEntriesIncome.EntriesSQL("ACCOUNTINGENTRY_EXPENSE", "EXPENSEEFFORT.Name AS [Effort], ", _
                  "LEFT JOIN EXPENSEEFFORT ON ACCOUNTINGENTRY_EXPENSE.ExpenseEffortID = EXPENSEEFFORT.ID ", mstrClientID)
        TabGridLists.ShowRows(Me, gridMain, TabGridLists.ReadTable(ListSQL, tabAccountingEntriesIncome.ClientValues(mstrClientID)), SingularName, mstrSortSetting)
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub DeleteTab()
        If TabGridLists.DeleteSelected(gridMain, Function() New ExpenseLedgerEntry(frmMain.objCulture)) Then RefreshGrid()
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
