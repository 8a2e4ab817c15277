' Runs the main window: the constructor adds the licence state to the caption and turns on only
' the controls that state and the machine allow, then button-bar clicks are routed on group key
' and item key to open data tabs through ShowTab, stand-alone or modal forms, or report viewers
' through the two ShowReport overloads. objCulture is the shared source of the database connection
' string, user details and licence flags passed into almost every tab and report. mobjRpt holds
' the report most recently built from the Reports group. ShowToolbar and RemoveToolbar work as a
' pair, swapping the main tool strip for a merged one and back again.
#Region " Imports "

Imports System
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Variables "



    ''' <summary>
    ''' Holds the window caption as it stood at the end of the constructor, after any trial or
    ''' registration suffix was appended, so later code can read back that base caption.
    ''' </summary>
    Public Property InitialText() As String
        Get
            Return mstrInitialText
        End Get
        Set(ByVal value As String)
            mstrInitialText = value
        End Set
    End Property


#End Region

#Region " Shared Events "

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        ' The Activate menu item is shown only in a trial build. A Pro build instead gets the
        ' registered user's name in the caption, and any other build keeps the designer caption
        ' unchanged.
        ActivateToolStripMenuItem.Visible = objCulture.VersionInfo.IsVersionTrial
        If objCulture.VersionInfo.IsVersionTrial Then
            Me.Text &= " - " & objCulture.VersionInfo.Description
        ElseIf objCulture.VersionInfo.IsVersionPro Then
            Me.Text &= " - Registered to " & objCulture.RegisteredUser
        End If

        ' The Email button is disabled up front when Outlook is not detected. The click handler
        ' checks again, so the feature still cannot open if the button is enabled some other way.
        buttonbarMain.Groups("Marketing").Items("Email").Enabled = Culture.OutlookIsInstalled

        ' This is captured after the suffix is added, so InitialText already includes it.
        InitialText = Me.Text

        ' The open-file dialog starts in the current user's My Documents folder instead of the
        ' process working directory.
        openFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saves the user-scoped My.Settings values while the form closes. Settings changed during
        ' the session would otherwise be lost on exit.
        My.Settings.Save()
    End Sub

#End Region

