Partial Class frmMain
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim ButtonBarGroup1 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup2 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup3 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup4 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup5 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup6 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarGroup7 As Janus.Windows.ButtonBar.ButtonBarGroup = New Janus.Windows.ButtonBar.ButtonBarGroup()
		Dim ButtonBarItem1 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem2 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem3 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem4 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem5 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem6 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem7 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem8 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem9 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem10 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem11 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem12 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem13 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem14 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem15 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem16 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem17 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem18 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem19 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem20 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem21 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem22 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem23 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem24 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem25 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem26 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem27 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem28 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem29 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem30 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem31 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem32 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem33 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem34 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem35 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem36 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem37 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem38 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem39 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem40 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem41 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem42 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem43 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem44 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem45 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem46 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem47 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem48 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem49 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem50 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Dim ButtonBarItem51 As Janus.Windows.ButtonBar.ButtonBarItem = New Janus.Windows.ButtonBar.ButtonBarItem()
		Me.mainToolbar = New System.Windows.Forms.ToolStripContainer()
		Me.menuMain = New System.Windows.Forms.MenuStrip()
		Me.toolstripMain = New System.Windows.Forms.ToolStrip()
		Me.toolReminderNotif = New System.Windows.Forms.ToolStripLabel()
		Me.splitMain = New System.Windows.Forms.SplitContainer()
		Me.buttonbarMain = New Janus.Windows.ButtonBar.ButtonBar()
		Me.tabMain = New Janus.Windows.UI.Tab.UITab()
		Me.buttonBarRightClick = New System.Windows.Forms.ContextMenuStrip(Me.components)
		Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.timerReminders = New System.Windows.Forms.Timer(Me.components)
		Me.timerLogout = New System.Windows.Forms.Timer(Me.components)
		Me.openFile = New System.Windows.Forms.OpenFileDialog()
		Me.saveFile = New System.Windows.Forms.SaveFileDialog()
		Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuOpenProject = New System.Windows.Forms.ToolStripMenuItem()
		Me.SaveDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.CompressDatabaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContactsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.OutlookCalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.MailingListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegionsAndNeighbourhoodsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportEmailTemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ImportNewslettersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExportEmailTemplatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExportNewslettersToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
		Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
		Me.NavigationBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.CardViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.DashboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManage = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManageSuppliers = New System.Windows.Forms.ToolStripMenuItem()
		Me.UserGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RealRemindTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.TaskTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManagePriorities = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManageSeverities = New System.Windows.Forms.ToolStripMenuItem()
		Me.TemplateGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ManageMailingListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManageCountries = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManageProvState = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegionsAndNeighbourhoodsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuManageAccounts = New System.Windows.Forms.ToolStripMenuItem()
		Me.AccountingPeriodsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.StandardFeesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuReports = New System.Windows.Forms.ToolStripMenuItem()
		Me.ActiveClientListingByLastNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ClientDetailReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ContactHistoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.IncompleteClientTasksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ListedPropertiesByListDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SoldPropertiesBySoldDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.SoldPropertyDistributionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.PurchasedPropertiesByPurchaseDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolReportsAccounting = New System.Windows.Forms.ToolStripMenuItem()
		Me.IncomeAccountingEntriesByDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.IncomeAccountingEntriesByAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExpenseAccountingEntriesByDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExpenseAccountingEntriesByAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ChartOfAccountsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsOptions = New System.Windows.Forms.ToolStripMenuItem()
		Me.MortgagePaymentCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuWindows = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpDocs = New System.Windows.Forms.ToolStripMenuItem()
		Me.SubmitBugToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.RegisterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.ActivateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.toolOpen = New System.Windows.Forms.ToolStripButton()
		Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.CutToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.CopyToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.PasteToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.toolShowTabs = New System.Windows.Forms.ToolStripButton()
		Me.toolImportContacts = New System.Windows.Forms.ToolStripButton()
		Me.toolImportOutlookContacts = New System.Windows.Forms.ToolStripButton()
		Me.toolDashboard = New System.Windows.Forms.ToolStripButton()
		Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton()
		Me.mainToolbar.ContentPanel.SuspendLayout()
		Me.mainToolbar.TopToolStripPanel.SuspendLayout()
		Me.mainToolbar.SuspendLayout()
		Me.menuMain.SuspendLayout()
		Me.toolstripMain.SuspendLayout()
		Me.splitMain.Panel1.SuspendLayout()
		Me.splitMain.Panel2.SuspendLayout()
		Me.splitMain.SuspendLayout()
		CType(Me.buttonbarMain, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.buttonBarRightClick.SuspendLayout()
		Me.SuspendLayout()
		'
		'mainToolbar
		'
		Me.mainToolbar.ContentPanel.Controls.Add(Me.splitMain)
		Me.mainToolbar.Dock = System.Windows.Forms.DockStyle.Fill
		Me.mainToolbar.Name = "mainToolbar"
		Me.mainToolbar.TopToolStripPanel.Controls.Add(Me.menuMain)
		Me.mainToolbar.TopToolStripPanel.Controls.Add(Me.toolstripMain)
		'
		'menuMain
		'
		Me.menuMain.Dock = System.Windows.Forms.DockStyle.None
		Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuEdit, Me.mnuView, Me.mnuManage, Me.mnuReports, Me.mnuTools, Me.mnuWindows, Me.mnuHelp})
		Me.menuMain.Location = New System.Drawing.Point(0, 0)
		Me.menuMain.Name = "menuMain"
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuOpenProject, Me.SaveDatabaseToolStripMenuItem, Me.CompressDatabaseToolStripMenuItem, Me.ImportToolStripMenuItem, Me.ExportToolStripMenuItem})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Text = "&File"
		'
		'mnuOpenProject
		'
		Me.mnuOpenProject.Name = "mnuOpenProject"
		Me.mnuOpenProject.Text = "&Open Database..."
		'
		'SaveDatabaseToolStripMenuItem
		'
		Me.SaveDatabaseToolStripMenuItem.Name = "SaveDatabaseToolStripMenuItem"
		Me.SaveDatabaseToolStripMenuItem.Text = "&Save Database As..."
		'
		'CompressDatabaseToolStripMenuItem
		'
		Me.CompressDatabaseToolStripMenuItem.Name = "CompressDatabaseToolStripMenuItem"
		Me.CompressDatabaseToolStripMenuItem.Text = "&Compress Database"
		'
		'ImportToolStripMenuItem
		'
		Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContactsToolStripMenuItem, Me.OutlookCalendarToolStripMenuItem, Me.MailingListToolStripMenuItem, Me.RegionsAndNeighbourhoodsToolStripMenuItem, Me.ImportEmailTemplatesToolStripMenuItem, Me.ImportNewslettersToolStripMenuItem})
		Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
		Me.ImportToolStripMenuItem.Text = "&Import"
		'
		'ContactsToolStripMenuItem
		'
		Me.ContactsToolStripMenuItem.Name = "ContactsToolStripMenuItem"
		Me.ContactsToolStripMenuItem.Text = "Contacts..."
		'
		'OutlookCalendarToolStripMenuItem
		'
		Me.OutlookCalendarToolStripMenuItem.Name = "OutlookCalendarToolStripMenuItem"
		Me.OutlookCalendarToolStripMenuItem.Text = "Outlook Calendar..."
		'
		'MailingListToolStripMenuItem
		'
		Me.MailingListToolStripMenuItem.Name = "MailingListToolStripMenuItem"
		Me.MailingListToolStripMenuItem.Text = "Mailing List..."
		'
		'RegionsAndNeighbourhoodsToolStripMenuItem
		'
		Me.RegionsAndNeighbourhoodsToolStripMenuItem.Name = "RegionsAndNeighbourhoodsToolStripMenuItem"
		Me.RegionsAndNeighbourhoodsToolStripMenuItem.Text = "Regions and Neighbourhoods..."
		'
		'ImportEmailTemplatesToolStripMenuItem
		'
		Me.ImportEmailTemplatesToolStripMenuItem.Name = "ImportEmailTemplatesToolStripMenuItem"
		Me.ImportEmailTemplatesToolStripMenuItem.Text = "Email Templates..."
		'
		'ImportNewslettersToolStripMenuItem
		'
		Me.ImportNewslettersToolStripMenuItem.Name = "ImportNewslettersToolStripMenuItem"
		Me.ImportNewslettersToolStripMenuItem.Text = "Newsletters..."
		'
		'ExportToolStripMenuItem
		'
		Me.ExportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportEmailTemplatesToolStripMenuItem, Me.ExportNewslettersToolStripMenuItem})
		Me.ExportToolStripMenuItem.Name = "ExportToolStripMenuItem"
		Me.ExportToolStripMenuItem.Text = "&Export"
		'
		'ExportEmailTemplatesToolStripMenuItem
		'
		Me.ExportEmailTemplatesToolStripMenuItem.Name = "ExportEmailTemplatesToolStripMenuItem"
		Me.ExportEmailTemplatesToolStripMenuItem.Text = "Email Templates..."
		'
		'ExportNewslettersToolStripMenuItem
		'
		Me.ExportNewslettersToolStripMenuItem.Name = "ExportNewslettersToolStripMenuItem"
		Me.ExportNewslettersToolStripMenuItem.Text = "Newsletters..."
		'
		'mnuEdit
		'
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Text = "&Edit"
		'
		'SelectAllToolStripMenuItem
		'
		Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
		Me.SelectAllToolStripMenuItem.Text = "Select &All"
		'
		'mnuView
		'
		Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NavigationBarToolStripMenuItem, Me.CardViewToolStripMenuItem, Me.DashboardToolStripMenuItem})
		Me.mnuView.Name = "mnuView"
		Me.mnuView.Text = "&View"
		'
		'NavigationBarToolStripMenuItem
		'
		Me.NavigationBarToolStripMenuItem.Name = "NavigationBarToolStripMenuItem"
		Me.NavigationBarToolStripMenuItem.Text = "&Navigation Bar"
		Me.NavigationBarToolStripMenuItem.Checked = True
		'
		'CardViewToolStripMenuItem
		'
		Me.CardViewToolStripMenuItem.Name = "CardViewToolStripMenuItem"
		Me.CardViewToolStripMenuItem.Text = "&Card View"
		Me.CardViewToolStripMenuItem.CheckOnClick = True
		'
		'DashboardToolStripMenuItem
		'
		Me.DashboardToolStripMenuItem.Name = "DashboardToolStripMenuItem"
		Me.DashboardToolStripMenuItem.Text = "&Dashboard"
		'
		'mnuManage
		'
		Me.mnuManage.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuManageSuppliers, Me.UserGroupsToolStripMenuItem, Me.RealRemindTasksToolStripMenuItem, Me.TaskTypesToolStripMenuItem, Me.mnuManagePriorities, Me.mnuManageSeverities, Me.TemplateGroupsToolStripMenuItem, Me.ManageMailingListToolStripMenuItem, Me.mnuManageCountries, Me.mnuManageProvState, Me.RegionsAndNeighbourhoodsToolStripMenuItem1, Me.mnuManageAccounts, Me.AccountingPeriodsToolStripMenuItem, Me.StandardFeesToolStripMenuItem})
		Me.mnuManage.Name = "mnuManage"
		Me.mnuManage.Text = "&Manage"
		'
		'mnuManageSuppliers
		'
		Me.mnuManageSuppliers.Name = "mnuManageSuppliers"
		Me.mnuManageSuppliers.Text = "Contacts..."
		'
		'UserGroupsToolStripMenuItem
		'
		Me.UserGroupsToolStripMenuItem.Name = "UserGroupsToolStripMenuItem"
		Me.UserGroupsToolStripMenuItem.Text = "Client Groups..."
		'
		'RealRemindTasksToolStripMenuItem
		'
		Me.RealRemindTasksToolStripMenuItem.Name = "RealRemindTasksToolStripMenuItem"
		Me.RealRemindTasksToolStripMenuItem.Text = "Master Client Tasks..."
		'
		'TaskTypesToolStripMenuItem
		'
		Me.TaskTypesToolStripMenuItem.Name = "TaskTypesToolStripMenuItem"
		Me.TaskTypesToolStripMenuItem.Text = "Task Types..."
		'
		'mnuManagePriorities
		'
		Me.mnuManagePriorities.Name = "mnuManagePriorities"
		Me.mnuManagePriorities.Text = "Priorities..."
		'
		'mnuManageSeverities
		'
		Me.mnuManageSeverities.Name = "mnuManageSeverities"
		Me.mnuManageSeverities.Text = "Severities..."
		'
		'TemplateGroupsToolStripMenuItem
		'
		Me.TemplateGroupsToolStripMenuItem.Name = "TemplateGroupsToolStripMenuItem"
		Me.TemplateGroupsToolStripMenuItem.Text = "Template Groups..."
		'
		'ManageMailingListToolStripMenuItem
		'
		Me.ManageMailingListToolStripMenuItem.Name = "ManageMailingListToolStripMenuItem"
		Me.ManageMailingListToolStripMenuItem.Text = "Mailing Lists..."
		'
		'mnuManageCountries
		'
		Me.mnuManageCountries.Name = "mnuManageCountries"
		Me.mnuManageCountries.Text = "Countries..."
		'
		'mnuManageProvState
		'
		Me.mnuManageProvState.Name = "mnuManageProvState"
		Me.mnuManageProvState.Text = "Provinces / States..."
		'
		'RegionsAndNeighbourhoodsToolStripMenuItem1
		'
		Me.RegionsAndNeighbourhoodsToolStripMenuItem1.Name = "RegionsAndNeighbourhoodsToolStripMenuItem1"
		Me.RegionsAndNeighbourhoodsToolStripMenuItem1.Text = "Regions and Neighbourhoods..."
		'
		'mnuManageAccounts
		'
		Me.mnuManageAccounts.Name = "mnuManageAccounts"
		Me.mnuManageAccounts.Text = "Accounts..."
		'
		'AccountingPeriodsToolStripMenuItem
		'
		Me.AccountingPeriodsToolStripMenuItem.Name = "AccountingPeriodsToolStripMenuItem"
		Me.AccountingPeriodsToolStripMenuItem.Text = "Accounting Periods..."
		'
		'StandardFeesToolStripMenuItem
		'
		Me.StandardFeesToolStripMenuItem.Name = "StandardFeesToolStripMenuItem"
		Me.StandardFeesToolStripMenuItem.Text = "Standard Fees..."
		'
		'mnuReports
		'
		Me.mnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActiveClientListingByLastNameToolStripMenuItem, Me.ClientDetailReportToolStripMenuItem, Me.ContactHistoryToolStripMenuItem, Me.IncompleteClientTasksToolStripMenuItem, Me.ListedPropertiesByListDateToolStripMenuItem, Me.SoldPropertiesBySoldDateToolStripMenuItem, Me.SoldPropertyDistributionToolStripMenuItem, Me.PurchasedPropertiesByPurchaseDateToolStripMenuItem, Me.toolReportsAccounting})
		Me.mnuReports.Name = "mnuReports"
		Me.mnuReports.Text = "&Reports"
		'
		'ActiveClientListingByLastNameToolStripMenuItem
		'
		Me.ActiveClientListingByLastNameToolStripMenuItem.Name = "ActiveClientListingByLastNameToolStripMenuItem"
		Me.ActiveClientListingByLastNameToolStripMenuItem.Text = "Active Clients by Last Name"
		'
		'ClientDetailReportToolStripMenuItem
		'
		Me.ClientDetailReportToolStripMenuItem.Name = "ClientDetailReportToolStripMenuItem"
		Me.ClientDetailReportToolStripMenuItem.Text = "Client Details"
		'
		'ContactHistoryToolStripMenuItem
		'
		Me.ContactHistoryToolStripMenuItem.Name = "ContactHistoryToolStripMenuItem"
		Me.ContactHistoryToolStripMenuItem.Text = "Contact History"
		'
		'IncompleteClientTasksToolStripMenuItem
		'
		Me.IncompleteClientTasksToolStripMenuItem.Name = "IncompleteClientTasksToolStripMenuItem"
		Me.IncompleteClientTasksToolStripMenuItem.Text = "Incomplete Client Tasks"
		'
		'ListedPropertiesByListDateToolStripMenuItem
		'
		Me.ListedPropertiesByListDateToolStripMenuItem.Name = "ListedPropertiesByListDateToolStripMenuItem"
		Me.ListedPropertiesByListDateToolStripMenuItem.Text = "Listed Properties by List Date"
		'
		'SoldPropertiesBySoldDateToolStripMenuItem
		'
		Me.SoldPropertiesBySoldDateToolStripMenuItem.Name = "SoldPropertiesBySoldDateToolStripMenuItem"
		Me.SoldPropertiesBySoldDateToolStripMenuItem.Text = "Sold Properties by Sold Date"
		'
		'SoldPropertyDistributionToolStripMenuItem
		'
		Me.SoldPropertyDistributionToolStripMenuItem.Name = "SoldPropertyDistributionToolStripMenuItem"
		Me.SoldPropertyDistributionToolStripMenuItem.Text = "Sold Property Distribution"
		'
		'PurchasedPropertiesByPurchaseDateToolStripMenuItem
		'
		Me.PurchasedPropertiesByPurchaseDateToolStripMenuItem.Name = "PurchasedPropertiesByPurchaseDateToolStripMenuItem"
		Me.PurchasedPropertiesByPurchaseDateToolStripMenuItem.Text = "Purchased Properties by Purchase Date"
		'
		'toolReportsAccounting
		'
		Me.toolReportsAccounting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IncomeAccountingEntriesByDateToolStripMenuItem, Me.IncomeAccountingEntriesByAccountToolStripMenuItem, Me.IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem, Me.ExpenseAccountingEntriesByDateToolStripMenuItem, Me.ExpenseAccountingEntriesByAccountToolStripMenuItem, Me.ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem, Me.ChartOfAccountsToolStripMenuItem})
		Me.toolReportsAccounting.Name = "toolReportsAccounting"
		Me.toolReportsAccounting.Text = "Accounting"
		'
		'IncomeAccountingEntriesByDateToolStripMenuItem
		'
		Me.IncomeAccountingEntriesByDateToolStripMenuItem.Name = "IncomeAccountingEntriesByDateToolStripMenuItem"
		Me.IncomeAccountingEntriesByDateToolStripMenuItem.Text = "Income Entries by Date"
		'
		'IncomeAccountingEntriesByAccountToolStripMenuItem
		'
		Me.IncomeAccountingEntriesByAccountToolStripMenuItem.Name = "IncomeAccountingEntriesByAccountToolStripMenuItem"
		Me.IncomeAccountingEntriesByAccountToolStripMenuItem.Text = "Income Entries by Account"
		'
		'IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem
		'
		Me.IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Name = "IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem"
		Me.IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Text = "Income Entries by Account, Current Period"
		'
		'ExpenseAccountingEntriesByDateToolStripMenuItem
		'
		Me.ExpenseAccountingEntriesByDateToolStripMenuItem.Name = "ExpenseAccountingEntriesByDateToolStripMenuItem"
		Me.ExpenseAccountingEntriesByDateToolStripMenuItem.Text = "Expense Entries by Date"
		'
		'ExpenseAccountingEntriesByAccountToolStripMenuItem
		'
		Me.ExpenseAccountingEntriesByAccountToolStripMenuItem.Name = "ExpenseAccountingEntriesByAccountToolStripMenuItem"
		Me.ExpenseAccountingEntriesByAccountToolStripMenuItem.Text = "Expense Entries by Account"
		'
		'ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem
		'
		Me.ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Name = "ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem"
		Me.ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Text = "Expense Entries by Account, Current Period"
		'
		'ChartOfAccountsToolStripMenuItem
		'
		Me.ChartOfAccountsToolStripMenuItem.Name = "ChartOfAccountsToolStripMenuItem"
		Me.ChartOfAccountsToolStripMenuItem.Text = "Chart of Accounts"
		'
		'mnuTools
		'
		Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsOptions, Me.MortgagePaymentCalculatorToolStripMenuItem})
		Me.mnuTools.Name = "mnuTools"
		Me.mnuTools.Text = "&Tools"
		'
		'mnuToolsOptions
		'
		Me.mnuToolsOptions.Name = "mnuToolsOptions"
		Me.mnuToolsOptions.Text = "&Options..."
		'
		'MortgagePaymentCalculatorToolStripMenuItem
		'
		Me.MortgagePaymentCalculatorToolStripMenuItem.Name = "MortgagePaymentCalculatorToolStripMenuItem"
		Me.MortgagePaymentCalculatorToolStripMenuItem.Text = "Mortgage Payment Calculator..."
		'
		'mnuWindows
		'
		Me.mnuWindows.Name = "mnuWindows"
		Me.mnuWindows.Text = "&Window"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpDocs, Me.SubmitBugToolStripMenuItem, Me.RegisterToolStripMenuItem, Me.ActivateToolStripMenuItem, Me.mnuHelpAbout})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Text = "&Help"
		'
		'mnuHelpDocs
		'
		Me.mnuHelpDocs.Name = "mnuHelpDocs"
		Me.mnuHelpDocs.Text = "&Documentation"
		'
		'SubmitBugToolStripMenuItem
		'
		Me.SubmitBugToolStripMenuItem.Name = "SubmitBugToolStripMenuItem"
		Me.SubmitBugToolStripMenuItem.Text = "Submit a Bug Report..."
		'
		'RegisterToolStripMenuItem
		'
		Me.RegisterToolStripMenuItem.Name = "RegisterToolStripMenuItem"
		Me.RegisterToolStripMenuItem.Text = "Register..."
		'
		'ActivateToolStripMenuItem
		'
		Me.ActivateToolStripMenuItem.Name = "ActivateToolStripMenuItem"
		Me.ActivateToolStripMenuItem.Text = "Activate..."
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Text = "&About"
		'
		'toolstripMain
		'
		Me.toolstripMain.Dock = System.Windows.Forms.DockStyle.None
		Me.toolstripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolOpen, Me.SaveToolStripButton, Me.PrintToolStripButton, Me.toolStripSeparator, Me.CutToolStripButton, Me.CopyToolStripButton, Me.PasteToolStripButton, Me.toolStripSeparator1, Me.toolShowTabs, Me.toolImportContacts, Me.toolImportOutlookContacts, Me.toolDashboard, Me.HelpToolStripButton, Me.toolReminderNotif})
		Me.toolstripMain.Location = New System.Drawing.Point(3, 24)
		Me.toolstripMain.Name = "toolstripMain"
		Me.toolstripMain.CanOverflow = False
		'
		'toolOpen
		'
		Me.toolOpen.Name = "toolOpen"
		Me.toolOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolOpen.Text = "Open"
		'
		'SaveToolStripButton
		'
		Me.SaveToolStripButton.Name = "SaveToolStripButton"
		Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.SaveToolStripButton.Text = "Save"
		'
		'PrintToolStripButton
		'
		Me.PrintToolStripButton.Name = "PrintToolStripButton"
		Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.PrintToolStripButton.Text = "Print"
		'
		'toolStripSeparator
		'
		Me.toolStripSeparator.Name = "toolStripSeparator"
		'
		'CutToolStripButton
		'
		Me.CutToolStripButton.Name = "CutToolStripButton"
		Me.CutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.CutToolStripButton.Text = "Cut"
		'
		'CopyToolStripButton
		'
		Me.CopyToolStripButton.Name = "CopyToolStripButton"
		Me.CopyToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.CopyToolStripButton.Text = "Copy"
		'
		'PasteToolStripButton
		'
		Me.PasteToolStripButton.Name = "PasteToolStripButton"
		Me.PasteToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.PasteToolStripButton.Text = "Paste"
		'
		'toolStripSeparator1
		'
		Me.toolStripSeparator1.Name = "toolStripSeparator1"
		'
		'toolShowTabs
		'
		Me.toolShowTabs.Name = "toolShowTabs"
		Me.toolShowTabs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolShowTabs.Text = "Show Tabs"
		'
		'toolImportContacts
		'
		Me.toolImportContacts.Name = "toolImportContacts"
		Me.toolImportContacts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolImportContacts.Text = "Import Contacts"
		'
		'toolImportOutlookContacts
		'
		Me.toolImportOutlookContacts.Name = "toolImportOutlookContacts"
		Me.toolImportOutlookContacts.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolImportOutlookContacts.Text = "Import Outlook Contacts"
		'
		'toolDashboard
		'
		Me.toolDashboard.Name = "toolDashboard"
		Me.toolDashboard.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.toolDashboard.Text = "Dashboard"
		'
		'HelpToolStripButton
		'
		Me.HelpToolStripButton.Name = "HelpToolStripButton"
		Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
		Me.HelpToolStripButton.Text = "Help"
		'
		'toolReminderNotif
		'
		Me.toolReminderNotif.Name = "toolReminderNotif"
		Me.toolReminderNotif.Text = "Checking reminders..."
		Me.toolReminderNotif.Visible = False
		'
		'splitMain
		'
		Me.splitMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.splitMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
		Me.splitMain.Name = "splitMain"
		Me.splitMain.Panel1.Controls.Add(Me.buttonbarMain)
		Me.splitMain.Panel2.Controls.Add(Me.tabMain)
		Me.splitMain.Size = New System.Drawing.Size(1016, 636)
		Me.splitMain.SplitterDistance = 190
		'
		'buttonbarMain
		'
		Me.buttonbarMain.AllowDrop = True
		Me.buttonbarMain.BackColor = System.Drawing.Color.WhiteSmoke
		Me.buttonbarMain.Dock = System.Windows.Forms.DockStyle.Fill
		ButtonBarItem1.Key = "Notes"
		ButtonBarItem1.Text = "Notes"
		ButtonBarGroup1.Items.Add(ButtonBarItem1)
		ButtonBarItem2.Key = "Documents"
		ButtonBarItem2.Text = "Documents"
		ButtonBarGroup1.Items.Add(ButtonBarItem2)
		ButtonBarGroup1.Key = "Files"
		ButtonBarGroup1.Text = "Files"
		ButtonBarItem3.Key = "Clients"
		ButtonBarItem3.Text = "Clients"
		ButtonBarGroup2.Items.Add(ButtonBarItem3)
		ButtonBarItem4.Key = "Hot Prospects"
		ButtonBarItem4.Text = "Hot Prospects"
		ButtonBarGroup2.Items.Add(ButtonBarItem4)
		ButtonBarItem5.Key = "Contact History"
		ButtonBarItem5.Text = "Contact History"
		ButtonBarGroup2.Items.Add(ButtonBarItem5)
		ButtonBarItem6.Key = "Listed"
		ButtonBarItem6.Text = "Listed"
		ButtonBarGroup2.Items.Add(ButtonBarItem6)
		ButtonBarItem7.Key = "Expired Listed"
		ButtonBarItem7.Text = "Expired Listings"
		ButtonBarGroup2.Items.Add(ButtonBarItem7)
		ButtonBarItem8.Key = "Sold"
		ButtonBarItem8.Text = "Sold"
		ButtonBarGroup2.Items.Add(ButtonBarItem8)
		ButtonBarItem9.Key = "Purchased"
		ButtonBarItem9.Text = "Purchased"
		ButtonBarGroup2.Items.Add(ButtonBarItem9)
		ButtonBarItem10.Key = "Custom"
		ButtonBarItem10.Text = "Custom Fields"
		ButtonBarGroup2.Items.Add(ButtonBarItem10)
		ButtonBarItem11.Key = "Mapping"
		ButtonBarItem11.Text = "Mapping"
		ButtonBarGroup2.Items.Add(ButtonBarItem11)
		ButtonBarGroup2.Key = "Clients & Hot Prospects"
		ButtonBarGroup2.Text = "Clients & Hot Prospects"
		ButtonBarItem12.Key = "Calendar"
		ButtonBarItem12.Text = "Calendar"
		ButtonBarGroup3.Items.Add(ButtonBarItem12)
		ButtonBarItem50.Key = "Timeline"
		ButtonBarItem50.Text = "Timeline"
		ButtonBarGroup3.Items.Add(ButtonBarItem50)
		ButtonBarItem13.Key = "Task List"
		ButtonBarItem13.Text = "Task List"
		ButtonBarGroup3.Items.Add(ButtonBarItem13)
		ButtonBarItem14.Key = "Completed Tasks"
		ButtonBarItem14.Text = "Completed Tasks"
		ButtonBarGroup3.Items.Add(ButtonBarItem14)
		ButtonBarItem15.Key = "Appointments"
		ButtonBarItem15.Text = "Appointments & Meetings"
		ButtonBarGroup3.Items.Add(ButtonBarItem15)
		ButtonBarItem16.Key = "PhoneCalls"
		ButtonBarItem16.Text = "Phone Calls To Make"
		ButtonBarGroup3.Items.Add(ButtonBarItem16)
		ButtonBarItem17.Key = "EmailsToSend"
		ButtonBarItem17.Text = "Emails To Send"
		ButtonBarGroup3.Items.Add(ButtonBarItem17)
		ButtonBarItem18.Key = "PaperworkAndMailings"
		ButtonBarItem18.Text = "Paperwork & Mailings"
		ButtonBarGroup3.Items.Add(ButtonBarItem18)
		ButtonBarItem19.Key = "Reminders"
		ButtonBarItem19.Text = "Reminders"
		ButtonBarGroup3.Items.Add(ButtonBarItem19)
		ButtonBarGroup3.Key = "Tasks & Schedule"
		ButtonBarGroup3.Text = "Tasks & Schedule"
		ButtonBarItem20.Key = "Labels"
		ButtonBarItem20.Text = "Labels"
		ButtonBarGroup4.Items.Add(ButtonBarItem20)
		ButtonBarItem21.Key = "Newsletters"
		ButtonBarItem21.Text = "Newsletters"
		ButtonBarGroup4.Items.Add(ButtonBarItem21)
		ButtonBarItem22.Key = "Email Templates"
		ButtonBarItem22.Text = "Email Templates"
		ButtonBarGroup4.Items.Add(ButtonBarItem22)
		ButtonBarItem23.Key = "Email"
		ButtonBarItem23.Text = "Email"
		ButtonBarGroup4.Items.Add(ButtonBarItem23)
		ButtonBarGroup4.Key = "Marketing"
		ButtonBarGroup4.Text = "Marketing"
		ButtonBarItem24.Key = "Income"
		ButtonBarItem24.Text = "Income"
		ButtonBarGroup5.Items.Add(ButtonBarItem24)
		ButtonBarItem25.Key = "Expenses"
		ButtonBarItem25.Text = "Expenses"
		ButtonBarGroup5.Items.Add(ButtonBarItem25)
		ButtonBarItem26.Key = "Tax Rate Settings"
		ButtonBarItem26.Text = "Tax Rate Settings"
		ButtonBarGroup5.Items.Add(ButtonBarItem26)
		ButtonBarItem27.Key = "Commission"
		ButtonBarItem27.Text = "Commission"
		ButtonBarGroup5.Items.Add(ButtonBarItem27)
		ButtonBarItem28.Key = "Commission30Day"
		ButtonBarItem28.Text = "Commission, Last 30 Days"
		ButtonBarGroup5.Items.Add(ButtonBarItem28)
		ButtonBarItem29.Key = "CommissionYTD"
		ButtonBarItem29.Text = "Commission, Year to Date"
		ButtonBarGroup5.Items.Add(ButtonBarItem29)
		ButtonBarItem30.Key = "Commission Value"
		ButtonBarItem30.Text = "Commission Value"
		ButtonBarGroup5.Items.Add(ButtonBarItem30)
		ButtonBarGroup5.Key = "Accounting"
		ButtonBarGroup5.Text = "Accounting"
		ButtonBarItem31.Key = "ClientListingLastName"
		ButtonBarItem31.Text = "Clients by Last Name"
		ButtonBarGroup6.Items.Add(ButtonBarItem31)
		ButtonBarItem32.Key = "ClientDetailRpt"
		ButtonBarItem32.Text = "Client Details"
		ButtonBarGroup6.Items.Add(ButtonBarItem32)
		ButtonBarItem33.Key = "ContactHistory"
		ButtonBarItem33.Text = "Contact History"
		ButtonBarGroup6.Items.Add(ButtonBarItem33)
		ButtonBarItem34.Key = "ListedRpt"
		ButtonBarItem34.Text = "Listed Properties"
		ButtonBarGroup6.Items.Add(ButtonBarItem34)
		ButtonBarItem35.Key = "SoldRpt"
		ButtonBarItem35.Text = "Sold Properties"
		ButtonBarGroup6.Items.Add(ButtonBarItem35)
		ButtonBarItem51.Key = "SoldDistributionRpt"
		ButtonBarItem51.Text = "Sold Property Distribution"
		ButtonBarGroup6.Items.Add(ButtonBarItem51)
		ButtonBarItem36.Key = "PurchasedRpt"
		ButtonBarItem36.Text = "Purchased Properties"
		ButtonBarGroup6.Items.Add(ButtonBarItem36)
		ButtonBarItem37.Key = "TasksAll"
		ButtonBarItem37.Text = "All Tasks"
		ButtonBarGroup6.Items.Add(ButtonBarItem37)
		ButtonBarItem38.Key = "IncomeEntryRpt"
		ButtonBarItem38.Text = "Income Entries by Date"
		ButtonBarGroup6.Items.Add(ButtonBarItem38)
		ButtonBarItem39.Key = "IncomeByAccount"
		ButtonBarItem39.Text = "Income by Account"
		ButtonBarGroup6.Items.Add(ButtonBarItem39)
		ButtonBarItem40.Key = "IncomeAccountCurrentPeriod"
		ButtonBarItem40.Text = "Income by Account, Current Period"
		ButtonBarGroup6.Items.Add(ButtonBarItem40)
		ButtonBarItem41.Key = "ExpenseEntryReport"
		ButtonBarItem41.Text = "Expense Entries by Date"
		ButtonBarGroup6.Items.Add(ButtonBarItem41)
		ButtonBarItem42.Key = "ExpenseByAccount"
		ButtonBarItem42.Text = "Expenses by Account"
		ButtonBarGroup6.Items.Add(ButtonBarItem42)
		ButtonBarItem43.Key = "ExpenseAccountCurrentPeriod"
		ButtonBarItem43.Text = "Expenses by Account, Current Period"
		ButtonBarGroup6.Items.Add(ButtonBarItem43)
		ButtonBarItem44.Key = "Tax Report"
		ButtonBarItem44.Text = "Tax Report"
		ButtonBarGroup6.Items.Add(ButtonBarItem44)
		ButtonBarItem45.Key = "Accounts"
		ButtonBarItem45.Text = "Chart of Accounts"
		ButtonBarGroup6.Items.Add(ButtonBarItem45)
		ButtonBarGroup6.Key = "Reports"
		ButtonBarGroup6.Text = "Reports"
		ButtonBarItem46.Key = "ListingContract"
		ButtonBarItem46.Text = "Listing Contract"
		ButtonBarGroup7.Items.Add(ButtonBarItem46)
		ButtonBarItem47.Key = "Feature Sheet"
		ButtonBarItem47.Text = "Feature Sheet"
		ButtonBarGroup7.Items.Add(ButtonBarItem47)
		ButtonBarItem48.Key = "CondoPropSched"
		ButtonBarItem48.Text = "Condo Property Schedule"
		ButtonBarGroup7.Items.Add(ButtonBarItem48)
		ButtonBarItem49.Key = "PDF Forms"
		ButtonBarItem49.Text = "PDF Forms"
		ButtonBarGroup7.Items.Add(ButtonBarItem49)
		ButtonBarGroup7.Key = "Forms"
		ButtonBarGroup7.Text = "Forms"
		Me.buttonbarMain.Groups.AddRange(New Janus.Windows.ButtonBar.ButtonBarGroup() {ButtonBarGroup1, ButtonBarGroup2, ButtonBarGroup3, ButtonBarGroup4, ButtonBarGroup5, ButtonBarGroup6, ButtonBarGroup7})
		Me.buttonbarMain.Location = New System.Drawing.Point(0, 0)
		Me.buttonbarMain.Name = "buttonbarMain"
		Me.buttonbarMain.TabIndex = 0
		'
		'tabMain
		'
		Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
		Me.tabMain.Location = New System.Drawing.Point(0, 0)
		Me.tabMain.Name = "tabMain"
		Me.tabMain.TabIndex = 0
		'
		'buttonBarRightClick
		'
		Me.buttonBarRightClick.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteToolStripMenuItem})
		Me.buttonBarRightClick.Name = "buttonBarRightClick"
		'
		'DeleteToolStripMenuItem
		'
		Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
		Me.DeleteToolStripMenuItem.Text = "Delete"
		'
		'timerReminders
		'
		Me.timerReminders.Interval = 60000
		'
		'frmMain
		'
		Me.ClientSize = New System.Drawing.Size(1016, 700)
		Me.Controls.Add(Me.mainToolbar)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.MainMenuStrip = Me.menuMain
		Me.Name = "frmMain"
		Me.Text = "DorvaTor Accelerator"
		Me.mainToolbar.ContentPanel.ResumeLayout(False)
		Me.mainToolbar.TopToolStripPanel.ResumeLayout(False)
		Me.mainToolbar.TopToolStripPanel.PerformLayout()
		Me.mainToolbar.ResumeLayout(False)
		Me.mainToolbar.PerformLayout()
		Me.menuMain.ResumeLayout(False)
		Me.menuMain.PerformLayout()
		Me.toolstripMain.ResumeLayout(False)
		Me.toolstripMain.PerformLayout()
		Me.splitMain.Panel1.ResumeLayout(False)
		Me.splitMain.Panel2.ResumeLayout(False)
		Me.splitMain.ResumeLayout(False)
		CType(Me.buttonbarMain, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
		Me.buttonBarRightClick.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub


	Friend WithEvents imgMain As System.Windows.Forms.ImageList
	Friend WithEvents toolstripMain As System.Windows.Forms.ToolStrip
	Friend WithEvents toolOpen As System.Windows.Forms.ToolStripButton
	Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
	Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuView As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuManage As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuReports As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuWindows As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mainToolbar As System.Windows.Forms.ToolStripContainer
	Friend WithEvents splitMain As System.Windows.Forms.SplitContainer
	Friend WithEvents toolShowTabs As System.Windows.Forms.ToolStripButton
	Friend WithEvents mnuManagePriorities As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuManageSeverities As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuManageUsers As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents toolReportAccounts As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuHelpDocs As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
	Friend WithEvents mainPanel As System.Windows.Forms.ToolStripPanel
	Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
	Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
	Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
	Friend WithEvents mnuManageSuppliers As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents tabMain As Janus.Windows.UI.Tab.UITab
	Friend WithEvents Panel2 As System.Windows.Forms.Panel
	Friend WithEvents panelTop As CustomPanel.CustomPanel
	Friend WithEvents lblGeneralTopText As System.Windows.Forms.Label
	Friend WithEvents panelDetails As CustomPanel.CustomPanel
	Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents buttonbarMain As Janus.Windows.ButtonBar.ButtonBar
	Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuToolsOptions As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
	Friend WithEvents mnuOpenProject As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents NavigationBarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuManageCountries As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents mnuManageProvState As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuManageAccounts As System.Windows.Forms.ToolStripMenuItem

	Friend WithEvents CardViewToolStripMenuItem As ToolStripMenuItem

	Friend WithEvents SubmitBugToolStripMenuItem As ToolStripMenuItem
	Friend WithEvents TaskTypesToolStripMenuItem As ToolStripMenuItem
	Friend WithEvents timerReminders As Timer
	Friend WithEvents toolReminderNotif As ToolStripLabel
	Friend WithEvents toolImportOutlookContacts As ToolStripButton
End Class
