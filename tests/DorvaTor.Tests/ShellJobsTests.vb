Imports System.Reflection
Imports System.Windows.Forms

'The main window's shell jobs as the program starts them: its toolbar, View and Edit menus, the tab
'headers' menu, the reminders it pops up and the reports it opens.
<Collection("User folder")>
Public Class ShellJobsTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Control, ByVal name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    'A toolbar button of the main window (tabs have toolbars named as its own).
    Private Shared Function Tool(ByVal frm As DorvaTor.frmMain, ByVal name As String) As ToolStripItem
        Return CType(GetType(DorvaTor.frmMain).GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ToolStripItem)
    End Function

    Private Shared Function Menu(ByVal frm As DorvaTor.frmMain, ByVal top As String, ByVal item As String) As ToolStripMenuItem
        Return CType(CType(frm.MainMenuStrip.Items(top), ToolStripMenuItem).DropDownItems.Find(item, True)(0), ToolStripMenuItem)
    End Function

    Private Shared Function Connection(ByVal frm As DorvaTor.frmMain) As String
        Return CType(GetType(DorvaTor.frmMain).GetField("objCulture", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), DorvaTor.Culture).DatabaseConnString
    End Function

    Private Shared Function PageKeys(ByVal frm As DorvaTor.frmMain) As String
        Return String.Join("|", Find(Of Janus.Windows.UI.Tab.UITab)(frm, "tabMain").TabPages.Cast(Of Janus.Windows.UI.Tab.UITabPage)().Select(Function(p) p.Key))
    End Function

    Private Shared Sub CloseAllTabs(ByVal frm As DorvaTor.frmMain)
        For Each objTab As DorvaTor.tabTabBase In frm.tabBaseCollection.Values.ToList()
            objTab.CloseTab()
        Next
    End Sub

    <Fact>
    Public Sub ToolbarAndViewMenuDashboardOpenOneTab()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        CloseAllTabs(frm)
        Tool(frm, "toolDashboard").PerformClick()
        Menu(frm, "mnuView", "DashboardToolStripMenuItem").PerformClick()
        Assert.Equal("Dashboard", PageKeys(frm))
        Assert.Same(frm.tabBaseCollection("Dashboard"), frm.CurrentTab)
        CloseAllTabs(frm)
    End Sub

    <Fact>
    Public Sub NavigationBarMenuHidesAndShowsTheButtonBar()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim objItem As ToolStripMenuItem = Menu(frm, "mnuView", "NavigationBarToolStripMenuItem")
        objItem.PerformClick()
        Assert.True(Find(Of SplitContainer)(frm, "splitMain").Panel1Collapsed)
        objItem.PerformClick()
        Assert.False(Find(Of SplitContainer)(frm, "splitMain").Panel1Collapsed)
        Assert.True(objItem.Checked)
    End Sub

    'A tab opened again from its button is the one already shown, so Select All selects its rows.
    <Fact>
    Public Sub SelectAllSelectsTheRowsOfTheTabOpenedAgain()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        CloseAllTabs(frm)
        Dim objData As New DorvaTor.DataAccess(Connection(frm))
        objData.blnExecuteSQL("INSERT INTO REMINDER (ID, Title, DisplayDate, Displayed) VALUES (""r1"", ""Call the bank"", ""2026-01-05"", True)")
        objData.blnExecuteSQL("INSERT INTO REMINDER (ID, Title, DisplayDate, Displayed) VALUES (""r2"", ""Book a viewing"", ""2026-01-06"", True)")
        objData.Close()
        frm.ShowTab(New DorvaTor.tabReminders(), Drawing.Color.Empty)
        frm.ShowTab(New DorvaTor.tabDashboard(), Drawing.Color.Empty)
        frm.ShowTab(New DorvaTor.tabReminders(), Drawing.Color.Empty)

        Menu(frm, "mnuEdit", "SelectAllToolStripMenuItem").PerformClick()

        Dim intSelected As Integer = Find(Of Janus.Windows.GridEX.GridEX)(frm.tabBaseCollection("Reminders").TabPage, "gridRecords").SelectedItems.Count
        CloseAllTabs(frm)
        Assert.Equal(2, intSelected)
    End Sub

    <Fact>
    Public Sub TabHeaderMenuClosesTheOtherTabsThenThisOne()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        frm.ShowTab(New DorvaTor.tabDashboard(), Drawing.Color.Empty)
        frm.ShowTab(New DorvaTor.tabReminders(), Drawing.Color.Empty)
        Dim objMenu As ContextMenuStrip = frm.tabBaseCollection("Reminders").TabPage.ContextMenuStrip

        objMenu.Items("mnuCloseAllOtherTabs").PerformClick()
        Assert.Equal("Reminders", PageKeys(frm))
        Assert.Equal({"Reminders"}, frm.tabBaseCollection.Keys)

        objMenu.Items("mnuCloseTab").PerformClick()
        Assert.Equal("", PageKeys(frm))
        Assert.Empty(frm.tabBaseCollection)
    End Sub

    'Runs the job while a timer fills each file dialog it opens with the file name and accepts it, and
    'answers each message box with the answer.
    Private Shared Sub AnsweringFileDialogs(ByVal strFile As String, ByVal strAnswer As String, ByVal job As Action)
        Using objTimer As New Timer() With {.Interval = 150}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              If objForm.GetType().Name = "MessageBoxForm" Then
                                                  Dim objButton As Button = objForm.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = strAnswer)
                                                  If objButton IsNot Nothing Then objButton.PerformClick() Else objForm.Close()
                                              ElseIf objForm.Modal AndAlso TypeOf objForm.AcceptButton Is Button AndAlso AllControls(objForm).OfType(Of ComboBox)().Any(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown) Then
                                                  AllControls(objForm).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = strFile
                                                  CType(objForm.AcceptButton, Button).PerformClick()
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            job()
        End Using
    End Sub

    'Save writes the program's database to the file chosen; Open copies a chosen file over the
    'program's database (here the fresh copy in the main window's user folder).
    <Fact>
    Public Sub ToolbarSaveWritesTheDatabaseAndOpenReadsItBack()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim objData As New DorvaTor.DataAccess(Connection(frm))
        objData.blnExecuteSQL("INSERT INTO PRIORITY (ID, Priority, SortOrdinal) VALUES (""pb"", ""From the backup"", 9)")
        objData.Close()
        Dim strBackup As String = IO.Path.Combine(IO.Path.GetTempPath(), "dorvator-backup-" & Guid.NewGuid().ToString() & ".mdb")

        AnsweringFileDialogs(strBackup, "OK", Sub() Tool(frm, "SaveToolStripButton").PerformClick())
        Assert.Equal("From the backup", DorvaTor.Culture.GetTextField("PRIORITY", "Priority", "ID = ""pb""", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strBackup & ";", "", ""))

        AnsweringFileDialogs(strBackup, "Yes", Sub() Tool(frm, "toolOpen").PerformClick())
        Dim strProgramDatabase As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "DorvaTor", "database.mdb")
        Assert.Equal("From the backup", DorvaTor.Culture.GetTextField("PRIORITY", "Priority", "ID = ""pb""", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & strProgramDatabase & ";", "", ""))
    End Sub

    'A document row dropped on the Files group is pinned there; the pin's right-click Delete takes it off.
    <Fact>
    Public Sub DocumentDroppedOnFilesIsPinnedAndDeleteUnpinsIt()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = Find(Of Janus.Windows.ButtonBar.ButtonBar)(frm, "buttonbarMain")
        bar.SelectedGroup = bar.Groups("Files")
        Dim tblDocuments As New DataTable()
        For Each strColumn As String In {"ID", "File Name", "Location", "Description"}
            tblDocuments.Columns.Add(strColumn)
        Next
        tblDocuments.Rows.Add("d1", "offer.txt", "/tmp/offer.txt", "Offer letter")
        Dim objDrop As New DragEventArgs(New DataObject(tblDocuments.DefaultView(0)), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
        GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_DragDrop", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {bar, objDrop})
        Dim objPinned As Janus.Windows.ButtonBar.ButtonBarItem = bar.Groups("Files").Items("CUSTOMDOCLINK_d1")
        Assert.Equal("offer.txt", objPinned.Text)

        bar.SelectedItem = objPinned
        CType(GetType(DorvaTor.frmMain).GetProperty("DeleteToolStripMenuItem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), ToolStripMenuItem).PerformClick()

        Assert.Null(bar.Groups("Files").Items("CUSTOMDOCLINK_d1"))
        Assert.NotNull(bar.Groups("Files").Items("Documents"))
    End Sub

    'The start and the reminder timer pop up each due reminder; Dismiss marks it shown.
    <Fact>
    Public Sub DueReminderPopsUpAndDismissMarksItShown()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim strConnection As String = Connection(frm)
        Dim objData As New DorvaTor.DataAccess(strConnection)
        objData.blnExecuteSQL("INSERT INTO REMINDER (ID, Title, Description, DisplayDate, Displayed) VALUES (""r1"", ""Call the bank"", ""About the mortgage"", ""2026-01-05"", False)")
        objData.Close()
        Dim lstSeen As New List(Of String)
        Using objTimer As New Timer() With {.Interval = 200}
            AddHandler objTimer.Tick, Sub()
                                          For Each objPopup As DorvaTor.frmReminderPopup In Application.OpenForms.OfType(Of DorvaTor.frmReminderPopup)().ToList()
                                              Dim lstButtons As List(Of Button) = AllControls(objPopup).OfType(Of Button)().ToList()
                                              lstSeen.Add(objPopup.Text & ", one row: " & (lstButtons.Select(Function(b) b.Top).Distinct().Count() = 1))
                                              lstButtons.First(Function(b) b.Text = "Dismiss").PerformClick()
                                          Next
                                      End Sub
            objTimer.Start()
            GetType(DorvaTor.frmMain).GetMethod("timerReminders_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {Nothing, EventArgs.Empty})
        End Using

        Assert.Equal({"Reminder - Call the bank, one row: True"}, lstSeen)
        Assert.Equal("True", DorvaTor.Culture.GetTextField("REMINDER", "Displayed", "ID = ""r1""", strConnection, "", "").ToString())
    End Sub

    Private Shared Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each objChild As Control In parent.Controls
            Yield objChild
            For Each objInner As Control In AllControls(objChild)
                Yield objInner
            Next
        Next
    End Function

    <Fact>
    Public Sub SubmitBugOpensADraftToSupportInOutlook()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim strDrafts As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "OfficeStandIn", "Outlook", "Personal Folders", "Drafts")
        Dim lstBefore As String() = If(IO.Directory.Exists(strDrafts), IO.Directory.GetFiles(strDrafts), New String() {})

        Menu(frm, "mnuHelp", "SubmitBugToolStripMenuItem").PerformClick()

        Dim strDraft As String = IO.File.ReadAllText(IO.Directory.GetFiles(strDrafts).Except(lstBefore).Single())
        Assert.Contains("support@helpdesk.example", strDraft)
        Assert.Contains("I Found a Bug!", strDraft)
        Assert.Contains("Problem Description:", strDraft)
    End Sub

    <Fact>
    Public Sub ReportsMenuOpensAViewerForEachReport()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim objReports As ToolStripMenuItem = CType(frm.MainMenuStrip.Items("mnuReports"), ToolStripMenuItem)
        Dim lstItems As List(Of ToolStripMenuItem) = objReports.DropDownItems.OfType(Of ToolStripMenuItem)().ToList()
        lstItems.AddRange(lstItems.Where(Function(i) i.HasDropDownItems).ToList().SelectMany(Function(i) i.DropDownItems.OfType(Of ToolStripMenuItem)()))
        Dim lstClicks As List(Of Action) = lstItems.Where(Function(i) Not i.HasDropDownItems).Select(Function(i) CType(AddressOf i.PerformClick, Action)).ToList()

        Assert.Equal(String.Join(" ", Enumerable.Repeat("frmReportViewer", 15)), MainWindowTests.WindowsOpenedBy(frm, lstClicks))
    End Sub

    <Fact>
    Public Sub ReportsMenuRunsContactHistoryForTheChosenClient()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim objData As New DorvaTor.DataAccess(Connection(frm))
        For Each strSQL As String In {
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c1"", ""Zoe"", ""Zimmer"", True)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c2"", ""Al"", ""Adams"", True)",
            "INSERT INTO CLIENTHISTORY (ID, ChildRecID, DateEntered, Description, Action) VALUES (""h1"", ""c1"", ""2026-03-05"", ""Phoned about the offer"", ""Call"")",
            "INSERT INTO CLIENTHISTORY (ID, ChildRecID, DateEntered, Description, Action) VALUES (""h2"", ""c2"", ""2026-06-10"", ""Viewing on Elm Street"", ""Visit"")"}
            objData.blnExecuteSQL(strSQL)
        Next
        objData.Close()

        Menu(frm, "mnuReports", "ContactHistoryToolStripMenuItem").PerformClick()
        Using objViewer As DorvaTor.frmReportViewer = Application.OpenForms.OfType(Of DorvaTor.frmReportViewer)().Single()
            Dim cboClient As ComboBox = Find(Of ComboBox)(objViewer, "cboClient")
            cboClient.SelectedIndex = cboClient.FindStringExact("Zimmer, Zoe")
            Find(Of Button)(objViewer, "btnRunReport").PerformClick()
            Dim strText As String = String.Join(vbLf, Find(Of DataDynamics.ActiveReports.Viewer)(objViewer, "viewerReport").Document.Pages.Select(Function(p) p.GetText()))
            Assert.Contains("Phoned about the offer", strText)
            Assert.DoesNotContain("Elm Street", strText)
        End Using
    End Sub

    <Fact>
    Public Sub ClientDetailsReportShowsTheClientChosenInTheViewer()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Using frmClient As New DorvaTor.frmClientsV2(Nothing, DorvaTor.Enumerations.DialogMode.NewRecord, frm.tabBaseCollection, Nothing, False)
            frmClient.Show()
            Find(Of TextBox)(frmClient, "txtFirstName").Text = "Ann"
            Find(Of TextBox)(frmClient, "txtLastName").Text = "Lee"
            Find(Of TextBox)(frmClient, "txtEmployerOrCompany").Text = "Prairie Realty"
            DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frmClient, "OK_Button").PerformClick())
        End Using

        Menu(frm, "mnuReports", "ClientDetailReportToolStripMenuItem").PerformClick()
        Using objViewer As DorvaTor.frmReportViewer = Application.OpenForms.OfType(Of DorvaTor.frmReportViewer)().Single()
            Dim cboClient As ComboBox = Find(Of ComboBox)(objViewer, "cboClient")
            cboClient.SelectedIndex = cboClient.FindStringExact("Lee, Ann")
            Find(Of Button)(objViewer, "btnRunReport").PerformClick()
            Dim strText As String = String.Join(vbLf, Find(Of DataDynamics.ActiveReports.Viewer)(objViewer, "viewerReport").Document.Pages.Select(Function(p) p.GetText()))
            Assert.Contains("Ann Lee", strText)
            Assert.Contains("Prairie Realty", strText)
        End Using
    End Sub

    'Each page shows its own row's custom fields and listing state, not those of the row or client before it.
    <Fact>
    Public Sub ClientDetailsReportShowsEachRowsOwnCustomFieldsAndListingState()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim objData As New DorvaTor.DataAccess(Connection(frm))
        For Each strSQL As String In {
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c1"", ""Ann"", ""Lee"", True)",
            "INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c2"", ""Bob"", ""Ray"", True)",
            "INSERT INTO CUSTOMFIELDS (ID, ClientID, Text1, Date1) VALUES (""f1"", ""c1"", ""Blue door"", ""2026-03-05"")",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, CurrentlyListed) VALUES (""h1"", ""c1"", True)",
            "INSERT INTO CUSTOMER_HOME (ID, CustomerID, CurrentlyListed) VALUES (""h2"", ""c1"", False)"}
            objData.blnExecuteSQL(strSQL)
        Next
        objData.Close()

        Menu(frm, "mnuReports", "ClientDetailReportToolStripMenuItem").PerformClick()
        Using objViewer As DorvaTor.frmReportViewer = Application.OpenForms.OfType(Of DorvaTor.frmReportViewer)().Single()
            Dim cboClient As ComboBox = Find(Of ComboBox)(objViewer, "cboClient")
            Dim run As Func(Of String, String()) = Function(strClient)
                                                       cboClient.SelectedIndex = cboClient.FindStringExact(strClient)
                                                       Find(Of Button)(objViewer, "btnRunReport").PerformClick()
                                                       Return Find(Of DataDynamics.ActiveReports.Viewer)(objViewer, "viewerReport").Document.Pages.Select(Function(p) p.GetText()).ToArray()
                                                   End Function
            Dim strLee As String() = run("Lee, Ann")
            Assert.Equal(1, strLee.Count(Function(t) t.Contains("[X] Currently Listed")))
            Assert.Contains("Mar-05-2026", strLee(0))
            Dim strRay As String = String.Join(vbLf, run("Ray, Bob"))
            Assert.DoesNotContain("Blue door", strRay)
            Assert.DoesNotContain("Mar-05-2026", strRay)
        End Using
    End Sub

    'The Reports bar's "Expenses by Account, Current Period" opens that report, as its menu item does.
    <Fact>
    Public Sub ReportsBarOpensTheCurrentPeriodExpenseReport()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = Find(Of Janus.Windows.ButtonBar.ButtonBar)(frm, "buttonbarMain")
        Dim objArgs As New Janus.Windows.ButtonBar.ItemEventArgs(bar.Groups("Reports").Items("ExpenseAccountCurrentPeriod"))
        GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, New Object() {bar, objArgs})
        Using objViewer As DorvaTor.frmReportViewer = Application.OpenForms.OfType(Of DorvaTor.frmReportViewer)().Single()
            Assert.Equal("Expenses by Account (Current Period)", objViewer.Text)
            Assert.IsType(Of DorvaTor.rptAccountingEntriesExpenseByAccountCurrentPeriod)(GetType(DorvaTor.frmMain).GetField("mobjRpt", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm))
        End Using
    End Sub

End Class
