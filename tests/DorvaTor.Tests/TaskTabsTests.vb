Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The main window's task, reminder, document and dashboard tabs: the rows each one lists
''' from the program's database, and completing a task.</summary>
<Collection("User folder")>
Public Class TaskTabsTests

    Private Const CALLTO As String = "a42e2bdd-aa93-4579-bb4e-b43459cceea3"
    Private Const EMAILTO As String = "a358ded7-8af9-4f1b-a919-8991c381cc32"
    Private Const VISIT As String = "b707a0ba-c6e0-4e97-ab8b-f31315789c5b"

    Private Shared Sub Run(ByVal connection As String, ByVal ParamArray statements() As String)
        Dim data As New DorvaTor.DataAccess(connection)
        For Each statement In statements
            data.blnExecuteSQL(statement)
        Next
        data.Close()
    End Sub

    Private Shared Function AddTask(ByVal id As String, ByVal name As String, ByVal typeID As String, ByVal due As Date, ByVal complete As Boolean, Optional ByVal clientID As String = "") As String
        Return "INSERT INTO TASK (ID, Name, ClientID, TypeID, DueDate, Complete) VALUES (""" & id & """, """ & name & """, """ & clientID & """, """ & typeID & """, CDATE(""" & due.ToString("yyyy-MM-dd HH:mm") & """), " & complete & ")"
    End Function

    ''' <summary>The texts of one column, top to bottom.</summary>
    Private Shared Function Column(ByVal grid As GridEX, ByVal key As String) As String()
        Dim list As New List(Of String)
        For i As Integer = 0 To grid.RowCount - 1
            grid.Row = i
            list.Add(grid.SelectedItems(0).GetRow.Cells(key).Text)
        Next
        Return list.ToArray()
    End Function

    Private Shared Function Grid(ByVal tab As DorvaTor.tabTabBase) As GridEX
        Return tab.TabPage.Controls.OfType(Of GridEX)().First()
    End Function

    'Runs the job while a timer answers the first window of type T that it opens.
    Friend Shared Sub AnsweringWindow(Of T As Form)(ByVal answer As Action(Of T), ByVal job As Action)
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       Dim frm As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                       If frm Is Nothing Then Return
                                       timer.Stop()
                                       answer(frm)
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal name As String) As T
        Return CType(frm.Controls.Find(name, True)(0), T)
    End Function

    'Changes the appointment form's subject and clicks its Save and Close.
    Friend Shared Sub SaveAppointmentAs(ByVal frm As DorvaTor.AppointmentForm, ByVal subject As String)
        Find(Of TextBox)(frm, "txtSubject").Text = subject
        Dim bar = Find(Of ToolBar)(frm, "toolBar1")
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
    End Sub

    <Fact>
    Public Sub PhoneCallsTabListsOnlyTheOpenTasksOfThatTypeGroup()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Call the bank", CALLTO, Today, False),
                  AddTask("t2", "Send the offer", EMAILTO, Today, False),
                  AddTask("t3", "Called the notary", CALLTO, Today, True))
        Using tab As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.PhoneCallsToMake, "")
            Assert.Equal("Phone Calls To Make", tab.TabPage.Key)
            Assert.Equal({"Call the bank"}, Column(Grid(tab), "Task Name"))
            Assert.StartsWith("1 Task.", Grid(tab).BuiltInTexts(GridEXBuiltInText.Grouping))
        End Using
    End Sub

    ''' <summary>A group of several task types leaves out a completed task of any of them, not only
    ''' of the last type named.</summary>
    <Fact>
    Public Sub AppointmentsTabLeavesOutACompletedVisit()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Visited the house", VISIT, Today, True),
                  AddTask("t2", "Visit the condo", VISIT, Today, False))
        Using tab As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.AppointmentsAndMeetings, "")
            Assert.Equal({"Visit the condo"}, Column(Grid(tab), "Task Name"))
        End Using
    End Sub

    <Fact>
    Public Sub MarkCompleteMovesATaskToTheCompletedTasksTab()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Call the bank", CALLTO, Today, False),
                  AddTask("t2", "Sent the offer", EMAILTO, Today.AddDays(-1), True))
        Using open As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.All, ""), done As New DorvaTor.tabTasksCompleted("")
            Assert.Equal("Task List", open.TabPage.Key)
            Assert.Equal("Completed Tasks", done.TabPage.Key)
            Assert.Equal({"Call the bank"}, Column(Grid(open), "Task Name"))
            Assert.Equal({"Sent the offer"}, Column(Grid(done), "Task Name"))

            Grid(open).Row = 0
            open.CompleteTasks()
            done.RefreshMe()
            Assert.Equal(0, Grid(open).RecordCount)
            Assert.Equal({"Sent the offer", "Call the bank"}, Column(Grid(done), "Task Name"))
        End Using
        Assert.True(DorvaTor.Culture.GetBooleanField("TASK", "Complete", "ID = ""t1""", conn))
    End Sub

    <Fact>
    Public Sub DocumentsTabOfAClientListsItsDocumentLinks()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")",
                  "INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c2"", ""Bob"", ""Kay"")",
                  "INSERT INTO DOCLINK (ID, FilePath, FileName, Description, ClientID) VALUES (""d1"", ""/docs/offer.pdf"", ""offer.pdf"", ""Offer"", ""c1"")",
                  "INSERT INTO DOCLINK (ID, FilePath, FileName, Description, ClientID) VALUES (""d2"", ""/docs/deed.pdf"", ""deed.pdf"", ""Deed"", ""c2"")")
        Using tab As New DorvaTor.tabDocuments("c1")
            Assert.Equal("Documents - Lee, Ann", tab.TabPage.Key)
            Assert.Equal({"offer.pdf"}, Column(Grid(tab), "File Name"))
            Assert.Equal({"/docs/offer.pdf"}, Column(Grid(tab), "Location"))
        End Using
        Using tab As New DorvaTor.tabDocuments("")
            Assert.Equal("Documents", tab.TabPage.Key)
            Assert.Equal({"deed.pdf", "offer.pdf"}, Column(Grid(tab), "File Name"))
        End Using
    End Sub

    <Fact>
    Public Sub RefreshKeepsTheGroupingAndSortTheUserChose()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Call the bank", CALLTO, Today, False),
                  AddTask("t2", "Send the offer", EMAILTO, Today.AddDays(1), False))
        Using tab As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.All, "")
            Dim tasks = Grid(tab)
            tasks.RootTable.Groups.Add(New GridEXGroup(tasks.RootTable.Columns("Type")))
            tasks.RootTable.SortKeys.Add(New GridEXSortKey(tasks.RootTable.Columns("Task Name"), Janus.Windows.GridEX.SortOrder.Descending))
            Run(conn, AddTask("t3", "Call the notary", CALLTO, Today, False))
            tab.RefreshMe()
            Assert.Equal("Type", tasks.RootTable.Groups(0).Column.Key)
            Assert.Equal(3, tasks.RecordCount)
            Assert.Equal(5, tasks.RowCount)
            Assert.Equal("Task Name", tasks.RootTable.SortKeys(0).Column.Key)
        End Using
    End Sub

    <Fact>
    Public Sub NewOnThePhoneCallsTabMakesAPhoneCallTaskWithItsCalendarEntry()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Using tab As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.PhoneCallsToMake, "")
            Dim created As Boolean
            AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(frm)
                                                             created = Find(Of CheckBox)(frm, "chkCreateTask").Checked And Find(Of RadioButton)(frm, "rdbPhoneCallsToMake").Checked
                                                             SaveAppointmentAs(frm, "Call the bank")
                                                         End Sub, Sub() tab.NewRecord())
            Assert.True(created)
            Assert.Equal({"Call the bank"}, Column(Grid(tab), "Task Name"))
        End Using
        Dim id = DorvaTor.Culture.GetTextField("TASK", "ID", "Name = ""Call the bank"" AND TypeID = """ & CALLTO & """", conn, "", "")
        Dim calendar As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(calendar)
        Assert.Equal("Call the bank", calendar.Appointments(id).Text)
    End Sub

    ''' <summary>A task made without the calendar (by RealRemind, say) is edited in the appointment
    ''' form too, and keeps its type.</summary>
    <Fact>
    Public Sub EditOpensTheAppointmentFormOnATaskAndSavesItsNewName()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Call the bank", CALLTO, Today.AddHours(9), False))
        Using tab As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.PhoneCallsToMake, "")
            Dim shown As String = Nothing
            Grid(tab).Row = 0
            AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(frm)
                                                             shown = Find(Of TextBox)(frm, "txtSubject").Text
                                                             SaveAppointmentAs(frm, "Call the bank again")
                                                         End Sub, Sub() tab.EditTab())
            Assert.Equal("Call the bank", shown)
            Assert.Equal({"Call the bank again"}, Column(Grid(tab), "Task Name"))
        End Using
        Assert.Equal(CALLTO, DorvaTor.Culture.GetTextField("TASK", "TypeID", "ID = ""t1""", conn, "", ""))
    End Sub

    <Fact>
    Public Sub EditOfADocumentLinkSavesTheDialogAndReloadsTheTab()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Dim file = System.IO.Path.GetTempFileName()
        Run(conn, "INSERT INTO DOCLINK (ID, FilePath, FileName, Description, DocTypeID) VALUES (""d1"", """ & file & """, ""offer.pdf"", ""Offer"", ""9275b3f7-e4a6-4503-87c8-d3b45f7091aa"")")
        Using tab As New DorvaTor.tabDocuments("")
            Grid(tab).Row = 0
            Dim shown As String = Nothing
            AnsweringWindow(Of DorvaTor.frmDocuments)(Sub(frm)
                                                          shown = Find(Of TextBox)(frm, "txtFileName").Text
                                                          Find(Of TextBox)(frm, "txtDescr").Text = "Signed offer"
                                                          Find(Of Button)(frm, "OK_Button").PerformClick()
                                                      End Sub, Sub() tab.EditTab())
            Assert.Equal(file, shown)
            Assert.Equal({"Signed offer"}, Column(Grid(tab), "Description"))
        End Using
    End Sub

    <Fact>
    Public Sub DashboardListsTheOpenTasksDueByToday()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, AddTask("t1", "Call the bank", CALLTO, Today.AddDays(-1), False),
                  AddTask("t2", "Send the offer", EMAILTO, Today.AddDays(7), False),
                  AddTask("t3", "Called the notary", CALLTO, Today.AddDays(-2), True),
                  "INSERT INTO REMINDER (ID, Title, DisplayDate, Displayed) VALUES (""r1"", ""Call back"", CDATE(""2026-01-01""), False)")
        Using tab As New DorvaTor.tabDashboard()
            Assert.Equal("Dashboard", tab.TabPage.Key)
            Assert.Equal({"Call the bank"}, Column(Grid(tab), "Task Name"))
            Dim summary = tab.TabPage.Controls.Find("lblSummary", True)(0).Text
            Assert.Contains("Open tasks: 2, 1 due today or overdue", summary)
            Assert.Contains("Reminders not yet shown: 1", summary)
        End Using
    End Sub

    <Fact>
    Public Sub RemindersTabListsTheRemindersAndDeletesTheSelectedOne()
        Dim conn = BaseDialogTests.MainWindowDatabase()
        Run(conn, "INSERT INTO REMINDER (ID, Title, DisplayDate) VALUES (""r1"", ""Call back"", CDATE(""2026-01-02""))",
                  "INSERT INTO REMINDER (ID, Title, DisplayDate) VALUES (""r2"", ""Renew listing"", CDATE(""2026-01-01""))")
        Using tab As New DorvaTor.tabReminders()
            Assert.Equal("Reminders", tab.TabPage.Key)
            Assert.Equal({"Renew listing", "Call back"}, Column(Grid(tab), "Title"))
            Grid(tab).Row = 0
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() tab.DeleteTab(), "Yes"))
            Assert.Equal({"Call back"}, Column(Grid(tab), "Title"))
        End Using
    End Sub

End Class
