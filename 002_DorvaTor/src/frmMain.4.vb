' Hosts the main window's tab workspace and its menu and toolbar handlers. Each page on tabMain is
' wrapped by a tabTabBase object, and m_TabbaseCollection maps the page key to that wrapper.
' ShowTab, the SelectedTabChanged handler and the TabClosed handler together keep the page list,
' the dictionary, CurrentTab and the Card View menu item in step. On first show the form starts
' BackgroundWorker1, applies a pending update script, upgrades an out-of-date database, then opens
' the dashboard, the trial tab and reminders. The other handlers open manager forms, copy the
' database file in or out, move template packs through ArtVandelayImporterExporter, and open
' reports through the shared mobjRpt field.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '------------------------------------------------------------------
    ' DICTIONARY OF tabBase TabPage objects subclasses referenced
    ' by their respective TabPage keys.
    ' --tabbase implements common functionality for the subclasses
    ' *** this dictionary should be used for iteration only - 
    ' *** ALWAYS use ShowTab to add a tabbase object to, or ensure that
    ' *** a tabbase object is visible
    ' *** IMPORTANTLY, NEVER REMOVE a tabbase object from this dictionary
    ' *** Use the Close button on the tab to do so
    ' chose a dictionary so tabs can be found quickly
    '------------------------------------------------------------------

    Private Function TabExists(ByRef arg_tabPgKey As String) As Boolean
        ' Scans the tab pages in order and compares each Key with the argument. It returns True at
        ' the first match and False when there are no pages or no page matches.
        Dim obTabPg As New Janus.Windows.UI.Tab.UITabPage
        Dim ReturnVal As Boolean = False
        For Each obTabPg In tabMain.TabPages
            If obTabPg.Key = arg_tabPgKey Then
                ReturnVal = True
                Exit For
            End If
        Next
        Return ReturnVal
    End Function

    ''' <summary>
    ''' Selects the first page whose key matches and returns at once. If no page matches, the
    ''' selection stays as it was. This method sets no CurrentTab of its own and relies on the
    ''' SelectedTabChanged handler for that.
    ''' </summary>
    Private Sub ActivateTab(ByVal arg_tabPgKey As String)
        Dim obTabPg As New Janus.Windows.UI.Tab.UITabPage
        Dim ReturnVal As Boolean = False
        For Each obTabPg In tabMain.TabPages
            If obTabPg.Key = arg_tabPgKey Then
                'main tab is selected
                tabMain.SelectedTab = obTabPg
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Looks up the wrapper by its TabPage key among the dictionary values rather than by
    ''' dictionary key. It calls RefreshMe only on a match, so a key for a tab that is not open,
    ''' such as "Clients" when the client tab is closed, does nothing.
    ''' </summary>
    Friend Sub RefreshTab(ByVal argTabKey As String)
        If m_TabbaseCollection Is Nothing Then Exit Sub
        Dim objTab As New tabTabBase()
        Dim Exists As Boolean = False
        ' The Exists flag is what decides whether to refresh. After a loop with no match, objTab
        ' still holds the last wrapper visited, so testing objTab alone would refresh the wrong
        ' tab.
        For Each objTab In m_TabbaseCollection.Values
            If objTab.TabPage.Key = argTabKey Then
                Exists = True
                Exit For
            End If
        Next
        If Exists = True Then objTab.RefreshMe()
    End Sub

    ''' <summary>
    ''' Single entry point for opening or re-showing a tab. tabPg.TabPage.Key must be set before the
    ''' call, because the key alone decides whether a page is new. For example, a second
    ''' ShowNagScreen builds a fresh start page keyed "Upgrade". That page is never added. The open
    ''' "Upgrade" page is selected instead, and CurrentTab comes from the dictionary.
    ''' </summary>
    Public Sub ShowTab(ByRef tabPg As tabTabBase, ByVal tabColor As Color, Optional ByVal ForceRefresh As Boolean = False)
        Dim obTabPg As New Janus.Windows.UI.Tab.UITabPage
        Dim ReturnVal As Boolean = False

        ' Color.Empty means no colour was chosen, so the culture's default is used. The colour is
        ' applied only when the page is new, so re-showing an existing tab never recolours it.
        If tabColor = Color.Empty Then
            tabColor = objCulture.DefaultTabColor
        End If

        For Each obTabPg In tabMain.TabPages
            If obTabPg.Key = tabPg.TabPage.Key Then
                'tab page already exists, so just set the existing tab page
                ReturnVal = True
                Exit For
            End If
        Next
        If ReturnVal = True Then
            '------------------------------------------------------------------
            ' just show the already existing tab page
            '------------------------------------------------------------------
            tabMain.SelectedTab = obTabPg
            ' The tab already shown is the one in the dictionary; tabPg was made only to find its key.
            CurrentTab = m_TabbaseCollection(obTabPg.Key)
            ' Without ForceRefresh, a re-shown tab keeps whatever data it last loaded.
            If ForceRefresh = True Then
                CurrentTab.RefreshMe()
            End If
        Else
            ' The colour is set on the page's format style before the page joins tabMain, so it is
            ' in place the first time the page is drawn.
            tabPg.TabPage.StateStyles.FormatStyle.BackColor = tabColor
            ' The page is added to tabMain, then its wrapper is stored under the same key.
            ' RemoveTab takes both away together, which keeps each open page matched by exactly
            ' one dictionary entry.
            tabMain.TabPages.Add(tabPg.TabPage)

            '------------------------------------------------------------------
            ' Add to dictionary, indexed by TabPage key
            '------------------------------------------------------------------
            m_TabbaseCollection.Add(tabPg.TabPage.Key, tabPg)

            ' CurrentTab is set directly here as well as through selection, so it names the new
            ' wrapper when the Card View check below runs.
            tabMain.SelectedTab = tabPg.TabPage
            CurrentTab = tabPg

            If ForceRefresh = True Then
                CurrentTab.RefreshMe()
            End If
        End If

        ' Card View is enabled only when the shown tab implements it. This runs on both paths, so
        ' re-showing a tab also updates the menu item. Tab clicks handled by SelectedTabChanged
        ' change this item only when no page is left.
        If Not CurrentTab Is Nothing Then
            If CurrentTab.CardViewImplemented Then
                CardViewToolStripMenuItem.Enabled = True
            Else
                CardViewToolStripMenuItem.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Removes the page by position and then the dictionary entry and toolbar by key. All three are
    ''' tied to the same page key, so they must be removed together or later lookups by key would
    ''' find stale entries.
    ''' </summary>
    Private Sub RemoveTab(ByVal Index As String, ByVal Key As String)
        tabMain.TabPages.RemoveAt(Index)
        m_TabbaseCollection.Remove(Key)
        RemoveToolbar(Key)
    End Sub

    ''' <summary>
    ''' When no page is left, e.Page is Nothing, so CurrentTab is cleared and Card View disabled. A
    ''' page whose key is not in the dictionary leaves CurrentTab as it was. Keys are unique in the
    ''' dictionary, so at most one entry matches.
    ''' </summary>
    Private Sub tabMain_SelectedTabChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tabMain.SelectedTabChanged
        If e.Page Is Nothing Then
            Me.CurrentTab = Nothing
            CardViewToolStripMenuItem.Enabled = False
            Exit Sub
        End If
        Dim tabPg As tabTabBase
        For Each tabPg In m_TabbaseCollection.Values
            If tabPg.TabPage.Key = e.Page.Key Then
                Me.CurrentTab = tabPg
            End If
        Next
    End Sub

    ''' <summary>
    ''' The index and key are read from the page before Dispose, so RemoveTab still gets valid
    ''' values.
    ''' </summary>
    Private Sub tabMain_TabClosed(ByVal sender As System.Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles tabMain.TabClosed
        RemoveTab(e.Page.Index, e.Page.Key)
        e.Page.Dispose()
        sender = Nothing
    End Sub

#Region "Default Tab Display"

    ''' <summary>
    ''' Builds a start page with the fixed key "Upgrade", so repeat calls re-select the same page
    ''' rather than adding another.
    ''' </summary>
    Private Sub ShowNagScreen()
        Dim newTab As New tabStartPage("http://www.product-site.example/pricing")
        newTab.tabMain.Text = "Upgrade to Full Version"
        newTab.lblWelcome.Text = "Upgrade"
        newTab.tabMain.ToolTipText = "Upgrade to the full version of DorvaTor Accelerator"
        newTab.tabMain.Key = "Upgrade"
        ShowTab(newTab, TabColors.DORVATORONLINETABCOLOR)
    End Sub
#End Region

    ''' <summary>
    ''' The steps run in this order. The worker starts, and a pending update script is applied
    ''' through a modal dialog. An old database is then upgraded. Only after that do the dashboard,
    ''' trial tab and reminders open, so they read an upgraded database.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        '------------------------------------------------------------------
        ' Create any missing indexes (backwards compatibility for old databases)
        '------------------------------------------------------------------
        BackgroundWorker1.RunWorkerAsync()

        '-------------------------------------------------------
        'Update DB with any new data that was recieved in a 
        '   recent update
        '-------------------------------------------------------
        Dim appData As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' The update script sits in the same application data folder as the local database copy
        ' used by OpenDatabase.
        Dim strUpdateFile As String = appData & "\DorvaTor\UPDATE.SQL"
        ' The update dialog appears only when the script file exists, and ShowDialog blocks until
        ' it closes, so the version check below sees its changes.
        If System.IO.File.Exists(strUpdateFile) Then
            Dim frmUpDb As New frmUpdateDatabaseDialog(appData & "\DorvaTor\UPDATE.SQL", objCulture.DatabaseConnString)
            frmUpDb.ShowDialog()
        End If
        '-------------------------------------------------------

        If DatabaseUpdate.DatabaseVersionIsOld Then
            ' The schema update runs before the two data conversions, and the version stamp is
            ' written last. The stamp is written only after all three steps return without an
            ' exception.
            DatabaseUpdate.UpdateOutOfDateDatabase()
            DatabaseUpdate.ConvertClientHomePhotosToListingPhotos()
            DatabaseUpdate.ConvertClientCommissionToListingCommission()
            ' The stamp is the running assembly's version, and the next DatabaseVersionIsOld check
            ' compares against it.
            DatabaseUpdate.UpdateDatabaseVersion(My.Application.Info.Version.ToString)
        End If

        'Show the Dashboard
        If objCulture.SuppressDashboardOnStartup = False Then
            ' The dashboard opens unless the culture setting suppresses it. It goes through
            ' ShowTab, so CurrentTab and Card View are set the same way as for any tab.
            ShowTab(New tabDashboard, TabColors.DEFAULTTABCOLOR)
        End If

        'Logic to determine if this is Trial Version. If yes then show the Nag Screen
        If objCulture.VersionInfo.IsVersionTrial = True Then
            ' The trial tab opens after the dashboard, so on a trial version it is the selected
            ' tab once startup ends.
            ShowNagScreen()
        End If

        '-------------------------------------------------------
        timerReminders.Enabled = True
        ' The notification item stays visible only while DisplayReminders runs, the same pattern
        ' as each timer tick. The timer is enabled first, so later checks are already scheduled.
        toolReminderNotif.Visible = True
        Reminder.DisplayReminders()
        toolReminderNotif.Visible = False
        ' Moves focus to the navigation button bar once startup work is done.
        buttonbarMain.Select()
    End Sub

#Region "Options/Settings"

    Private Sub mnuToolsOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuToolsOptions.Click
        ' The settings dialog gets the current culture and the tab collection, and ShowDialog(Me)
        ' makes this form its owner and blocks until it closes.
        Dim tabsettings As New frmSettings(objCulture, tabBaseCollection)
        tabsettings.ShowDialog(Me)
    End Sub

#End Region

#Region " Main Menu File Option Methods "

    ''' <summary>
    ''' Save button on ToolBar
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        ' The toolbar and the File menu share SaveDatabaseToFile, so both save the same way.
        SaveDatabaseToFile()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PrintToolStripButton.Click
        ' Printing goes to the current tab, and nothing happens when no tab is open.
        If Not CurrentTab Is Nothing Then CurrentTab.PrintTab()
    End Sub

    Private Sub mnuNewProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

#End Region

#Region " Main Menu View Option Methods "

    ''' <summary>
    ''' When user click on Navigation Bar it shows the Navigation Bar at the Left Panel on MainForm
    ''' </summary>
    ''' <param name="sender">Just a parameter</param>
    ''' <param name="e">Just a parameter</param>
    ''' <remarks></remarks>
    Private Sub NavigationBarToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NavigationBarToolStripMenuItem.Click
        ' The item's check mark is toggled by hand here. The bar's visibility and the split
        ' panel's collapse then follow it, so hiding the bar also gives its space back.
        NavigationBarToolStripMenuItem.Checked = Not (NavigationBarToolStripMenuItem.Checked)
        If NavigationBarToolStripMenuItem.Checked = True Then
            buttonbarMain.Visible = True
            splitMain.Panel1Collapsed = False
        Else
            buttonbarMain.Visible = False
            splitMain.Panel1Collapsed = True
        End If
    End Sub
#End Region

#Region "Toolbar Method"

    Private Sub toolOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolOpen.Click
        ' The toolbar Open and the File menu Open both use OpenDatabase.
        OpenDatabase()
    End Sub

#End Region

#Region "Manage Menu"

    Private Sub mnuManageCountries_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageCountries.Click
        ' Each manager form is created with the current objCulture and shown modeless. Every click
        ' makes a new instance, so several can be open at once.
        Dim objCountryMgr As New frmCountryMgr(objCulture)
        objCountryMgr.Show()
    End Sub

    Private Sub mnuManageProvState_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageProvState.Click
        Dim objProvStateMgr As New frmProvinceMgr(objCulture)
        objProvStateMgr.Show()
    End Sub

    Private Sub mnuManagePriorities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManagePriorities.Click
        Dim objPriorityMgr As New frmPriorityMgr(objCulture)
        objPriorityMgr.Show()
    End Sub

    Private Sub mnuManageSeverities_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageSeverities.Click
        Dim objSeverityMgr As New frmSeverityMgr(objCulture)
        objSeverityMgr.Show()
    End Sub

    Private Sub mnuManageAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageAccounts.Click
        Dim objAccountMgr As New frmAccountMgr(objCulture)
        objAccountMgr.Show()
    End Sub

    ''' <summary>
    ''' Card view is entered only for tabs that implement it. Leaving it calls DefaultView on any
    ''' tab. CurrentTab is assumed set, since the item is enabled only from ShowTab when a current
    ''' tab exists, and disabled when the last tab closes.
    ''' </summary>
    Private Sub CardViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CardViewToolStripMenuItem.Click
        If CardViewToolStripMenuItem.Checked = True Then
            If CurrentTab.CardViewImplemented Then
                CurrentTab.CardView()
            End If
        Else
            CurrentTab.DefaultView()
        End If
    End Sub

    Private Sub TaskTypesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TaskTypesToolStripMenuItem.Click
        Dim objTaskTypeMgr As New frmTaskTypeMgr(objCulture)
        objTaskTypeMgr.Show()
    End Sub

#End Region

#Region "Contact Manangement Section"

#Region "Reminders"
    ''' <summary>
    ''' Each tick runs the same reminder display as startup, with the indicator shown only during
    ''' the call.
    ''' </summary>
    Private Sub timerReminders_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerReminders.Tick
        toolReminderNotif.Visible = True
        Reminder.DisplayReminders()
        toolReminderNotif.Visible = False
    End Sub
#End Region

#End Region

#Region "Accounting System"

    Private Sub AccountingPeriodsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AccountingPeriodsToolStripMenuItem.Click
        ' The accounting period manager follows the same modeless pattern as the other manager
        ' forms.
        Dim objAcctPeriodMgr As New frmAccountingPeriodMgr(objCulture)
        objAcctPeriodMgr.Show()
    End Sub

#End Region

#Region "App Login Methods"

    Private Sub toolAppLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Login()
    End Sub

    Private Function Login() As Boolean

    End Function

#End Region

#Region " Import Methods "

    Private Sub toolImportOutlookContacts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolImportOutlookContacts.Click
        ' The import form is modal, so the main window waits until it closes.
        Dim formContacts As New frmImportOutlookContacts
        formContacts.ShowDialog()
    End Sub

    ''' <summary>
    ''' Asks for a CSV or TXT file, reads it with ActImporter, and shows the records in a modal
    ''' import form. The Clients tab is refreshed only after that form closes. Cancelling the file
    ''' dialog does nothing, and a read failure shows an error and exits before the refresh.
    ''' </summary>
    Private Sub ImportContacts()

        Dim selectedContacts As New ArrayList
        openFile.Title = "Open CSV File"
        openFile.Filter = "CSV Files(*.CSV)|*.csv|Delimited Text Files(*.TXT)|*.txt"
        If openFile.ShowDialog() = DialogResult.OK Then
            Try
                Dim actImport As New ActImporter(openFile.FileName)
                selectedContacts = actImport.Import()
                Dim formImport As New frmImportACTContacts(selectedContacts)
                formImport.ShowDialog()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to read this file: " + ex.Message, "Cannot Read Regions File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            ' RefreshTab matches on page key, so this does nothing unless a tab keyed "Clients" is
            ' open.
            RefreshTab("Clients")
        End If
    End Sub

#End Region

#Region "Regions and Neighbourhoods"

    Private Sub RegionsAndNeighbourhoodsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegionsAndNeighbourhoodsToolStripMenuItem.Click
        OpenRegionsFile()
    End Sub

    ''' <summary>
    ''' Public, so code outside this form can start a region import too. The success message appears
    ''' only when Read returns without an exception. A failure shows the error and exits first.
    ''' </summary>
    Public Sub OpenRegionsFile()
        openFile.Filter = "Region Files(*.RGN;*.CSV)|*.rgn;*.csv"
        openFile.Title = "Open Regions & Neighbourhoods File"
        If openFile.ShowDialog() = DialogResult.OK Then
            Try
                Dim rgonRdr As New RegionFileReader(openFile.FileName)
                rgonRdr.Read()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to read this file: " + ex.Message, "Cannot Read Regions File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            MessageBox.Show("Regions and Neighbourhoods imported successfully.", "Import Successful", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub RegionsAndNeighbourhoodsToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegionsAndNeighbourhoodsToolStripMenuItem1.Click
        ' Opens the manager for the level-one neighbourhood records, modeless like the other
        ' managers.
        Dim objNeighbourhoodL1Mgr As New frmNeighbourhoodLevel1Mgr(objCulture)
        objNeighbourhoodL1Mgr.Show()
    End Sub

#End Region

#Region " Save Methods "

    Private Sub SaveDatabaseToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveDatabaseToolStripMenuItem.Click
        SaveDatabaseToFile()
    End Sub

    Private Sub mnuOpenProject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenProject.Click
        OpenDatabase()
    End Sub

#End Region

    ''' <summary>
    ''' The toolbar button and the contacts menu item both go through ImportContacts.
    ''' </summary>
    Private Sub toolImportACT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolImportContacts.Click
        ImportContacts()
    End Sub

    ''' <summary>
    ''' Replaces all current data with a chosen database file. The confirmation text and the copy
    ''' target depend on UseNetworkDB: the local copy lives under application data, and the network
    ''' copy at the culture's NetworkDBPath. A failed copy exits before objCulture is touched. After
    ''' a good copy, a new Culture is built and an old database is upgraded.
    ''' </summary>
    Private Sub OpenDatabase()
        openFile.Filter = "Database Files(*.MDB)|*.mdb"
        openFile.Title = "Open Database"
        If openFile.ShowDialog() = DialogResult.OK Then
            Dim strUserMsg As String = ""
            If objCulture.UseNetworkDB Then
                strUserMsg = "All current data in this networked database will be lost and will overwritten by the data in the selected file " + openFile.FileName + ". This may affect other users who are using this database on other computers. Do you wish to continue?"
            Else
                strUserMsg = "All current data will be lost and will overwritten by the data in the selected file " + openFile.FileName + ". Do you wish to continue?"
            End If

            ' Only Yes proceeds. No leaves every file and object as it was.
            If MessageBox.Show(strUserMsg, "Open Existing Data", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.Yes Then
                Try
                    If Not objCulture.UseNetworkDB Then
                        Try
                            ' The last argument True lets CopyFile overwrite the existing database
                            ' file.
                            My.Computer.FileSystem.CopyFile(openFile.FileName, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + "\DorvaTor\database.mdb", True)
                        Catch ex As Exception
                            MessageBox.Show("An error occurred while attempting to overwrite the existing database file: " + ex.Message, "Database Copy Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    Else
                        Try
                            My.Computer.FileSystem.CopyFile(openFile.FileName, objCulture.NetworkDBPath, True)
                        Catch ex As Exception
                            MessageBox.Show("An error occurred while attempting to overwrite the existing network database file: " + ex.Message + " - Please ensure all other users are logged out of this database file before attempting to overwrite the existing data.", "Database Copy Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If
                    '--------------------------------------------------------------------------------
                    ' Replace Culture object to ensure that nothing is being held from the previous database file
                    '--------------------------------------------------------------------------------
                    objCulture = Nothing
                    ' The new Culture is built only after the copy succeeds, and later handlers
                    ' read their connection string from this field.
                    objCulture = New Culture()
                    ' The schema update, the conversions and the version stamp run here too, as at
                    ' startup.
                    If DatabaseUpdate.DatabaseVersionIsOld Then
                        DatabaseUpdate.UpdateOutOfDateDatabase()
                        DatabaseUpdate.ConvertClientHomePhotosToListingPhotos()
                        DatabaseUpdate.ConvertClientCommissionToListingCommission()
                        DatabaseUpdate.UpdateDatabaseVersion(My.Application.Info.Version.ToString)
                    End If
                    ' Open tabs are not refreshed here, which is why the message asks the user to
                    ' refresh them.
                    MessageBox.Show("Existing data has been replaced with data in the selected database.  You may need to refresh open tabs or screens to view the new data.", "Open Existing Data", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Catch ex As Exception
                    ' This outer handler catches failures in building the Culture and in the
                    ' upgrade steps. The two inner handlers deal with copy failures.
                    MessageBox.Show("An error occurred while attempting to open this file: " + ex.Message, "Cannot Read Data File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the live database file to a chosen path. DataAccess supplies the file path behind the
    ''' connection string, and Close must return True before the copy starts. When Close returns
    ''' False, a warning is shown and no copy is made.
    ''' </summary>
    Private Sub SaveDatabaseToFile()
        saveFile.Filter = "DorvaTor Accelerator Database (*.mdb)|*.mdb"
        saveFile.Title = "Save Database to File"
        ' Only Cancel stops here. Any other dialog result goes on to the copy.
        If saveFile.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        Dim da As New DataAccess(objCulture.DatabaseConnString)
        Dim dbPath As String = da.DatabasePath
        If da.Close Then
            ' The last argument True overwrites an existing file of the same name.
            My.Computer.FileSystem.CopyFile(dbPath, saveFile.FileName, True)
            MessageBox.Show("The program database has been saved to: " + saveFile.FileName + ".", "Database saved successfully", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The program database is improperly locked by the application.  Save cannot be performed.", "Database Save Warning", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        da = Nothing
        ' The cursor is reset on both the copy path and the warning path.
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub MortgagePaymentCalculatorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MortgagePaymentCalculatorToolStripMenuItem.Click
        Dim FormCalculator As frmMortgageCalculator

        FormCalculator = New frmMortgageCalculator
        ' The calculator is modeless and holds no database connection here.
        FormCalculator.Show()

    End Sub

#Region "Import Contacts"

    Private Sub ContactsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactsToolStripMenuItem.Click
        ImportContacts()
    End Sub

#End Region

#Region "Template Import and Export"

    ''' <summary>
    ''' Imports email templates from a template pack. The file must hold an "EMAILTEMPLATES"
    ''' section, and Import runs before UpdateEmailTemplatesData. The early Exit Sub inside Try
    ''' still runs Finally, so the cursor is reset and the exporter released on every path.
    ''' </summary>
    Private Sub ImportEmailTemplatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportEmailTemplatesToolStripMenuItem.Click
        Dim ioArtVandelay As ArtVandelayImporterExporter
        openFile.Filter = "DorvaTor Accelerator Template Pack(*.rat)|*.rat"
        openFile.Title = "Import Email Templates from Template Pack"
        If openFile.ShowDialog() = DialogResult.OK Then
            Try
                If System.IO.File.Exists(openFile.FileName) Then
                    ioArtVandelay = New ArtVandelayImporterExporter(objCulture.DatabaseConnString, openFile.FileName)
                    ' This section name matches the one written by the email template export, so
                    ' only packs exported that way pass this check.
                    If Not ioArtVandelay.DataExists("EMAILTEMPLATES") Then
                        MessageBox.Show("There is no Email Template data in this file.", "No Email Template Data Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                    ' The wait cursor is set only after the check passes, so the no-data message
                    ' appears with a normal cursor.
                    Cursor.Current = Cursors.WaitCursor
                    ioArtVandelay.Import()
                    ioArtVandelay.UpdateEmailTemplatesData()
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show("An error occurred while attempting to import email templates: " + ex.Message, "Cannot Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Finally
                ' Finally runs after success, after the Catch, and after the Exit Sub for a
                ' missing section.
                Cursor.Current = Cursors.Default
                ioArtVandelay = Nothing
            End Try
            MessageBox.Show("Import Complete.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Exports email templates to a pack file. An existing file is deleted first, and if it cannot
    ''' be deleted the export stops before any exporter is created. The rows are written under the
    ''' section name "EMAILTEMPLATES", the same name the import checks for.
    ''' </summary>
    Private Sub ExportEmailTemplatesNewslettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportEmailTemplatesToolStripMenuItem.Click
        Dim ioArtVandelay As ArtVandelayImporterExporter
        saveFile.Filter = "DorvaTor Accelerator Template Pack(*.rat)|*.rat"
        saveFile.Title = "Export Email Templates to File"
        If saveFile.ShowDialog() = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            Try
                If System.IO.File.Exists(saveFile.FileName) Then
                    'We have to delete the file entirely.
                    Try
                        My.Computer.FileSystem.DeleteFile(saveFile.FileName)
                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MessageBox.Show("This file already exists and could not be deleted.  Either delete this file manually and retry the export, or choose a different filename.", "Cannot Delete Existing File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End Try
                End If

                ioArtVandelay = New ArtVandelayImporterExporter(objCulture.DatabaseConnString, saveFile.FileName)

                ' The inner join gives each template row its type's columns. A template whose
                ' TemplateTypeID has no EMAILTEMPLATE_TYPE row is left out of the pack.
                Dim query As String = "SELECT EMAILTEMPLATE_TYPE.*, EMAILTEMPLATES.* FROM EMAILTEMPLATE_TYPE INNER JOIN EMAILTEMPLATES ON EMAILTEMPLATE_TYPE.ID = EMAILTEMPLATES.TemplateTypeID;"
                ioArtVandelay.Export(query, "EMAILTEMPLATES")
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show("An error occurred while attempting to export email templates to file: " + ex.Message, "Cannot Export to File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Finally
                Cursor.Current = Cursors.Default
                ioArtVandelay = Nothing
            End Try
        End If
    End Sub

    Private Sub CompressDatabaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompressDatabaseToolStripMenuItem.Click
        ' Only No cancels. The dialog offers Yes or No, so any other answer compacts the database
        ' behind the current connection string.
        If MessageBox.Show("This will optimize the database for size and speed. Continue?", "Confirm Compression", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If
        DatabaseCompacter.Compact(objCulture.DatabaseConnString)
    End Sub

    ''' <summary>
    ''' Mirrors the email template export, but writes every NEWSLETTERS row under the section name
    ''' "NEWSLETTERS".
    ''' </summary>
    Private Sub ExportNewslettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportNewslettersToolStripMenuItem.Click
        Dim ioArtVandelay As ArtVandelayImporterExporter
        saveFile.Filter = "DorvaTor Accelerator Template Pack(*.rat)|*.rat"
        saveFile.Title = "Export Newsletters to File"
        If saveFile.ShowDialog() = DialogResult.OK Then
            Cursor.Current = Cursors.WaitCursor
            Try
                If System.IO.File.Exists(saveFile.FileName) Then
                    'We have to delete the file entirely.
                    Try
                        My.Computer.FileSystem.DeleteFile(saveFile.FileName)
                    Catch ex As Exception
                        Cursor.Current = Cursors.Default
                        MessageBox.Show("This file already exists and could not be deleted.  Either delete this file manually and retry the export, or choose a different filename.", "Cannot Delete Existing File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Exit Sub
                    End Try
                End If

                ioArtVandelay = New ArtVandelayImporterExporter(objCulture.DatabaseConnString, saveFile.FileName)

                Dim query As String = "SELECT * FROM NEWSLETTERS;"
                ' This section name is the one ImportNewslettersToolStripMenuItem_Click checks
                ' with DataExists.
                ioArtVandelay.Export(query, "NEWSLETTERS")
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show("An error occurred while attempting to export newsletters to file: " + ex.Message, "Cannot Export to File", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Finally
                Cursor.Current = Cursors.Default
                ioArtVandelay = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the email template import. It needs a "NEWSLETTERS" section, and Import runs before
    ''' UpdateNewslettersData.
    ''' </summary>
    Private Sub ImportNewslettersToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportNewslettersToolStripMenuItem.Click
        Dim ioArtVandelay As ArtVandelayImporterExporter
        openFile.Filter = "DorvaTor Accelerator Template Pack(*.rat)|*.rat"
        openFile.Title = "Import Newsletters from Template Pack"
        If openFile.ShowDialog() = DialogResult.OK Then
            Try
                If System.IO.File.Exists(openFile.FileName) Then
                    ioArtVandelay = New ArtVandelayImporterExporter(objCulture.DatabaseConnString, openFile.FileName)
                    If Not ioArtVandelay.DataExists("NEWSLETTERS") Then
                        MessageBox.Show("There is no Newsletter data in this file.", "No Newsletter Data Found", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    Cursor.Current = Cursors.WaitCursor
                    ioArtVandelay.Import()
                    ioArtVandelay.UpdateNewslettersData()
                End If
            Catch ex As Exception
                Cursor.Current = Cursors.Default
                MessageBox.Show("An error occurred while attempting to import newsletters: " + ex.Message, "Cannot Import", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            Finally
                Cursor.Current = Cursors.Default
                ioArtVandelay = Nothing
            End Try
            MessageBox.Show("Import Complete.", "Data Import", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Reports"

    Private Sub ActiveClientListingByLastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ActiveClientListingByLastNameToolStripMenuItem.Click
        ' Each report handler builds its report with the current connection string and stores it
        ' in mobjRpt, replacing any earlier report, before passing it and a title to ShowReport.
        mobjRpt = New rptClientListByLastName(objCulture.DatabaseConnString)
        ShowReport(False, mobjRpt, "Client Listing", True, False)
    End Sub

    Private Sub ListedPropertiesByListDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListedPropertiesByListDateToolStripMenuItem.Click
        mobjRpt = New rptPropertiesListing(objCulture.DatabaseConnString)
        ShowReport(False, mobjRpt, "Listed Properties", True, False)
    End Sub

    Private Sub SoldPropertiesBySoldDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoldPropertiesBySoldDateToolStripMenuItem.Click
        mobjRpt = New rptPropertiesSold(objCulture.DatabaseConnString)
        ShowReport(False, mobjRpt, "Sold Properties", True, False)
    End Sub

    Private Sub SoldPropertyDistributionToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SoldPropertyDistributionToolStripMenuItem.Click
        mobjRpt = New rptSoldPropertyDistribution(objCulture.DatabaseConnString)
        ShowReport(False, mobjRpt, "Sold Property Distribution", True, False)
    End Sub

    Private Sub PurchasedPropertiesByPurchaseDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PurchasedPropertiesByPurchaseDateToolStripMenuItem.Click
        mobjRpt = New rptPropertiesPurchased(objCulture.DatabaseConnString)
        ShowReport(False, mobjRpt, "Purchased Properties", True, False)
    End Sub

    Private Sub ClientDetailReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClientDetailReportToolStripMenuItem.Click
        ' These named flags are the first two frmReportViewer constructor arguments.
        Dim bHideSideBar As Boolean = True
        Dim bHideSelection As Boolean = False
        Dim frmNewReportViewer As frmReportViewer
        ' The report is held in a local, so this handler leaves mobjRpt unchanged and opens its
        ' own viewer without ShowReport.
        Dim rptNewReport As DataDynamics.ActiveReports.ActiveReport3 = New rptClientDetails(objCulture.DatabaseConnString)
        frmNewReportViewer = New frmReportViewer(bHideSideBar, bHideSelection, rptNewReport, "Client Details", False, False)
        frmNewReportViewer.Show()
    End Sub

#Region "Accounting Entries"

    ''' <summary>
    ''' The accounting reports all use the eight-argument ShowReport. Each passes the same "Entry
    ''' Date" and "EntryDate" strings and the same flags, and they differ only in report class and
    ''' title.
    ''' </summary>
    Private Sub IncomeAccountingEntriesByPeriodDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeAccountingEntriesByDateToolStripMenuItem.Click
        mobjRpt = New rptAccountingEntriesIncomeByEntryDate(objCulture.DatabaseConnString)
        ' The Me qualifier changes nothing here, and this call is the same as the other four.
        Me.ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income Acct Entries", True, True)
    End Sub

    Private Sub IncomeAccountingEntriesByAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeAccountingEntriesByAccountToolStripMenuItem.Click
        mobjRpt = New rptAccountingEntriesIncomeByAccount(objCulture.DatabaseConnString)
        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income by Period & Account", True, True)
    End Sub

    Private Sub ExpenseAccountingEntriesByPeriodDateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpenseAccountingEntriesByDateToolStripMenuItem.Click
        mobjRpt = New rptAccountingEntriesExpenseByEntryDate(objCulture.DatabaseConnString)
        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expense Acct Entries", True, True)
    End Sub

    Private Sub ExpenseAccountingEntriesByAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpenseAccountingEntriesByAccountToolStripMenuItem.Click
        mobjRpt = New rptAccountingEntriesExpenseByAccount(objCulture.DatabaseConnString)
        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expenses by Period & Account", True, True)
    End Sub

    Private Sub IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Click
        mobjRpt = New rptAccountingEntriesIncomeByAccountCurrentPeriod(objCulture.DatabaseConnString)
        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Income by Account (Current Period)", True, True)
    End Sub

#End Region

#End Region

End Class
