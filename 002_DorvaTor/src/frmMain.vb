#Region "Comments"
' *************************************************************************************************** '
'           Name: frmMain                                                                             '
'           Date Created: Aug-5-2005                                                                  '
'                                                                                                     '
' Purpose: Main application window for DorvaTor.                                                     '
'                                                                                                     '
' *************************************************************************************************** '
#End Region


#Region "Imports"
Imports DorvaTor.AccountingBasic
Imports DorvaTor.AccountingSystem
Imports System.Collections.Generic
Imports DorvaTor.ReportsClasses
Imports DorvaTor.ReportsClasses.ClientsDataSet
Imports DorvaTor.ReportsClasses.AccountingDataset
Imports DorvaTor.AccountingBasics
Imports System.Management
Imports Janus.Windows.CalendarCombo
#End Region

#Region "frmMain"
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only when disposing is True are the designer components released; a False value means
        ' managed objects must not be touched, and components stays Nothing if the designer never
        ' created the container.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component the designer added to it, so none
            ' of them needs its own Dispose call here.
            components.Dispose()
        End If
        ' The base call runs whatever the value of disposing, so the form's window handle and
        ' child controls are released even when components is Nothing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are declared WithEvents, any handler with a Handles clause on them
    ''' attaches when the field is assigned and detaches when it is reassigned or cleared; each
    ''' stays Nothing until assigned.
    ''' </summary>
    Friend WithEvents AccountingPeriodsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OutlookCalendarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MailingListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegionsAndNeighbourhoodsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single OpenFileDialog instance is shared, so the settings left by one use, such as Filter
    ''' or FileName, remain in place for the next use unless they are reset.
    ''' </summary>
    Friend WithEvents openFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RegionsAndNeighbourhoodsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolImportContacts As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MortgagePaymentCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportEmailTemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportEmailTemplatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompressDatabaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like openFile, this SaveFileDialog is one shared instance whose properties carry over from
    ''' one ShowDialog call to the next.
    ''' </summary>
    Friend WithEvents saveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ImportNewslettersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportNewslettersToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolReportsAccounting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActiveClientListingByLastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListedPropertiesByListDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoldPropertiesBySoldDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SoldPropertyDistributionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchasedPropertiesByPurchaseDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientDetailReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeAccountingEntriesByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeAccountingEntriesByAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseAccountingEntriesByDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseAccountingEntriesByAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartOfAccountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContactHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncompleteClientTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A ContextMenuStrip shows only when it is assigned to a control's ContextMenuStrip property
    ''' or shown explicitly; its items, such as DeleteToolStripMenuItem, raise their own Click
    ''' events.
    ''' </summary>
    Friend WithEvents buttonBarRightClick As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserGroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RealRemindTasksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread and only while Enabled is True, so its
    ''' handler can touch controls directly, but a long handler freezes the form.
    ''' </summary>
    Friend WithEvents timerLogout As System.Windows.Forms.Timer
    Friend WithEvents TemplateGroupsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManageMailingListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncomeAccountingEntriesByAccountCurrentPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DashboardToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolDashboard As System.Windows.Forms.ToolStripButton
    Friend WithEvents StandardFeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActivateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' The DoWork handler of a BackgroundWorker runs on a thread-pool thread and must not touch
    ''' controls; ProgressChanged and RunWorkerCompleted return to the UI thread when the worker is
    ''' started from the UI thread.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

#Region "Fields"

#End Region

#Region "Fields"

    ''' <summary>
    ''' This field starts as Nothing, so any code that reads it must handle that case until a tab
    ''' has been assigned.
    ''' </summary>
    Private m_tabCurrentVisibleTab As tabTabBase

    ''' <summary>
    ''' This string field starts as Nothing rather than an empty string until code assigns it.
    ''' </summary>
    Private mstrInitialText As String

    ''' <summary>
    ''' Because one field holds the report, assigning a new report replaces the reference to the
    ''' previous one.
    ''' </summary>
    Private mobjRpt As DataDynamics.ActiveReports.ActiveReport3

#End Region


End Class
#End Region
