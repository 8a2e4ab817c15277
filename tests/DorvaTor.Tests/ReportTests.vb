Imports System.Windows.Forms

'The report jobs: each report's own code run in frmReportViewer, as the main window opens it, on a
'fresh database; what the report printed is read back from its document's pages.
Public Class ReportTests

    Shared Sub New()
        'The viewer's client chooser lists the clients of the main window's database.
        TestUserFolder.UseFreshCopy()
    End Sub

    Private Shared Function Run(ByVal sql As String()) As String
        Dim strConnection As String = DatabaseTests.FreshDatabase()
        Dim objData As New DorvaTor.DataAccess(strConnection)
        For Each strStatement As String In sql
            objData.blnExecuteSQL(strStatement)
        Next
        objData.Close()
        Return strConnection
    End Function

    Private Shared Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Function PageText(ByVal report As DataDynamics.ActiveReports.ActiveReport3) As String
        Return String.Join(vbLf, report.Document.Pages.Select(Function(p) p.GetText()))
    End Function

    <Fact>
    Public Sub ClientListShowsTheActiveClientsByLastName()
        Dim strConnection As String = Run({
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, City, ActiveFlag) VALUES (""c1"", ""Zoe"", ""Zimmer"", ""Regina"", True)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, City, ActiveFlag) VALUES (""c2"", ""Al"", ""Adams"", ""Moose Jaw"", True)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, City, ActiveFlag) VALUES (""c3"", ""Old"", ""Gone"", ""Nowhere"", False)"})
        Dim objReport As New DorvaTor.rptClientListByLastName(strConnection)
        Using objViewer As New DorvaTor.frmReportViewer(False, False, objReport, "Client Listing", True, False)
            objViewer.Show()
            Application.DoEvents()
            Assert.Same(objReport.Document, Find(Of DataDynamics.ActiveReports.Viewer)(objViewer, "viewerReport").Document)
        End Using
        Dim strText As String = PageText(objReport)
        Assert.True(strText.IndexOf("Adams") < strText.IndexOf("Zimmer"), strText)
        Assert.Contains("Moose Jaw", strText)
        Assert.DoesNotContain("Gone", strText)
        Assert.Contains("Page 1 of 1", strText)
    End Sub

    <Fact>
    Public Sub TaskListKeepsDueDateOrderAndTheDateFilterDropsTheTaskOutside()
        Dim strConnection As String = Run({
            "INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""p1"", ""High"", 1)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c1"", ""Zoe"", ""Zimmer"", True)",
            "INSERT INTO TASK (ID, Name, ClientID, TypeID, DueDate, PriorityID, Complete) VALUES (""t1"", ""Call back"", ""c1"", ""a42e2bdd-aa93-4579-bb4e-b43459cceea3"", ""2026-03-20"", ""p1"", False)",
            "INSERT INTO TASK (ID, Name, ClientID, TypeID, DueDate, PriorityID, Complete) VALUES (""t2"", ""Send offer"", ""c1"", ""a42e2bdd-aa93-4579-bb4e-b43459cceea3"", ""2026-03-05"", ""p1"", False)",
            "INSERT INTO TASK (ID, Name, ClientID, TypeID, DueDate, PriorityID, Complete) VALUES (""t3"", ""Book viewing"", ""c1"", ""a42e2bdd-aa93-4579-bb4e-b43459cceea3"", ""2026-05-01"", ""p1"", False)"})
        Dim objReport As New DorvaTor.rptTaskList(strConnection, DorvaTor.Enumerations.TaskTypeGroups.All)
        Using objViewer As New DorvaTor.frmReportViewer(True, True, objReport, "Incomplete Client Tasks", True, True)
            objViewer.DateFilterDisplayName = "Due Date"
            objViewer.Show()
            Application.DoEvents()
            Dim strAll As String = PageText(objReport)
            Assert.True(strAll.IndexOf("Send offer") < strAll.IndexOf("Call back") AndAlso strAll.IndexOf("Call back") < strAll.IndexOf("Book viewing"), strAll)

            Find(Of CheckBox)(objViewer, "chkDateFilter").Checked = True
            Find(Of DateTimePicker)(objViewer, "dtpFromDate").Value = New Date(2026, 3, 1)
            Find(Of DateTimePicker)(objViewer, "dtpToDate").Value = New Date(2026, 3, 31)
            Find(Of Button)(objViewer, "btnRunReport").PerformClick()
        End Using
        Dim strFiltered As String = PageText(objReport)
        Assert.Contains("Send offer", strFiltered)
        Assert.Contains("Call back", strFiltered)
        Assert.DoesNotContain("Book viewing", strFiltered)
        Assert.Contains("05-Mar-2026", strFiltered)
    End Sub

    <Fact>
    Public Sub TaxReportTotalsEachMonthAndThePeriod()
        Dim strConnection As String = Run({
            "INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, StartDate, EndDate, IsActive) VALUES (""ap1"", ""Q1"", ""2026-01-01"", ""2026-03-31"", True)",
            "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, EntryDate, Amount, GST, ProvStateTax) VALUES (""i1"", ""ap1"", ""2026-01-10"", 100, 5, 7)",
            "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, EntryDate, Amount, GST, ProvStateTax) VALUES (""i2"", ""ap1"", ""2026-01-20"", 200, 10, 14)",
            "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, EntryDate, Amount, GST, ProvStateTax) VALUES (""i3"", ""ap1"", ""2026-02-02"", 40, 2, 3)",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, EntryDate, Amount, GST, ProvStateTax) VALUES (""e1"", ""ap1"", ""2026-02-15"", 60, 3, 4)"})
        Dim objReport As New DorvaTor.rptAccountingTaxReport(strConnection)
        Using objViewer As New DorvaTor.frmReportViewer(True, True, objReport, "Tax Report", True, True)
            objViewer.Show()
            Application.DoEvents()
        End Using
        Dim objTexts = objReport.Document.Pages(0).Items.Select(Function(i) i.Text).ToList()
        'January's income (GST 15, provincial tax 21), February's income and its expense.
        'The design hides the monthly rows; the period's footer and the grand total add January's
        'and February's rows up.
        Assert.Equal(2, objTexts.Where(Function(t) t = "$17.00").Count())
        Assert.Equal(2, objTexts.Where(Function(t) t = "$24.00").Count())
        Assert.Equal(2, objTexts.Where(Function(t) t = "$3.00").Count())
        Assert.Contains("Q1: Jan-01-2026 - Mar-31-2026", objTexts)
    End Sub

    <Fact>
    Public Sub ExpenseCurrentPeriodReportGroupsByAccountAndTotalsTheActivePeriod()
        Dim strConnection As String = Run({
            "INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, StartDate, EndDate, IsActive) VALUES (""ap1"", ""Now"", ""2026-01-01"", ""2026-12-31"", True)",
            "INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, StartDate, EndDate, IsActive) VALUES (""ap0"", ""Before"", ""2025-01-01"", ""2025-12-31"", False)",
            "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName) VALUES (""a1"", ""Advertising"")",
            "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName) VALUES (""a2"", ""Vehicle"")",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""e1"", ""ap1"", ""a1"", ""2026-02-01"", ""Flyers"", 100, 5, 7)",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""e2"", ""ap1"", ""a1"", ""2026-02-03"", ""Signs"", 50.5, 2.5, 3.5)",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""e3"", ""ap1"", ""a2"", ""2026-03-01"", ""Fuel"", 30, 1.5, 2)",
            "INSERT INTO ACCOUNTINGENTRY_EXPENSE (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""e4"", ""ap0"", ""a2"", ""2025-03-01"", ""Old fuel"", 999, 0, 0)"})
        Dim objReport As New DorvaTor.rptAccountingEntriesExpenseByAccountCurrentPeriod(strConnection)
        Using objViewer As New DorvaTor.frmReportViewer(True, True, objReport, "Expenses by Account (Current Period)", True, True)
            objViewer.Show()
            Application.DoEvents()
        End Using
        Dim strText As String = PageText(objReport)
        Assert.DoesNotContain("Old fuel", strText)
        Assert.True(strText.IndexOf("Advertising") < strText.IndexOf("Flyers") AndAlso strText.IndexOf("Signs") < strText.IndexOf("Vehicle") AndAlso strText.IndexOf("Vehicle") < strText.IndexOf("Fuel"), strText)
        'Advertising's total, then Vehicle's, then all accounts.
        Assert.True(strText.IndexOf("$150.50") < strText.IndexOf("Vehicle") AndAlso strText.IndexOf("Vehicle") < strText.IndexOf("$30.00"), strText)
        Assert.Contains("$180.50", strText)
        Assert.Contains("01-Feb-2026", strText)
    End Sub

