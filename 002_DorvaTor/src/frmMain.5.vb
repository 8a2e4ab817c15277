' Menu, toolbar and button-bar handlers for the main window, most of which hand work to shared
' members of the form such as ShowReport, ShowTab, RefreshTab, CurrentTab and the objCulture
' settings object. Report menu items build a report from the culture's connection string, store it
' in mobjRpt and pass it to ShowReport. Manager menu items open their forms modeless, while
' registration and import dialogs are modal. The "Files" group of the button bar accepts dragged
' DataRowView rows as document buttons, which a right-click menu can remove. A bug-report item
' composes a system summary and routes it by the configured mail method, and a background worker
' checks for a newer application version.
Imports System.Collections
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading
Imports System.IO
Imports System.IO.Path
Imports Microsoft.Office.Interop
Imports System.text
Imports System.Web.Mail
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.Viewer
Imports DataDynamics.ActiveReports.Export.Pdf
Imports DorvaTor.DorvaTorData
Imports DorvaTor.Enumerations
Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Base

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpenseAccountingEntriesByAccountCurrentPeriodToolStripMenuItem.Click

        ' Each report handler overwrites the shared mobjRpt before calling ShowReport, so only the
        ' most recently opened report stays referenced there.
        mobjRpt = New rptAccountingEntriesExpenseByAccountCurrentPeriod(objCulture.DatabaseConnString)
        ' This ShowReport overload takes a caption paired with a data field name ("Entry Date"
        ' with "EntryDate") ahead of the report object and its title.
        ShowReport(True, True, "Entry Date", "EntryDate", mobjRpt, "Expenses by Account (Current Period)", True, True)
    End Sub

    Private Sub ChartOfAccountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChartOfAccountsToolStripMenuItem.Click
        mobjRpt = New rptChartOfAccounts(objCulture.DatabaseConnString)
        ' The shorter ShowReport overload takes no date caption or field name, unlike the entry,
        ' contact and task reports.
        ShowReport(False, mobjRpt, "Chart of Accounts", True, False)
    End Sub

    Private Sub ContactHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContactHistoryToolStripMenuItem.Click

        mobjRpt = New rptContactHistory(objCulture.DatabaseConnString)
        ShowReport(True, True, "Contact Date", "DateEntered", mobjRpt, "Client Contact History", True, True)
    End Sub

    Private Sub IncompleteClientTasksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncompleteClientTasksToolStripMenuItem.Click


        ' TaskTypeGroups.All is passed so the task report is built over every task type group
        ' rather than one subset.
        mobjRpt = New rptTaskList(objCulture.DatabaseConnString, TaskTypeGroups.All)
        ShowReport(True, True, "Due Date", "DueDate", mobjRpt, "Incomplete Client Tasks", True, True)
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        ' With no tab open CurrentTab is Nothing, and calling SelectAllRecords on it would throw,
        ' so the click is ignored.
        If CurrentTab Is Nothing Then Exit Sub

        CurrentTab.SelectAllRecords()
    End Sub

    Private Sub mnuHelpDocs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpDocs.Click
        ' The help file comes from objCulture's HelpProvider, so the help button below opens the
        ' same content.
        Help.ShowHelp(Me, objCulture.HelpProvider.HelpNamespace)
    End Sub

    Private Sub SubmitBugToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubmitBugToolStripMenuItem.Click

        ' The message body is a plain-text summary of the machine and program, built line by line
        ' so support staff can read it without attachments.
        Dim message As New StringBuilder("Date: " & Now().ToLongDateString() & Environment.NewLine)
        Dim emailText As String
        message.Append("From: " & objCulture.UserName & Environment.NewLine & Environment.NewLine)
        message.Append("OS: " & My.Computer.Info.OSFullName _
        & " Platform: " & My.Computer.Info.OSPlatform & " Version: " & _
        My.Computer.Info.OSVersion & Environment.NewLine)
        message.Append("Physical Memory: " & My.Computer.Info.TotalPhysicalMemory.ToString() & Environment.NewLine)
        message.Append("Virtual Memory: " & My.Computer.Info.TotalVirtualMemory & Environment.NewLine)
        message.Append("# Processors: " & Environment.ProcessorCount & Environment.NewLine)
        message.Append("DorvaTor Accelerator: " & My.Application.Info.Version.Major.ToString & "." _
       & My.Application.Info.Version.Minor.ToString & "." _
       & My.Application.Info.Version.Build.ToString & "." _
       & My.Application.Info.Version.Revision.ToString & Environment.NewLine)
        ' Environment.Version is the version of the common language runtime in use, not of this
        ' program.
        message.Append(".NET Version: " & Environment.Version.Major.ToString & "." _
    & Environment.Version.Minor.ToString & "." _
    & Environment.Version.Build.ToString & "." _
    & Environment.Version.Revision.ToString & Environment.NewLine)

        message.Append(Environment.NewLine)
        message.Append(Environment.NewLine)
        message.Append("Problem Description:")
        message.Append(Environment.NewLine)
        message.Append(Environment.NewLine)
        message.Append("(Please explain the problem to our technical support staff and click 'Send')")
        message.Append(Environment.NewLine)
        message.Append(Environment.NewLine)

        emailText = message.ToString

        ' The sender is the current user's address from objCulture, and the text is the summary
        ' built above.
        Dim tempMsg As New EmailMessage("I Found a Bug!", "support@helpdesk.example", objCulture.UserEmail, _
            emailText, False)
        ' With MailSendMethod.Other no case runs, so the prepared message is dropped without
        ' notice to the user.
        Select Case objCulture.MailSendMethod
            Case MailSendMethod.Outlook
                tempMsg.OpenInOutlook(False)
            Case MailSendMethod.SMTP
                tempMsg.OpenNewWebMessage("", "")
            Case MailSendMethod.Other
                'do nothing
        End Select

    End Sub

    Private Sub buttonbarMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles buttonbarMain.DragDrop
        ' The drop is checked again here rather than trusting DragEnter, so only DataRowView
        ' payloads dropped on the "Files" group become buttons.
        If e.Data.GetDataPresent(GetType(DataRowView)) Then
            If buttonbarMain.SelectedGroup.Key = "Files" Then
                Dim rowFile As DataRowView
                rowFile = CType(e.Data.GetData(GetType(DataRowView)), DataRowView)
                CreateNewDocumentButtonItem(rowFile)
            End If
        End If
    End Sub

    Private Sub CreateNewDocumentButtonItem(ByRef argFileRow As DataRowView)
        If argFileRow Is Nothing Then Exit Sub

        ' The row must supply "File Name", "ID", "Location" and "Description" columns; the file
        ' name becomes the button text.
        Dim tempButton As New Janus.Windows.ButtonBar.ButtonBarItem(argFileRow("File Name"))
        ' The key prefixes the row ID, so a row with ID 42 gets the key "CUSTOMDOCLINK_42".
        tempButton.Key = "CUSTOMDOCLINK_" & argFileRow("ID")
        ' Tag holds the file location; the tooltip shows that location with the description on a
        ' second line.
        tempButton.Tag = argFileRow("Location")
        tempButton.ToolTipText = argFileRow("Location") & Environment.NewLine & argFileRow("Description")
        tempButton.Image = My.Resources.Jpeg
        buttonbarMain.Groups("Files").Items.Add(tempButton)

    End Sub

    Private Sub buttonbarMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles buttonbarMain.DragEnter
        ' The drop cursor is refused unless the "Files" group is selected and the data holds a
        ' DataRowView, matching the checks made in DragDrop.
        If buttonbarMain.SelectedGroup.Key <> "Files" Then
            e.Effect = DragDropEffects.None
        Else
            If e.Data.GetDataPresent(GetType(DataRowView)) Then
                e.Effect = DragDropEffects.Copy Or DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub buttonbarMain_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buttonbarMain.MouseClick
        ' Exits when there is no selected group or item, because the checks below read their keys.
        If sender Is Nothing Or buttonbarMain Is Nothing Or buttonbarMain.SelectedGroup Is Nothing Or buttonbarMain.SelectedItem Is Nothing Then Exit Sub

        If buttonbarMain.SelectedGroup.Key <> "Files" Then Exit Sub
        ' The "Documents" item is not a pinned document, so it never gets the right-click menu.
        If buttonbarMain.SelectedItem.Key = "Documents" Then Exit Sub
        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' Each "Files" item is hit-tested against the click point, and the context menu opens
            ' at that point converted to screen coordinates.
            For Each tempButton As Janus.Windows.ButtonBar.ButtonBarItem In buttonbarMain.Groups("Files").Items
                If tempButton.Key <> "Documents" AndAlso tempButton.Bounds.Contains(e.Location) Then buttonBarRightClick.Show(buttonbarMain.PointToScreen(e.Location), ToolStripDropDownDirection.BelowRight)
            Next

            ' Left clicks fall through without action; only right clicks reach the menu.
            Exit Sub

        End If
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        ' The right click that opened this menu selected the pinned button under it.
        buttonbarMain.Groups("Files").Items.Remove(buttonbarMain.SelectedItem)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Help.ShowHelp(Me, objCulture.HelpProvider.HelpNamespace)
    End Sub

    Private Sub UserGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserGroupsToolStripMenuItem.Click
        Dim tempFrm As frmClientGroupMgr

        ' Manager forms get objCulture so they share the main window's settings; Show leaves them
        ' modeless, so several can be open at once.
        tempFrm = New frmClientGroupMgr(objCulture)
        tempFrm.Show()
    End Sub

    Private Sub RealRemindTasksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealRemindTasksToolStripMenuItem.Click
        Dim tempFrm As frmMasterClientTasksMgr

        tempFrm = New frmMasterClientTasksMgr(objCulture)
        tempFrm.Show()
    End Sub

    Private Sub TemplateGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TemplateGroupsToolStripMenuItem.Click
        Dim tempFrm As frmTemplateTypeMgr

        tempFrm = New frmTemplateTypeMgr(objCulture)
        tempFrm.Show()
    End Sub

    Private Sub toolPeopleSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CurrentTab Is Nothing Then Exit Sub

        ' Nothing is passed as the search argument; the current tab decides what a search means.
        CurrentTab.Search(Nothing)
    End Sub

    Private Sub DashboardToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DashboardToolStripMenuItem.Click
        ' A new tabDashboard is created on every click, from this menu item and from the toolbar
        ' button below alike.
        ShowTab(New tabDashboard, TabColors.DEFAULTTABCOLOR, False)
    End Sub

    Private Sub MailingListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MailingListToolStripMenuItem.Click
        ImportMailingList()
    End Sub

    Private Sub ImportMailingList()
        Dim tempFrm As frmImportMailingList
        Dim tempImporter As ActImporter
        Dim arrData As New arraylist

        openFile.Title = "Open CSV File"
        ' The filter lists CSV first, so the dialog starts on *.csv files; .txt files are offered
        ' for delimited text.
        openFile.Filter = "CSV Files(*.CSV)|*.csv|Delimited Text Files(*.TXT)|*.txt"

        If openFile.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try

                ' ActImporter reads the chosen file and Import returns its rows as an ArrayList,
                ' which replaces the empty list made above and is handed to the import form.
                tempImporter = New ActImporter(openFile.FileName)
                arrData = tempImporter.Import
                tempFrm = New frmImportMailingList(arrData)
                tempFrm.ShowDialog()

            Catch ex As Exception
                ' Any failure while reading the file or showing the import form lands here and is
                ' reported with the exception message.
                MessageBox.Show("An error occurred while attempting to read this file: " & ex.Message, "Cannot Read Regions File", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub

    Private Sub ManageMailingListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManageMailingListToolStripMenuItem.Click
        Dim tempFrm As frmMailingListMgr

        tempFrm = New frmMailingListMgr(objCulture)
        tempFrm.Show()
    End Sub

    Private Sub toolDashboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolDashboard.Click
        ShowTab(New tabDashboard, TabColors.DEFAULTTABCOLOR, False)
    End Sub

    Private Sub StandardFeesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StandardFeesToolStripMenuItem.Click
        Dim ofrmStandard As New frmStandardFeesMgr(objCulture)
        ofrmStandard.Show()
    End Sub

    Private Sub OutlookCalendarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutlookCalendarToolStripMenuItem.Click
        Dim tempFrm As New frmImportOutlookCalendar

        ' The Calendar tab is refreshed only when the dialog returns Yes; OK or Cancel leave it as
        ' it is.
        If tempFrm.ShowDialog() = Windows.Forms.DialogResult.Yes Then RefreshTab("Calendar")
    End Sub

    Private Sub RegisterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RegisterToolStripMenuItem.Click

        Dim tempFrm As New frmRegister(objCulture)
        ' Registration is modal, so the main window waits until it closes.
        tempFrm.ShowDialog()

    End Sub

    ''' <summary>
    ''' DoWork runs on a thread-pool thread, so nothing here may touch form controls directly.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' The installer is given the running application's version so GetNextVersion can compare
        ' it against what is available.
        Dim objInstaller As New AutoUpdateInstaller(My.Application.Info.Version)
        objInstaller.GetNextVersion()
    End Sub

End Class
