Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The list managers that the Manage menu opens for accounts, other contacts, mailing lists,
''' RealRemind tasks, regions, standard fees and task types: each lists its table and saves what is
''' added through it.</summary>
<Collection("User folder")>
Public Class MoreListManagersTests

    Private Shared Function Grid(ByVal frm As Form) As GridEX
        Return CType(frm.GetType().GetProperty("gridManage", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), GridEX)
    End Function

    Private Shared Sub Run(ByVal frm As Form, ByVal name As String)
        frm.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, Nothing)
    End Sub

    ' The database of the main window's culture, a fresh copy for each test.
    Private Shared mstrConnection As String

    Private Shared Function Text(ByVal table As String, ByVal column As String, ByVal where As String) As String
        Return DorvaTor.Culture.GetTextField(table, column, where, mstrConnection, "", "")
    End Function

    Private Shared Sub Execute(ByVal sql As String)
        Dim data As New DorvaTor.DataAccess(mstrConnection)
        data.blnExecuteSQL(sql)
        data.Close()
    End Sub

    ''' <summary>Opens the manager on a fresh copy of the database, as the main window's menu does.</summary>
    Private Shared Function Open(Of T As Form)() As T
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        mstrConnection = culture.DatabaseConnString
        Dim frm As T = CType(Activator.CreateInstance(GetType(T), culture), T)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>Runs the manager's job while a timer fills the dialog of type T that it opens and presses OK.</summary>
    Private Shared Sub Answer(Of T As Form)(ByVal fill As Action(Of T), ByVal job As Action)
        Using timer As New Timer() With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                           timer.Stop()
                                           fill(f)
                                           CType(f.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                                       Next
                                   End Sub
            timer.Start()
            job()
        End Using
    End Sub

    Friend Shared Sub TypeInCell(ByVal grid As GridEX, ByVal row As Integer, ByVal column As String, ByVal value As String)
        Dim view = grid.Controls.OfType(Of DataGridView)().First()
        view.CurrentCell = view.Rows(row).Cells(column)
        view.BeginEdit(True)
        view.EditingControl.Text = value
        view.EndEdit()
    End Sub

    <Fact>
    Public Sub TaskTypeManagerListsTheTypesAndSavesANewOneTypedInTheGrid()
        Using frm = Open(Of DorvaTor.frmTaskTypeMgr)()
            Dim seeded As Integer = CInt(DorvaTor.Culture.GetRecordCount("TASKTYPE", "ID <> """"""", mstrConnection))
            Assert.Equal(seeded, Grid(frm).RecordCount)
            Assert.Equal("Manage Task Types - " & seeded & " Task Types", frm.Text)

            Run(frm, "NewRecord")
            Assert.Equal(seeded + 1, Grid(frm).RecordCount)
            TypeInCell(Grid(frm), Grid(frm).Row, "Task Type", "Showing")
            frm.GetType().GetMethod("SaveAllData", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm, {False})
        End Using
        Assert.NotEqual("", Text("TASKTYPE", "ID", "TypeName = ""Showing"""))
    End Sub

    <Fact>
    Public Sub MailingListManagerPastesACopyOfTheCopiedListWhileItStillExists()
        Using frm = Open(Of DorvaTor.frmMailingListMgr)()
            Execute("INSERT INTO MAILINGLIST (ID, Name, Description) VALUES (""m1"", ""Buyers"", ""Open house"")")
            Run(frm, "RefreshList")
            Grid(frm).Row = 0
            Run(frm, "Copy")
            Run(frm, "Paste")
            Assert.Equal(2, Grid(frm).RecordCount)
            Assert.Equal(2, CInt(DorvaTor.Culture.GetRecordCount("MAILINGLIST", "Description = ""Open house""", mstrConnection)))

            ' Once the copied list is deleted, Paste says so and adds nothing.
            Execute("DELETE FROM MAILINGLIST WHERE ID = ""m1""")
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() Run(frm, "Paste")))
            Assert.Equal(1, Grid(frm).RecordCount)
        End Using
    End Sub

    <Fact>
    Public Sub ContactManagerSavesACellTypedInTheGridWhenTheCloseIsAnsweredYes()
        Dim frm = Open(Of DorvaTor.frmContactMgr)()
        Execute("INSERT INTO CONTACTS (ID, ContactName, Telephone) VALUES (""k1"", ""Bob Inspector"", ""555-0100"")")
        Run(frm, "RefreshList")
        Assert.Equal(1, Grid(frm).RecordCount)
        Assert.Equal("Bob Inspector", Grid(frm).SelectedItems(0).GetRow.Cells("Contact Name").Text)

        TypeInCell(Grid(frm), 0, "Email Address", "bob@example.com")
        Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() frm.Close(), "Yes"))
        Assert.True(frm.IsDisposed)
        Assert.Equal("bob@example.com", Text("CONTACTS", "EmailAddress", "ID = ""k1"""))
    End Sub

    <Fact>
    Public Sub RegionManagerDeletesTheSelectedRegionsOnceConfirmed()
        Using frm = Open(Of DorvaTor.frmNeighbourhoodLevel1Mgr)()
            Execute("INSERT INTO NEIGHBOURHOOD_LEVEL1 (ID, NeighbourhoodLevel1Name) VALUES (""r1"", ""North"")")
            Execute("INSERT INTO NEIGHBOURHOOD_LEVEL1 (ID, NeighbourhoodLevel1Name) VALUES (""r2"", ""South"")")
            Run(frm, "RefreshList")
            Assert.Equal("Manage Regions - 2 Regions", frm.Text)

            ' Answering No keeps the row.
            Grid(frm).Row = 1
            DatabaseTests.AnsweringMessageBoxes(Sub() Run(frm, "DeleteRecord"), "No")
            Assert.Equal(2, Grid(frm).RecordCount)
            DatabaseTests.AnsweringMessageBoxes(Sub() Run(frm, "DeleteRecord"), "Yes")
            Assert.Equal("Manage Regions - 1 Region", frm.Text)
        End Using
        Assert.Equal("", Text("NEIGHBOURHOOD_LEVEL1", "ID", "ID = ""r2"""))
        Assert.Equal("North", Text("NEIGHBOURHOOD_LEVEL1", "NeighbourhoodLevel1Name", "ID = ""r1"""))
    End Sub

    <Fact>
    Public Sub MailingListManagerAddsAndEditsThroughTheMailingListDialog()
        Using frm = Open(Of DorvaTor.frmMailingListMgr)()
            Answer(Of DorvaTor.frmMailingList)(Sub(f) f.Controls.Find("txtName", True)(0).Text = "Sellers", Sub() Run(frm, "NewRecord"))
            Assert.Equal(1, Grid(frm).RecordCount)
            Grid(frm).Row = 0
            Answer(Of DorvaTor.frmMailingList)(Sub(f) f.Controls.Find("txtDescr", True)(0).Text = "Past sellers", Sub() Run(frm, "EditRecord"))
            Assert.Equal("Past sellers", Grid(frm).SelectedItems(0).GetRow.Cells("Description").Text)
        End Using
        Assert.Equal("Past sellers", Text("MAILINGLIST", "Description", "Name = ""Sellers"""))
    End Sub

    <Fact>
    Public Sub AccountManagerAddsAnAccountOfTheChosenTypeAndOpensItsSubAccounts()
        Using frm = Open(Of DorvaTor.frmAccountMgr)()
            Answer(Of DorvaTor.frmAccount)(Sub(f)
                                               f.Controls.Find("txtName", True)(0).Text = "Office"
                                               CType(f.Controls.Find("cboType", True)(0), ComboBox).SelectedItem = "Expense"
                                           End Sub, Sub() Run(frm, "NewRecord"))
            Assert.Equal(1, Grid(frm).RecordCount)
            Assert.Equal("Expense", Grid(frm).SelectedItems(0).GetRow.Cells("Account Type").Text)

            ' The Sub-Accounts task opens the sub-account manager on the selected account.
            Dim bar = CType(frm.GetType().GetProperty("barTasks", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(frm), Janus.Windows.ExplorerBar.ExplorerBar)
            GetType(DorvaTor.frmGridListMgrBase).GetMethod("barTasks_ItemClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(frm,
                {bar, New Janus.Windows.ExplorerBar.ItemEventArgs(bar.Groups("groupTasks").Items("SubAccounts"))})
            Using subs = Application.OpenForms.OfType(Of DorvaTor.frmSubAccountMgr)().Single()
                Assert.EndsWith("for top-level Account Office.", subs.Text)
            End Using
        End Using
        Assert.Equal(Text("ACCOUNTTYPE", "ID", "Type = ""Expense"""), Text("ACCOUNTLEVEL1", "AccountTypeID", "AccountName = ""Office"""))
    End Sub

    <Fact>
    Public Sub AccountManagerRefusesToDeleteAnAccountThatHasSubAccounts()
        Using frm = Open(Of DorvaTor.frmAccountMgr)()
            Execute("INSERT INTO ACCOUNTLEVEL1 (ID, AccountName) VALUES (""a1"", ""Fees"")")
            Execute("INSERT INTO ACCOUNTLEVEL2 (ID, AccountName, ParentAccountID) VALUES (""s1"", ""Desk"", ""a1"")")
            Run(frm, "RefreshList")
            Grid(frm).Row = 0
            ' The confirmation, then the refusal.
            Assert.Equal(2, DatabaseTests.AnsweringMessageBoxes(Sub() Run(frm, "DeleteRecord"), "Yes"))
            Assert.Equal(1, Grid(frm).RecordCount)
        End Using
        Assert.Equal("Fees", Text("ACCOUNTLEVEL1", "AccountName", "ID = ""a1"""))
    End Sub

    <Fact>
    Public Sub RealRemindTaskManagerSavesTheChosenDateTypeAndFlagsAndLoadsThemForEditing()
        Using frm = Open(Of DorvaTor.frmMasterClientTasksMgr)()
            Answer(Of DorvaTor.frmMasterClientTask)(Sub(f)
                                                        f.Controls.Find("txtName", True)(0).Text = "Book the movers"
                                                        CType(f.Controls.Find("cboRealRemindType", True)(0), ComboBox).SelectedItem = "Possession Date"
                                                        CType(f.Controls.Find("cboTaskType", True)(0), ComboBox).SelectedItem = "Call To"
                                                        CType(f.Controls.Find("chkIncludeReminder", True)(0), CheckBox).Checked = True
                                                    End Sub, Sub() Run(frm, "NewRecord"))
            Assert.Equal("Possession Date", Grid(frm).SelectedItems(0).GetRow.Cells("RealRemind Date").Text)

            ' Edit shows the saved choices; OK writes them back unchanged.
            Grid(frm).Row = 0
            Dim shown As String = Nothing
            Answer(Of DorvaTor.frmMasterClientTask)(Sub(f) shown = f.Controls.Find("cboTaskType", True)(0).Text & "|" &
                                                        CType(f.Controls.Find("chkIncludeReminder", True)(0), CheckBox).Checked, Sub() Run(frm, "EditRecord"))
            Assert.Equal("Call To|True", shown)
        End Using
        Assert.Equal("True", Text("MASTERCLIENTTASKS", "IncludeReminder", "Name = ""Book the movers"""))
        Assert.Equal("False", Text("MASTERCLIENTTASKS", "IncludeScheduleItem", "Name = ""Book the movers"""))
        Assert.Equal(Text("REALREMINDTYPE", "ID", "Name = ""Possession Date"""), Text("MASTERCLIENTTASKS", "RealRemindTypeID", "Name = ""Book the movers"""))
    End Sub

    <Fact>
    Public Sub StandardFeeManagerSavesAFeeUnderTheChosenAccountAndSubAccount()
        Using frm = Open(Of DorvaTor.frmStandardFeesMgr)()
            Execute("INSERT INTO ACCOUNTLEVEL1 (ID, AccountName) VALUES (""a1"", ""Fees"")")
            Execute("INSERT INTO ACCOUNTLEVEL2 (ID, AccountName, ParentAccountID) VALUES (""s1"", ""Desk"", ""a1"")")
            Answer(Of DorvaTor.frmStandardFee)(Sub(f)
                                                   f.Controls.Find("txtName", True)(0).Text = "Desk fee"
                                                   f.Controls.Find("txtAmount", True)(0).Text = "2.5"
                                                   CType(f.Controls.Find("chkIsPercentage", True)(0), CheckBox).Checked = True
                                                   ' The sub-accounts offered are the chosen account's.
                                                   CType(f.Controls.Find("cboAccount", True)(0), ComboBox).SelectedItem = "Fees"
                                                   CType(f.Controls.Find("cboSubAccount", True)(0), ComboBox).SelectedItem = "Desk"
                                               End Sub, Sub() Run(frm, "NewRecord"))
            Assert.Equal("Desk", Grid(frm).SelectedItems(0).GetRow.Cells("Sub-Account").Text)
        End Using
        Assert.Equal("s1", Text("STANDARDFEES", "SubAccountID", "FeeName = ""Desk fee"""))
        ' 2.5% of a 1000 gross.
        Assert.Equal(25.0, DorvaTor.StandardFee.GetTotalStandardFee(1000))
    End Sub

    <Fact>
    Public Sub StandardFeeDialogRefusesAnAmountThatIsNotANumber()
        mstrConnection = BaseDialogTests.MainWindowDatabase()
        Using frm As New DorvaTor.frmStandardFee(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
            frm.Show()
            frm.Controls.Find("txtName", True)(0).Text = "Desk fee"
            frm.Controls.Find("txtAmount", True)(0).Text = "two"
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() CType(frm.Controls.Find("OK_Button", True)(0), Button).PerformClick()))
            Assert.True(frm.Visible)
        End Using
        Assert.Equal("", Text("STANDARDFEES", "ID", "FeeName = ""Desk fee"""))
    End Sub

End Class
