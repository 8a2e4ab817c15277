Imports System.Windows.Forms
Imports Janus.Windows.GridEX

''' <summary>The list managers' add/edit dialogs (dlgBaseDialog), the accounting period dialog's Active
''' box and the sub-account manager's in-grid edits, driven the way the Manage menu's windows drive them.</summary>
<Collection("User folder")>
Public Class ManagerDialogsTests

    <Fact>
    Public Sub OkInTheCountryDialogSavesOneRowWithoutAskingAndTheManagerListsIt()
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmCountryMgr(culture)
            frm.Show()
            Application.DoEvents()
            Dim grid = CType(ListManagerGridTests.FriendMember(frm, "gridManage"), GridEX)
            Dim intRows As Integer = grid.RecordCount
            Dim intBoxes As Integer = -1
            EmailJobsTests.Answering(Of DorvaTor.frmCountry)(
                Sub(dlg)
                    dlg.Controls.Find("txtName", True)(0).Text = "Mexico"
                    dlg.Controls.Find("txtAbbrev", True)(0).Text = "MX"
                    CType(dlg.Controls.Find("OK_Button", True)(0), Button).PerformClick()
                End Sub,
                Sub() intBoxes = DatabaseTests.AnsweringMessageBoxes(Sub() ListManagerGridTests.CallFriend(frm, "NewRecord"), "Yes"))
            Assert.Equal(0, intBoxes)
            ' The dialog returned OK: the manager reloaded its list.
            Assert.Equal(intRows + 1, grid.RecordCount)
        End Using
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("COUNTRY", "Name = ""Mexico""", culture.DatabaseConnString))
    End Sub

    <Fact>
    Public Sub OkInTheCountryDialogWithNoAbbreviationWarnsOnceAndKeepsTheDialogOpen()
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Using frm As New DorvaTor.frmCountryMgr(culture)
            frm.Show()
            Application.DoEvents()
            Dim intBoxes As Integer = -1
            Dim blnStillOpen As Boolean
            EmailJobsTests.Answering(Of DorvaTor.frmCountry)(
                Sub(dlg)
                    dlg.Controls.Find("txtName", True)(0).Text = "Mexico"
                    intBoxes = DatabaseTests.AnsweringMessageBoxes(Sub() CType(dlg.Controls.Find("OK_Button", True)(0), Button).PerformClick())
                    blnStillOpen = dlg.Visible
                    DatabaseTests.AnsweringMessageBoxes(Sub() CType(dlg.Controls.Find("Cancel_Button", True)(0), Button).PerformClick(), "No")
                End Sub,
                Sub() ListManagerGridTests.CallFriend(frm, "NewRecord"))
            Assert.Equal(1, intBoxes)
            Assert.True(blnStillOpen)
        End Using
        Assert.Equal(0L, DorvaTor.Culture.GetRecordCount("COUNTRY", "Name = ""Mexico""", culture.DatabaseConnString))
    End Sub

    <Fact>
    Public Sub TemplateGroupNameTypedThenCancelAsksOnceAndCancelOnTheQuestionKeepsTheDialog()
        Using frm As New DorvaTor.frmTemplateTypeMgr(AccountingDialogsTests.CultureOnFreshDatabase())
            frm.Show()
            Application.DoEvents()
            Dim intBoxes As Integer = -1
            Dim blnStillOpen As Boolean
            EmailJobsTests.Answering(Of DorvaTor.frmTemplateType)(
                Sub(dlg)
                    dlg.Controls.Find("txtName", True)(0).Text = "Prospects"
                    Dim btnCancel = CType(dlg.Controls.Find("Cancel_Button", True)(0), Button)
                    intBoxes = DatabaseTests.AnsweringMessageBoxes(Sub() btnCancel.PerformClick(), "Cancel")
                    blnStillOpen = dlg.Visible
                    DatabaseTests.AnsweringMessageBoxes(Sub() btnCancel.PerformClick(), "No")
                End Sub,
                Sub() ListManagerGridTests.CallFriend(frm, "EditRecord"))
            Assert.Equal(1, intBoxes)
            Assert.True(blnStillOpen)
        End Using
    End Sub

    <Fact>
    Public Sub AClosedDialogKeepsNoMessageBoxForTheFinalizer()
        ' Under Mono the save question of an open dialog is owned by the dialog, and the closed
        ' dialog stays reachable until the program ends (Mono's ErrorProvider keeps a window for
        ' it). There the finalizers dispose both, and the dialog is laid out again with fonts
        ' already finalized (GDI+ InvalidParameter ends the process), unless the program's start
        ' (My.Application's Startup) has had every window let its message boxes go when closed.
        Dim hook = CType([Delegate].CreateDelegate(GetType(EventHandler), GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyApplication").GetMethod("WatchOpenForms", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic)), EventHandler)
        AddHandler Application.Idle, hook
        Dim objDialog As Form = Nothing
        Try
            Using frm As New DorvaTor.frmProvinceMgr(AccountingDialogsTests.CultureOnFreshDatabase())
                frm.Show()
                Application.DoEvents()
                EmailJobsTests.Answering(Of DorvaTor.frmProvince)(
                    Sub(dlg)
                        objDialog = dlg
                        dlg.Controls.Find("txtName", True)(0).Text = "Yukon"
                        CType(dlg.Controls.Find("Cancel_Button", True)(0), Button).PerformClick()
                    End Sub,
                    Sub() Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() ListManagerGridTests.CallFriend(frm, "NewRecord"), "No")))
            End Using
        Finally
            RemoveHandler Application.Idle, hook
        End Try
        Assert.Empty(objDialog.OwnedForms)
    End Sub

    ''' <summary>Opens the period dialog through the manager's job, sets it and presses OK; returns whether its Active box was shown ticked.</summary>
    Private Shared Function AnswerPeriod(ByVal frm As Form, ByVal job As String, ByVal values As Action(Of DorvaTor.frmAcctPeriod)) As Boolean
        Dim blnShownActive As Boolean
        EmailJobsTests.Answering(Of DorvaTor.frmAcctPeriod)(
            Sub(dlg)
                blnShownActive = CType(dlg.Controls.Find("chkActive", True)(0), CheckBox).Checked
                values(dlg)
                CType(dlg.Controls.Find("OK_Button", True)(0), Button).PerformClick()
            End Sub, Sub() ListManagerGridTests.CallFriend(frm, job))
        Return blnShownActive
    End Function

    <Fact>
    Public Sub TheActiveBoxLeavesOnePeriodActiveAndANewEntryDefaultsToIt()
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Dim Active As Func(Of String) = Function() DorvaTor.Culture.GetTextField("ACCOUNTINGPERIOD", "PeriodName", "IsActive = True", culture.DatabaseConnString, "", "")
        Dim Tick As Action(Of Form) = Sub(dlg) CType(dlg.Controls.Find("chkActive", True)(0), CheckBox).Checked = True
        Using frm As New DorvaTor.frmAccountingPeriodMgr(culture)
            frm.Show()
            Application.DoEvents()
            For Each intYear As Integer In {2024, 2025}
                AnswerPeriod(frm, "NewRecord", Sub(dlg)
                                                   dlg.Controls.Find("txtName", True)(0).Text = "FY " & intYear
                                                   CType(dlg.Controls.Find("dtpEnd", True)(0), DateTimePicker).Value = New Date(intYear, 12, 31)
                                                   Tick(dlg)
                                               End Sub)
            Next
            Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("ACCOUNTINGPERIOD", "IsActive = True", culture.DatabaseConnString))
            Assert.Equal("FY 2025", Active())

            ' The list is ordered by end date: FY 2024 first, shown inactive; ticked, it becomes the only active one.
            CType(ListManagerGridTests.FriendMember(frm, "gridManage"), GridEX).Row = 0
            Assert.False(AnswerPeriod(frm, "EditRecord", Tick))
            Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("ACCOUNTINGPERIOD", "IsActive = True", culture.DatabaseConnString))
            Assert.Equal("FY 2024", Active())
            Assert.True(AnswerPeriod(frm, "EditRecord", Tick))
        End Using
        ' A new entry is put in the active period.
        Using frm As New DorvaTor.frmLedgerEntry(DorvaTor.Enumerations.DialogMode.NewRecord, False, Nothing, Nothing)
            Assert.Equal("FY 2024", frm.Controls.Find("cboPeriod", True)(0).Text)
        End Using
    End Sub

    <Fact>
    Public Sub ASubAccountTypedInTheGridIsSavedWhenTheManagerClosesWithYes()
        Dim culture = AccountingDialogsTests.CultureOnFreshDatabase()
        Dim data As New DorvaTor.DataAccess(culture.DatabaseConnString)
        data.blnExecuteSQL("INSERT INTO ACCOUNTLEVEL2 (ID, AccountName, GLCode, ParentAccountID) VALUES (""s1"", ""Paper"", ""5100"", ""acct1"")")
        data.Close()
        Dim frm As New DorvaTor.frmSubAccountMgr(culture, "acct1", "Office")
        frm.Show()
        Application.DoEvents()
        MoreListManagersTests.TypeInCell(CType(ListManagerGridTests.FriendMember(frm, "gridManage"), GridEX), 0, "Sub-Account Name", "Stationery")
        ' Closing asks to save the typed cell; Yes saves it and closes.
        Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() frm.Close(), "Yes"))
        Assert.True(frm.IsDisposed)
        Assert.Equal("Stationery", DorvaTor.Culture.GetTextField("ACCOUNTLEVEL2", "AccountName", "ID = ""s1""", culture.DatabaseConnString, "", ""))
    End Sub

End Class
