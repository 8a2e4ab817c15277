Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The main window's marketing and accounting tabs: the rows each lists, and the dialogs its Edit opens.</summary>
<Collection("User folder")>
Public Class MarketingAccountingTabsTests

    Private Shared Sub Run(ByVal connection As String, ByVal ParamArray sql() As String)
        Dim data As New DorvaTor.DataAccess(connection)
        For Each strSQL As String In sql
            data.blnExecuteSQL(strSQL)
        Next
        data.Close()
    End Sub

    Private Shared Function Grid(ByVal tab As DorvaTor.tabTabBase) As GridEX
        Return CType(tab.GetType().GetProperty("gridRecords", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab), GridEX)
    End Function

    Private Shared Function Column(ByVal grid As GridEX, ByVal key As String) As List(Of String)
        Dim list As New List(Of String)
        For i As Integer = 0 To grid.RowCount - 1
            grid.Row = i
            list.Add(grid.SelectedItems(0).GetRow.Cells(key).Text)
        Next
        Return list
    End Function

    ''' <summary>Runs the tab's Edit on its first row and returns the text of the named box of the dialog it opened.</summary>
    Private Shared Function EditShows(Of T As Form)(ByVal tab As DorvaTor.tabTabBase, ByVal box As String) As String
        Dim strShown As String = Nothing
        Grid(tab).Row = 0
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                           strShown = CType(f.GetType().GetProperty(box, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Control).Text
                                           f.Close()
                                       Next
                                   End Sub
            timer.Start()
            tab.EditTab()
        End Using
        Return strShown
    End Function

    <Fact>
    Public Sub IncomeTabListsTheIncomeEntriesAndAClientsOwnOnly()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Run(strConnection, "INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, IsActive) VALUES (""p1"", ""2026"", True)",
            "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName) VALUES (""a1"", ""Commissions"")",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")",
            "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, EntryDate, Description, AccountID, Amount, ClientID) VALUES (""i1"", ""p1"", ""2026-12-01"", ""Lee closing"", ""a1"", 9000, ""c1"")",
            "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, EntryDate, Description, AccountID, Amount) VALUES (""i2"", ""p1"", ""2026-12-02"", ""Referral"", ""a1"", 500)",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, EntryDate, Description, AccountID, Amount) VALUES (""e1"", ""p1"", ""2026-12-03"", ""Signs"", ""a1"", 80)")

        Dim tab As New DorvaTor.tabAccountingEntriesIncome("")
        Assert.Equal("Income", tab.TabPage.Key)
        Assert.Equal({"Lee closing", "Referral"}, Column(Grid(tab), "Description"))
        Assert.Equal({"Commissions", "Commissions"}, Column(Grid(tab), "Account"))
        Assert.StartsWith("2 Income Records", Grid(tab).BuiltInTexts(GridEXBuiltInText.Grouping))

        Dim clientTab As New DorvaTor.tabAccountingEntriesIncome("c1")
        Assert.Equal({"Lee, Ann"}, Column(Grid(clientTab), "Client"))
        Assert.Equal({"Signs"}, Column(Grid(New DorvaTor.tabAccountingEntriesExpense("")), "Description"))
    End Sub

    <Fact>
    Public Sub CommissionThisMonthShowsOnlyThisMonthsSalesAtTheListingsOwnRate()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim strThisMonth As String = """" & Today.ToString("yyyy-MM") & "-01"""
        Run(strConnection, "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlySold, HomeSaleDate, HomeSalePrice, UseCustomCommission) VALUES (""h1"", ""c1"", ""1 Elm St"", True, " & strThisMonth & ", 200000, True)",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlySold, HomeSaleDate, HomeSalePrice) VALUES (""h2"", ""c1"", ""9 Oak Rd"", True, ""2019-05-01"", 300000)",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, Address, CurrentlyListed, HomeListingDate, ListingPrice) VALUES (""h3"", ""c1"", ""4 Ash Ave"", True, " & strThisMonth & ", 100000)",
            "INSERT INTO LISTING_COMMISSION VALUES (""lc1"", ""h1"", False, True, False, 0, 0, 0, 5, 0, ""0"", ""0"")")

        Dim tab As New DorvaTor.tabCommission(DorvaTor.Enumerations.CommissionTabRangeType.CurrentMonth, False)
        Assert.Equal("Commission This Month", tab.TabPage.Key)
        Assert.Equal({"1 Elm St"}, Column(Grid(tab), "Address"))
        Assert.Equal(10000D, CDec(Grid(tab).SelectedItems(0).GetRow.Cells("Commission").Value))
        Assert.Equal("200000", EditShows(Of DorvaTor.frmListing)(tab, "txtSalePrice"))

        Dim allTab As New DorvaTor.tabCommission(DorvaTor.Enumerations.CommissionTabRangeType.All, False)
        Assert.Equal({"1 Elm St", "9 Oak Rd"}, Column(Grid(allTab), "Address").OrderBy(Function(s) s))
        Dim valueTab As New DorvaTor.tabCommissionValue(DorvaTor.Enumerations.CommissionTabRangeType.YTD, True)
        Assert.Equal("Commission Value YTD", valueTab.TabPage.Key)
        Assert.Equal({"4 Ash Ave"}, Column(Grid(valueTab), "Address"))
    End Sub

    <Fact>
    Public Sub EmailTemplatesTabListsTheTemplatesAndItsEditOpensTheTemplate()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Run(strConnection, "DELETE * FROM EMAILTEMPLATES",
            "INSERT INTO EMAILTEMPLATES (ID, TemplateName, Subject, DocumentHTML, UseHTML) VALUES (""t1"", ""Open house"", ""Come by"", ""&lt;p&gt;Hi&lt;/p&gt;"", True)")

        Dim tab As New DorvaTor.tabEmailTemplates()
        Assert.Equal({"Open house"}, Column(Grid(tab), "Name"))
        Assert.Equal("Open house", EditShows(Of DorvaTor.frmEmailTemplate)(tab, "txtName"))
    End Sub

    <Fact>
    Public Sub MailingLabelsTabListsTheLabelsAndItsEditOpensTheLabel()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Run(strConnection, "DELETE * FROM MailingLabel",
            "INSERT INTO MailingLabel (ID, ProductCategory, ProductNumber, NumberAcross, NumberDown, Width, Height) VALUES (""l1"", ""Address"", ""5160"", 3, 10, 2.625, 1)")

        Dim tab As New DorvaTor.tabMailingLabels()
        Assert.Equal({"5160"}, Column(Grid(tab), "Product Number"))
        Assert.Equal("Address", EditShows(Of DorvaTor.frmMailingLabel)(tab, "txtCategory"))
    End Sub

    <Fact>
    Public Sub PrintLabelsFillsTheLabelForEachClientFromTheChosenStart()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Run(strConnection, "DELETE * FROM CUSTOMER", "DELETE * FROM MailingLabel",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee""), (""c2"", ""Bob"", ""Moss"")",
            "INSERT INTO MailingLabel (ID, ProductCategory, NumberAcross, NumberDown, Width, Height, HorizontalPitch, VerticalPitch, LabelText) VALUES (""l1"", ""Address"", 3, 10, 2.6, 1, 2.75, 1, ""Dear [Client FName] [Client LName]"")")
        Dim tab As New DorvaTor.tabMailingLabels()
        Dim pages As Integer = 0
        Dim doc = CType(tab.GetType().GetProperty("LabelDocument", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab), Drawing.Printing.PrintDocument)
        AddHandler doc.PrintPage, Sub(sender, e) pages += 1
        Grid(tab).Row = 0
        Using timer As New Timer() With {.Interval = 200}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of DorvaTor.frmLabelPrintStartSettings)().ToList()
                                           CType(f.GetType().GetProperty("txtStartCol", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), TextBox).Text = "3"
                                           CType(f.GetType().GetProperty("btnOK", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f), Button).PerformClick()
                                       Next
                                       For Each f In Application.OpenForms.OfType(Of PrintPreviewDialog)().ToList()
                                           If pages > 0 Then f.Close()
                                       Next
                                   End Sub
            timer.Start()
            CType(tab.GetType().GetProperty("toolPrintLabels", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(tab), ToolStripButton).PerformClick()
        End Using
        Dim fields = tab.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
        Assert.Equal({"Dear Ann Lee", "Dear Bob Moss"}, CType(fields.First(Function(f) f.Name = "mcolMergedTexts").GetValue(tab), List(Of String)))
        Assert.Equal(2, fields.First(Function(f) f.Name = "mintStartSkip").GetValue(tab))
        Assert.Equal(1, pages)
    End Sub

End Class
