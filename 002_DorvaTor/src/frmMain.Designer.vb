Partial Class frmMain
	Inherits System.Windows.Forms.Form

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
End Class