#Region " Menu Events "

    ''' <summary>
    ''' Wired to toolShowTabs despite the handler name. It only makes the tab strip visible and
    ''' never hides it, so repeated clicks have no further effect.
    ''' </summary>
    Private Sub toolTaskList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolShowTabs.Click
        If Not tabMain.Visible Then
            tabMain.Visible = True
        End If

    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        Dim frmAbout As New frmHelpAbout
        ' A form opened with ShowDialog is not disposed when it closes, so the explicit Dispose on
        ' the next line releases its resources.
        frmAbout.ShowDialog()
        frmAbout.Dispose()
    End Sub

    Private Sub mnuManageSuppliers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuManageSuppliers.Click
        Dim frmContactMgr As New frmContactMgr(objCulture)

        ' Opened modeless, so the user can keep working in the main window. WinForms disposes a
        ' form opened with Show when the user closes it.
        frmContactMgr.Show()
    End Sub

    Private Sub buttonbarMain_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ButtonBar.ItemEventArgs) Handles buttonbarMain.ItemClick
        ' Group and item keys are matched as exact strings, and only the Files group has a Case Else
        ' (its pinned documents). An item whose key is renamed in the designer does nothing when
        ' clicked, with no error.
        Select Case e.Item.Group.Key
            Case "Files"
                Select Case e.Item.Key
                    Case "Notes"
                        ' Each click builds a new tab object and hands it to ShowTab with the
                        ' colour of its button group, so tabs opened from one group share a
                        ' colour.
                        ShowTab(New tabNotes(objCulture.DatabaseConnString), TabColors.NOTESTABCOLOR, False)
                    Case "Documents"
                        ShowTab(New tabDocuments(""), TabColors.DOCUMENTSTABCOLOR, False)
                    Case Else
                        ' A pinned document (CreateNewDocumentButtonItem, key CUSTOMDOCLINK_<id>) holds its file's location in its Tag.
                        frmDocuments.OpenDocument(e.Item.Tag)
                End Select

            Case "Clients & Hot Prospects"
                Select Case e.Item.Key
                    Case "Clients"
                        ShowTab(New tabClients(objCulture.ClientTabShowSplitter), TabColors.CLIENTTABSCOLOR, False)
                    Case "Hot Prospects"
                        ShowTab(New tabHotProspects(), TabColors.CLIENTTABSCOLOR, False)
                    Case "Contact History"
                        ShowTab(New tabContactHistory(), TabColors.CLIENTTABSCOLOR, False)
                    Case "Listed"
                        ShowTab(New tabListed(objCulture.ClientTabShowSplitter, "", "", False), TabColors.CLIENTTABSCOLOR, False)
                    Case "Expired Listed"
                        ' Reuses the Listed tab class with different constructor arguments. Its
                        ' key and caption are then set to "Expired Listings" so it is told apart
                        ' from the tab the "Listed" case builds, which uses the same class.
                        Dim tabExpired As New tabListed(False, "", "Expired Listings", True)
                        tabExpired.TabPage.Key = "Expired Listings"
                        tabExpired.TabPage.Text = "Expired Listings"
                        ShowTab(tabExpired, TabColors.CLIENTTABSCOLOR, False)
                    Case "Sold"
                        ShowTab(New tabSold(objCulture.ClientTabShowSplitter), TabColors.CLIENTTABSCOLOR, False)
                    Case "Purchased"
                        ShowTab(New tabPurchased(objCulture.ClientTabShowSplitter), TabColors.CLIENTTABSCOLOR, False)
                    Case "Custom"
                        ShowTab(New tabCustomFields(), TabColors.CLIENTTABSCOLOR, False)
                    Case "Mapping"
                        ' The mapping window opens modeless with an empty argument, outside the
                        ' tab strip.
                        Dim frmMap As New frmMapping("")
                        frmMap.Show()
                End Select

            Case "Marketing"
                Select Case e.Item.Key
                    Case "Labels"
                        ShowTab(New tabMailingLabels(), TabColors.MARKETINGTABSCOLOR, False)
                    Case "Newsletters"
                        ShowTab(New tabENewsletters(), TabColors.MARKETINGTABSCOLOR, False)
                    Case "Email Templates"
                        ShowTab(New tabEmailTemplates(), TabColors.MARKETINGTABSCOLOR, False)
                    Case "Email"
                        ' Checked again at click time; when Outlook is missing the user gets a
                        ' warning and no tab is created.
                        If Not Culture.OutlookIsInstalled Then
                            MessageBox.Show("Microsoft Outlook does not appear to be installed on this machine.  Outlook is required for this feature.", "Outlook Not Detected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            Exit Sub
                        End If
                        ShowTab(New tabEmail(), TabColors.MARKETINGTABSCOLOR, False)
                End Select

            Case "Accounting"
                Select Case e.Item.Key
                    Case "Income"
                        ShowTab(New tabAccountingEntriesIncome(""), TabColors.ACCOUNTINGTABSCOLOR, False)
                    Case "Expenses"
                        ShowTab(New tabAccountingEntriesExpense(""), TabColors.ACCOUNTINGTABSCOLOR, False)
                    Case "Tax Rate Settings"
                        ' Accounting settings open as a modal dialog, so the main window is
                        ' blocked until the user closes it.
                        Dim frmSettings As New frmAccountingSettings(objCulture)
                        frmSettings.ShowDialog()
                    Case "Commission"
                        ' The same commission tab class serves the "Commission", "Commission30Day"
                        ' and "CommissionYTD" buttons; only the range type passed in changes (All,
                        ' CurrentMonth or YTD).
                        ShowTab(New tabCommission(Enumerations.CommissionTabRangeType.All, False), TabColors.ACCOUNTINGTABSCOLOR, False)
                    Case "Commission30Day"
                        ShowTab(New tabCommission(Enumerations.CommissionTabRangeType.CurrentMonth, False), TabColors.ACCOUNTINGTABSCOLOR, False)
                    Case "CommissionYTD"
                        ShowTab(New tabCommission(Enumerations.CommissionTabRangeType.YTD, False), TabColors.ACCOUNTINGTABSCOLOR, False)
                    Case "Commission Value"
                        ShowTab(New tabCommissionValue(Enumerations.CommissionTabRangeType.All, True), TabColors.ACCOUNTINGTABSCOLOR, False)
                End Select

            Case "Schedule & Appointments"
                Select Case e.Item.Key
                End Select

            Case "Tasks & Schedule"
                Select Case e.Item.Key
                    Case "Calendar"
                        ' Lets pending window messages, such as repaints from the click, be
                        ' processed before the schedule tab is built.
                        Application.DoEvents()
                        ShowTab(New tabSchedule(objCulture), TabColors.SCHEDULINGTABSCOLOR, False)
                    Case "Timeline"
                        ShowTab(New tabTimeline(objCulture), TabColors.SCHEDULINGTABSCOLOR, False)
                    Case "Task List"
                        ' One task tab class covers all the task buttons, filtered by
                        ' TaskTypeGroups. These tabs take the tasks colour, while Calendar and
                        ' Timeline use the scheduling colour.
                        ShowTab(New tabTasks(Enumerations.TaskTypeGroups.All, ""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "Completed Tasks"
                        ShowTab(New tabTasksCompleted(""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "Appointments"
                        ShowTab(New tabTasks(Enumerations.TaskTypeGroups.AppointmentsAndMeetings, ""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "PhoneCalls"
                        ShowTab(New tabTasks(Enumerations.TaskTypeGroups.PhoneCallsToMake, ""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "EmailsToSend"
                        ShowTab(New tabTasks(Enumerations.TaskTypeGroups.EmailsToSend, ""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "PaperworkAndMailings"
                        ShowTab(New tabTasks(Enumerations.TaskTypeGroups.PaperworkAndMailings, ""), TabColors.TASKSREMINDERSTABSCOLOR, False)
                    Case "Reminders"
                        ShowTab(New tabReminders(), TabColors.TASKSREMINDERSTABSCOLOR, False)
                End Select

            Case "Reports"
                Select Case e.Item.Key
                    Case "ClientListingLastName"
                        ' Each report is stored in mobjRpt before it is handed to the viewer. The
                        ' short ShowReport overload gives a client filter flag only, with no date
                        ' filter and no "all" selection.
                        mobjRpt = New rptClientListByLastName(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Client Listing", True, False)
                    Case "ListedRpt"
                        mobjRpt = New rptPropertiesListing(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Listed Properties", True, False)
                    Case "SoldRpt"
                        mobjRpt = New rptPropertiesSold(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Sold Properties", True, False)
                    Case "SoldDistributionRpt"
                        mobjRpt = New rptSoldPropertyDistribution(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Sold Property Distribution", True, False)
                    Case "PurchasedRpt"
                        mobjRpt = New rptPropertiesPurchased(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Purchased Properties", True, False)
                    Case "IncomeEntryRpt"
                        mobjRpt = New rptAccountingEntriesIncomeByEntryDate(objCulture.DatabaseConnString)
                        ' Accounting reports use the longer overload. For example,
                        ' "IncomeEntryRpt" opens a viewer with both client and date filters, where
                        ' the date filter is labelled "Entry Date" and applies to the EntryDate
                        ' field.
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income Acct Entries", True, True)
                    Case "IncomeByAccount"
                        mobjRpt = New rptAccountingEntriesIncomeByAccount(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income by Period & Account", True, True)
                    Case "ExpenseEntryReport"
                        mobjRpt = New rptAccountingEntriesExpenseByEntryDate(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expense Acct Entries", True, True)
                    Case "ExpenseByAccount"
                        mobjRpt = New rptAccountingEntriesExpenseByAccount(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expenses by Period & Account", True, True)
                    Case "ExpenseAccountCurrentPeriod"
                        mobjRpt = New rptAccountingEntriesExpenseByAccountCurrentPeriod(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expenses by Account (Current Period)", True, True)
                    Case "IncomeAccountCurrentPeriod"
                        mobjRpt = New rptAccountingEntriesIncomeByAccountCurrentPeriod(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income by Account (Current Period)", True, True)
                    Case "Tax Report"
                        mobjRpt = New rptAccountingTaxReport(objCulture.DatabaseConnString)
                        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Tax Report", True, True)
                    Case "ClientDetailRpt"
                        ' Client Details opens its viewer directly: no wait cursor, no date
                        ' filter, no immediate run, and the report is not stored in mobjRpt.
                        Dim frmReport As New frmReportViewer(True, False, New rptClientDetails(objCulture.DatabaseConnString), "Client Details", False, False)
                        frmReport.Show()
                    Case "ContactHistory"
                        mobjRpt = New rptContactHistory(objCulture.DatabaseConnString)
                        ' Contact history filters on the DateEntered field but shows the label
                        ' "Contact Date" to the user.
                        ShowReport(True, True, "Contact Date", "DateEntered", mobjRpt, "Client Contact History", True, True)
                    Case "TasksAll"
                        mobjRpt = New rptTaskList(objCulture.DatabaseConnString, Enumerations.TaskTypeGroups.All)
                        ShowReport(True, True, "Due Date", "DueDate", mobjRpt, "Incomplete Client Tasks", True, True)
                    Case "Accounts"
                        mobjRpt = New rptChartOfAccounts(objCulture.DatabaseConnString)
                        ShowReport(False, mobjRpt, "Chart of Accounts", True, False)
                End Select

            Case "Forms"
                Select Case e.Item.Key
                    Case "ListingContract"
                        ' The listing contract is prefilled from the current user's address,
                        ' contact and region details held in objCulture.
                        ShowTab(New tabFormEditor(New FormsContracts.ListingContract(objCulture.DatabaseConnString, objCulture.UserAddress, objCulture.UserCity, objCulture.UserEmail, objCulture.UserName, objCulture.UserTelephone, objCulture.UserPostCode, objCulture.UserProvinceAsText, objCulture.UserCountryAsText)), TabColors.FORMSTABCOLOR, False)
                    Case "Feature Sheet"
                        Dim frmReport As New frmReportViewer(True, False, New rptFeatureSheet(objCulture.DatabaseConnString, objCulture), "Feature Sheet", False, False)
                        frmReport.Show()
                    Case "CondoPropSched"
                        ShowTab(New tabFormEditor(New FormsContracts.CondoSchedule(objCulture.DatabaseConnString)), TabColors.FORMSTABCOLOR, False)
                    Case "PDF Forms"
                        ' The PDF viewer opens as a modal dialog.
                        Dim frmPdf As New frmPDFViewer
                        frmPdf.ShowDialog()
                End Select
        End Select
    End Sub

#End Region

#Region " Show Form Functions "

    ''' <summary>
    ''' Shows the wait cursor while the viewer is constructed and shown, then restores the default
    ''' cursor. The viewer stays open on its own after this method returns.
    ''' </summary>
    Private Sub ShowReport(ByVal ShowClientFilter As Boolean, ByRef argReport As DataDynamics.ActiveReports.ActiveReport3, ByVal argName As String, ByVal RunImmediately As Boolean, ByVal AllowAllSelection As Boolean)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frmReport As New frmReportViewer(ShowClientFilter, False, argReport, argName, RunImmediately, AllowAllSelection)
        frmReport.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as the short overload, but it also turns on the viewer's date filter and names the
    ''' field it filters on and the label shown for it.
    ''' </summary>
    Private Sub ShowReport(ByVal ShowClientFilter As Boolean, ByVal ShowDateFilter As Boolean, ByVal DateFilterDisplayName As String, ByVal DateFilterColumnName As String, ByRef argReport As DataDynamics.ActiveReports.ActiveReport3, ByVal argName As String, ByVal RunImmediately As Boolean, ByVal AllowAllSelection As Boolean)
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim frmReport As New frmReportViewer(ShowClientFilter, ShowDateFilter, argReport, argName, RunImmediately, AllowAllSelection)
        ' These are set before Show, because the form's Load event fires during Show and the
        ' viewer may need them when it loads.
        frmReport.DateFilterDisplayName = DateFilterDisplayName
        frmReport.DateFilterDataField = DateFilterColumnName
        frmReport.Show()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Private Routines "

    ''' <summary>
    ''' Adds toolbarStrip to the top tool-strip panel under ToolbarKeyName, merges the main tool
    ''' strip's items into it, and puts it where the main strip was. The main strip is then hidden,
    ''' so only the merged strip is visible.
    ''' </summary>
    Private Sub ShowToolbar(ByRef toolbarStrip As ToolStrip, ByVal ToolbarKeyName As String)

        Me.SuspendLayout()
        ' A strip already present under this name is left alone, so the main strip's items are
        ' never merged into it twice.
        If mainToolbar.TopToolStripPanel.Controls.ContainsKey(ToolbarKeyName) Then
            ' Resumes layout before the early exit so the earlier SuspendLayout stays balanced.
            ' Otherwise the form's layout would remain suspended.
            Me.ResumeLayout()
            Exit Sub
        End If
        toolbarStrip.Name = ToolbarKeyName
        mainToolbar.TopToolStripPanel.Controls.Add(toolbarStrip)
        ' ToolStripManager.Merge copies toolstripMain's items into toolbarStrip. RevertMerge in
        ' RemoveToolbar undoes exactly this step.
        ToolStripManager.Merge(toolstripMain, toolbarStrip)
        toolbarStrip.Location = toolstripMain.Location
        toolstripMain.Visible = False
        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' Reverses ShowToolbar for the strip whose Name matches. It finds the strip by the name
    ''' ShowToolbar assigned, removes it, gives the main strip's merged items back, and makes the
    ''' main strip visible again.
    ''' </summary>
    Private Sub RemoveToolbar(ByRef ToolbarName As String)
        Me.SuspendLayout()
        For Each ctrl As Control In mainToolbar.TopToolStripPanel.Controls
            If ctrl.Name = ToolbarName Then
                ctrl.Visible = False
                mainToolbar.TopToolStripPanel.Controls.Remove(ctrl)

                ' Only a ToolStrip is expected under this name. Any other control type would make
                ' CType throw an InvalidCastException.
                Dim toolbarStrip As ToolStrip = CType(ctrl, ToolStrip)
                System.Windows.Forms.ToolStripManager.RevertMerge(toolbarStrip)
                ' The main strip becomes visible again once its items have been returned by the
                ' revert.
                toolstripMain.Visible = True

                ctrl = Nothing
                toolbarStrip = Nothing
            End If
        Next
        Me.ResumeLayout()
    End Sub


#End Region
End Class