End Class

'A bound report reads the database of the main window's Culture, in the user's folder that the
'tests share; its rows are taken out again at the end.
<Collection("User folder")>
Public Class BoundReportTests

    <Fact>
    Public Sub IncomeByAccountGroupsEntriesByPeriodAndAccountWithTheirTotals()
        TestUserFolder.UseFreshCopy()
        Dim objReport As New DorvaTor.rptAccountingEntriesIncomeByAccount("")
        Dim objData As New DorvaTor.DataAccess(CType(objReport.DataSource, DataDynamics.ActiveReports.DataSources.OleDBDataSource).ConnectionString)
        Dim k As String = Guid.NewGuid().ToString("N")
        Try
            For Each strStatement As String In {
                "INSERT INTO ACCOUNTINGPERIOD (ID, PeriodName, StartDate, EndDate, IsActive) VALUES (""p" & k & """, ""FY2031"", ""2031-01-01"", ""2031-12-31"", True)",
                "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName, GLCode) VALUES (""a" & k & """, ""Commissions"", ""4100"")",
                "INSERT INTO ACCOUNTLEVEL1 (ID, AccountName, GLCode) VALUES (""b" & k & """, ""Referral Fees"", ""4200"")",
                "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""1" & k & """, ""p" & k & """, ""a" & k & """, ""2031-01-05"", ""Sale on Elm"", 100, 5, 7)",
                "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""2" & k & """, ""p" & k & """, ""a" & k & """, ""2031-01-09"", ""Sale on Oak"", 50.25, 2.5, 3.5)",
                "INSERT INTO ACCOUNTINGENTRY_INCOME (ID, AccountingPeriodID, AccountID, EntryDate, Description, Amount, GST, ProvStateTax) VALUES (""3" & k & """, ""p" & k & """, ""b" & k & """, ""2031-01-20"", ""Referral"", 30, 1.5, 2)"}
                objData.blnExecuteSQL(strStatement)
            Next
            objData.Close()

            Using objViewer As New DorvaTor.frmReportViewer(True, True, objReport, "Income by Period & Account", False, True)
                objViewer.Show()
                CType(objViewer.Controls.Find("chkDateFilter", True)(0), System.Windows.Forms.CheckBox).Checked = True
                CType(objViewer.Controls.Find("dtpFromDate", True)(0), System.Windows.Forms.DateTimePicker).Value = New Date(2031, 1, 1)
                CType(objViewer.Controls.Find("dtpToDate", True)(0), System.Windows.Forms.DateTimePicker).Value = New Date(2031, 12, 31)
                CType(objViewer.Controls.Find("btnRunReport", True)(0), System.Windows.Forms.Button).PerformClick()
            End Using
            Dim strText As String = String.Join(vbLf, objReport.Document.Pages.Select(Function(p) p.GetText()))
            'Commissions' two entries and their total come before Referral Fees' entry and its total.
            Dim intAt As Integer = 0
            For Each strExpected As String In {"FY2031", "Commissions", "Sale on Elm", "Sale on Oak", "$150.25", "Referral Fees", "Referral", "$30.00", "$180.25"}
                intAt = strText.IndexOf(strExpected, intAt)
                Assert.True(intAt >= 0, strExpected & " missing in order from:" & vbLf & strText)
            Next
        Finally
            objData.blnExecuteSQL("DELETE FROM ACCOUNTINGENTRY_INCOME WHERE AccountingPeriodID = ""p" & k & """")
            objData.blnExecuteSQL("DELETE FROM ACCOUNTLEVEL1 WHERE ID IN (""a" & k & """, ""b" & k & """)")
            objData.blnExecuteSQL("DELETE FROM ACCOUNTINGPERIOD WHERE ID = ""p" & k & """")
            objData.Close()
        End Try
    End Sub

End Class
