Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The income and expense entry dialog, opened by the Accounting / Income and / Expenses tabs' New and Edit.</summary>
<Collection("User folder")>
Public Class LedgerEntryTests

    ''' <summary>A fresh database with an active period, an income and an expense account, and a client; income tax at 5 % and 7 %, expense tax at 10 % and 0 %.</summary>
    Private Shared Function Prepare(ByVal ParamArray sql() As String) As DorvaTor.Culture
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Dim data As New DorvaTor.DataAccess(culture.DatabaseConnString)
        For Each strSQL As String In {"INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, StartDate, IsActive) VALUES (""p0"", ""2025"", ""2025-01-01"", False), (""p1"", ""2026"", ""2026-01-01"", True)",
                                      "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName, AccountTypeID) VALUES (""a1"", ""Commissions"", ""c5a8e62a-17d9-4836-bafb-06e882a324dd""), (""a2"", ""Advertising"", ""d6b9f73b-28ea-4947-8b0c-17f993b435ee"")",
                                      "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")"}.Concat(sql)
            data.blnExecuteSQL(strSQL)
        Next
        data.Close()
        culture.AccountingSettings = New DorvaTor.AccountingSettings With {.IncomeGSTRate = 5, .IncomeProvStateTaxRate = 7, .ExpenseGSTRate = 10}
        Return culture
    End Function

    ''' <summary>Runs the tab's job while a timer hands the entry dialog it opens to fill (which presses OK or Cancel).</summary>
    Private Shared Sub AnswerDialog(ByVal fill As Action(Of DorvaTor.frmLedgerEntry), ByVal job As Action)
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of DorvaTor.frmLedgerEntry)().ToList()
                                           timer.Stop()
                                           fill(f)
                                       Next
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function Column(ByVal tab As DorvaTor.tabTabBase, ByVal key As String) As List(Of String)
        Dim grid = CType(tab.GetType().GetProperty("gridRecords", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab), GridEX)
        Dim list As New List(Of String)
        For i As Integer = 0 To grid.RowCount - 1
            grid.Row = i
            list.Add(grid.SelectedItems(0).GetRow.Cells(key).Text)
        Next
        Return list
    End Function

    Private Shared Function Text(ByVal culture As DorvaTor.Culture, ByVal table As String, ByVal column As String) As String
        Return DorvaTor.Culture.GetTextField(table, column, "True", culture.DatabaseConnString, "", "")
    End Function

    <Fact>
    Public Sub NewOnTheIncomeTabSavesAnEntryInTheActivePeriodWithTheSettingsTaxAndListsIt()
        Dim culture = Prepare()
        Dim tab As New DorvaTor.tabAccountingEntriesIncome("")
        Dim accounts As String() = Nothing
        AnswerDialog(Sub(f)
                         Assert.Equal("2026", Find(Of ComboBox)(f, "cboPeriod").Text)
                         accounts = Find(Of ComboBox)(f, "cboAccount").Items.Cast(Of String)().ToArray()
                         Find(Of ComboBox)(f, "cboAccount").SelectedIndex = 0
                         Find(Of ComboBox)(f, "cboClient").SelectedIndex = 1
                         Find(Of TextBox)(f, "txtAmount").Text = "200"
                         Find(Of TextBox)(f, "txtDescription").Text = "Lee closing"
                         f.OK_Button.PerformClick()
                     End Sub, Sub() tab.NewTab())

        Assert.Equal({"Commissions"}, accounts)
        Assert.Equal({"Lee closing"}, Column(tab, "Description"))
        Assert.Equal({"Lee, Ann"}, Column(tab, "Client"))
        Assert.Equal({"2026"}, Column(tab, "Period"))
        Assert.Equal(10D, CDec(Text(culture, "ACCOUNTINGENTRY_INCOME", "GST")))
        Assert.Equal(14D, CDec(Text(culture, "ACCOUNTINGENTRY_INCOME", "ProvStateTax")))
    End Sub

    <Fact>
    Public Sub EditOnTheExpensesTabChangesTheEntryAndKeepsItsListing()
        Dim culture = Prepare("INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, EntryDate, Description, AccountID, Amount, GST, ProvStateTax, ListingID) VALUES (""e1"", ""p0"", ""2025-06-03"", ""Signs"", ""a2"", 80, 8, 0, ""h1"")")
        Dim tab As New DorvaTor.tabAccountingEntriesExpense("")
        Column(tab, "Description") ' selects the row Edit opens
        AnswerDialog(Sub(f)
                         Assert.Equal("Signs", Find(Of TextBox)(f, "txtDescription").Text)
                         Assert.Equal("2025", Find(Of ComboBox)(f, "cboPeriod").Text)
                         Find(Of TextBox)(f, "txtDescription").Text = "Lawn signs"
                         Find(Of TextBox)(f, "txtAmount").Text = "120"
                         Find(Of ComboBox)(f, "cboEffort").Text = "Listing"
                         f.OK_Button.PerformClick()
                     End Sub, Sub() tab.EditTab())

        Assert.Equal({"Lawn signs"}, Column(tab, "Description"))
        Assert.Equal({"Listing"}, Column(tab, "Effort"))
        Assert.Equal(12D, CDec(Text(culture, "ACCOUNTINGENTRY_EXPENSE", "GST")))
        Assert.Equal(New Date(2025, 6, 3), CDate(Text(culture, "ACCOUNTINGENTRY_EXPENSE", "EntryDate")))
        Assert.Equal("h1", Text(culture, "ACCOUNTINGENTRY_EXPENSE", "ListingID"))
    End Sub

    <Fact>
    Public Sub AnAmountThatIsNotANumberIsRefusedAndNothingIsSaved()
        Dim culture = Prepare()
        Dim tab As New DorvaTor.tabAccountingEntriesIncome("")
        Dim stillOpen As Boolean
        Dim boxes As Integer = DatabaseTests.AnsweringMessageBoxes(
            Sub() AnswerDialog(Sub(f)
                                   Find(Of ComboBox)(f, "cboAccount").SelectedIndex = 0
                                   Find(Of TextBox)(f, "txtAmount").Text = "12,5x"
                                   f.OK_Button.PerformClick()
                                   stillOpen = f.Visible
                                   f.Cancel_Button.PerformClick()
                               End Sub, Sub() tab.NewTab()), "OK")
        Assert.Equal(1, boxes)
        Assert.True(stillOpen)
        Assert.Equal(0, DorvaTor.Culture.GetRecordCount("ACCOUNTINGENTRY_INCOME", "True", culture.DatabaseConnString))
    End Sub

End Class
