' Manages accounting period records in a Janus GridEX grid filled from the ACCOUNTINGPERIOD table
' through an OleDb adapter, with add, edit, delete, copy/paste, export and print. The Friend
' overrides are the entry points the base list manager calls, and each one routes to a private
' routine here. Add and Edit open the frmAcctPeriod dialog and then refresh every open instance of
' this form. RefreshGrid replaces the adapter and dataset fields that SaveAllData and Save later
' write back through, so a successful grid load has to come before any save. Delete refuses to
' remove the active period, the last remaining period, or a period with references.
Imports System.Windows.Forms
Imports Janus.Windows.GridEX
Imports System.Text

Public Class frmAccountingPeriodMgr
    Inherits DorvaTor.frmListMgrBase
    '==============================================================================================================
    ' Private data
    '==============================================================================================================
    Private m_dataSet As DataSet
    ''' <summary>
    ''' The adapter whose select query filled m_dataSet. Save attaches a command builder to it, so
    ''' updates are generated from that same query.
    ''' </summary>
    Private m_dataAdapter As OleDb.OleDbDataAdapter

    '--------------------------------------------------------------------------
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture)
        '------------------------------------------------------------------------------
        ' This call is required by the Windows Form Designer.
        '------------------------------------------------------------------------------
        InitializeComponent()
        '------------------------------------------------------------------------------

        ' Add any initialization after the InitializeComponent() call.
        SingularName = "Accounting Period"
        PluralName = "Accounting Periods"
        SingularToPluralConversionChars = "s"

        ' Captured once from the designer text so RefreshGrid can rebuild the title from it each
        ' time instead of appending record counts to an already-counted title.
        InitialTitleText = Me.Text
        DocumentName = "Accounting Periods"
        ' Attaches the shared right-click menu to the grid itself, so the menu opens over grid
        ' rows.
        Me.gridManage.ContextMenuStrip = rightClick
    End Sub

    '******************* public overrides for to allow main app to call these methods *******************************
    Friend Overrides Function DoRightClick() As Boolean
        If gridManage.SelectedItems.Count > 0 Then
            If gridManage.SelectedItems(0).RowType = RowType.Record Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    Friend Overrides Sub EditRecord()
        Edit()
    End Sub

    Friend Overrides Sub NewRecord()
        Add()
    End Sub

    Friend Overrides Sub DeleteRecord()
        Delete()
    End Sub

    Friend Overrides Sub Copy()
        CopyRow()
    End Sub

    ''' <summary>
    ''' Only this form's grid is reloaded after a paste, not other open instances, and it is
    ''' reloaded even when PasteRow showed an error.
    ''' </summary>
    Friend Overrides Sub Paste()
        PasteRow()
        RefreshGrid()

    End Sub
    
    Friend Overrides Sub ExportList()
        Dim strBuilder As New System.Text.StringBuilder
        ' Same columns as the grid query except the ID key, so the exported list carries no
        ' internal identifier. The base ExportList runs whatever is left in ListSQL.
        strBuilder.Append("SELECT ACCOUNTINGPERIOD.IsActive as [Active Flag], ACCOUNTINGPERIOD.PeriodName AS [Accounting Period], ACCOUNTINGPERIOD.PeriodDescr as [Description], ACCOUNTINGPERIOD.StartDate as [Start Date], ACCOUNTINGPERIOD.EndDate as [End Date] ")
        strBuilder.Append("FROM ACCOUNTINGPERIOD ORDER BY EndDate, StartDate;")

        Me.ListSQL = strBuilder.ToString
        MyBase.ExportList()
    End Sub

    Private Sub CopyRow()
        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub
        If Me.gridManage.SelectedItems(0).RowType <> RowType.Record Then Exit Sub

        ' Column 0 is the ID field from RefreshGrid's query, so the clipboard stores the record
        ' key as text, not the period name.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardAccountingPeriod = Me.gridManage.SelectedItems(0).GetRow.Cells(0).Text

    End Sub

    Private Sub PasteRow()
        ' Does nothing if nothing has been copied yet.
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardAccountingPeriod Is Nothing Then Exit Sub

        'first see if the source record is there...
        Dim objItem As New AccountingPeriod(frmMain.objCulture)
        ' The source may have been deleted after it was copied, so existence is checked before
        ' attempting the copy.
        If objItem.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardAccountingPeriod) Then

            objItem.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardAccountingPeriod
            Try
                ' The copy and the MakePeriodInActive call share one Try, so a failure in either
                ' one produces the same paste error message.
                objItem.CopyRow()
                AccountingPeriod.MakePeriodInActive(frmMain.objCulture.DatabaseConnString, objItem.ObjectID)
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & ex.Message, "Cannot Paste Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Cannot paste record because the source record no longer exists.", "Source Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------------------------
    Friend Overrides Sub RefreshList()
        Dim newForm As frmAccountingPeriodMgr
        Dim objOpenForm As Form

        ' Matches forms by type name, so every open instance of this manager, including this one,
        ' reloads. Each reload keeps its own column widths and row position.
        For Each objOpenForm In Application.OpenForms()
            If objOpenForm.GetType.ToString = Me.GetType.ToString Then
                newForm = DirectCast(objOpenForm, frmAccountingPeriodMgr)
                newForm.RefreshGrid()
            End If
        Next
    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)
        ' The print document must point at this grid before the base class prints it.
        Me.GridEXPrintDocument1.GridEX = Me.gridManage

        MyBase.PrintList(argDocName)

    End Sub

    Private Sub barSupplierTasks_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick
        ' Item keys come from the explorer bar's task items. Keys not listed here are ignored.
        Select Case e.Item.Key
            Case "Add"
                Add()
            Case "Delete"
                Delete()
            Case "Edit"
                Edit()
        End Select
    End Sub

    Private Sub Add()
        ' No ID is passed because the dialog opens in new-record mode.
        Dim frm As New frmAcctPeriod(DorvaTor.Enumerations.DialogMode.NewRecord, Nothing)
        If frm.ShowDialog(Me) = DialogResult.OK Then
            RefreshList()
        End If
    End Sub

    Private Sub Edit()
        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub

        If gridManage.SelectedItems(0).RowType <> RowType.Record Then Exit Sub

        ' Passes the hidden ID cell of the first selected row as the record key for the dialog.
        Dim frm As New frmAcctPeriod(DorvaTor.Enumerations.DialogMode.EditRecord, Me.gridManage.SelectedItems(0).GetRow().Cells(0).Text)

        If frm.ShowDialog(Me) = DialogResult.OK Then
            Me.RefreshList()
        End If
    End Sub
    '--------------------------------------------------------------------------
    Private Sub Delete()
        Dim intCount As Integer

        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub

        ' Confirm that they want to delete
        If Me.gridManage.SelectedItems.Count > 1 Then
            ' The default button is No, so pressing Enter does not delete.
            If MessageBox.Show("Really delete these " & Me.gridManage.SelectedItems.Count & " records?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        Else
            If MessageBox.Show("Really delete this record?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' One AccountingPeriod object is reused for every row in the loop. Only its ObjectID is
        ' changed before each Delete.
        Dim Period As New AccountingPeriod(frmMain.objCulture)
        Dim RefIntegrity As Enumerations.AccountingPeriodReferentialIntegrities

        ' Rows are handled in selection order. Hitting the active row or the last-row rule stops
        ' the whole loop, so earlier rows may already be deleted and later ones are skipped. A
        ' referenced row only shows a message, and the loop continues.
        For intCount = 0 To Me.gridManage.SelectedItems.Count - 1

            If Me.gridManage.SelectedItems(intCount).GetRow.Cells("Active Flag").Value = True Then
                MessageBox.Show("You must have one active Accounting Period in the system.  The active Accounting Period cannot be deleted.", "Active Accounting Period Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit For

            ElseIf Culture.GetRecordCount("ACCOUNTINGPERIOD", "1=1", frmMain.objCulture.DatabaseConnString) = 1 Then
                MessageBox.Show("You must have one active Accounting Period in the system.  All Accounting Periods cannot be deleted.", "One Accounting Period Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit For

            ElseIf AccountingPeriod.DeletionOK(CStr(Me.gridManage.SelectedItems(intCount).GetRow.Cells(0).Text), frmMain.objCulture.DatabaseConnString, RefIntegrity) = False Then
                'Check the other references, and tell the user why it can't be deleted
                If RefIntegrity = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryIncome Then
                    MessageBox.Show(CStr(Me.gridManage.SelectedItems(intCount).GetRow.Cells("Accounting Period").Text) & " cannot be deleted because it is referenced by one or more Income Accounting Entry records.", "Accounting Period linked to Income Entries", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf RefIntegrity = Enumerations.AccountingPeriodReferentialIntegrities.AccountingEntryExpense Then
                    MessageBox.Show(CStr(Me.gridManage.SelectedItems(intCount).GetRow.Cells("Accounting Period").Text) & " cannot be deleted because it is referenced by one or more Expense Accounting Entry records.", "Accounting Period linked to Expense Entries", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show(CStr(Me.gridManage.SelectedItems(intCount).GetRow.Cells("Accounting Period").Text) & " cannot be deleted because it is referenced by other entries in the program.", "Accounting Period Has References", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                Period.ObjectID = Me.gridManage.SelectedItems(intCount).GetRow.Cells(0).Text
                Period.Delete()
            End If

        Next

        ' Runs even when the loop stopped early, so rows that were already deleted disappear from
        ' every open instance.
        RefreshList()
    End Sub
    '--------------------------------------------------------------------------------
    Private Sub frmMgrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The first load passes True because there are no earlier column widths to restore yet.
        RefreshGrid(True)

    End Sub
    '-----------------------------------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Refresh the grid with the latest data from the server. Control appearance and columns and other characteristics too.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)

        ' Layout stays suspended while the grid structure is cleared and rebuilt. Every exit path
        ' below resumes it.
        Me.SuspendLayout()


        Dim OldFlagWidth As Integer
        Dim OldNameWidth As Integer
        Dim OldDescrWidth As Integer
        Dim OldStartWidth As Integer
        Dim OldEndWidth As Integer
        Dim OldRowIndex As Integer

        ' ClearStructure below discards the widths and current row, so they are read first. This
        ' branch needs the named columns to exist, which means a previous load must have
        ' succeeded.
        If argResetColumns = False Then
            OldFlagWidth = Me.gridManage.RootTable.Columns("Active Flag").Width
            OldNameWidth = Me.gridManage.RootTable.Columns("Accounting Period").Width
            OldDescrWidth = Me.gridManage.RootTable.Columns("Description").Width
            OldStartWidth = Me.gridManage.RootTable.Columns("Start Date").Width
            OldEndWidth = Me.gridManage.RootTable.Columns("End Date").Width
            OldRowIndex = Me.gridManage.Row

        End If

        ' Show hourglass cursor
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Create a connection to the database
        Dim Cnxn As New OleDb.OleDbConnection

        ' Build Data adapter for the main grid
        Dim newAdapter As New OleDb.OleDbDataAdapter

        ' Create a DataSet object to hold the recordset records:
        Dim newDataSet As New DataSet
        Dim strBuilder As New System.Text.StringBuilder
        ' ID is selected first so that Cells(0) throughout the form is the record key. The aliases
        ' become the grid column keys used everywhere by name.
        strBuilder.Append("SELECT ACCOUNTINGPERIOD.ID, ACCOUNTINGPERIOD.IsActive as [Active Flag], ACCOUNTINGPERIOD.PeriodName AS [Accounting Period], ACCOUNTINGPERIOD.PeriodDescr as [Description], ACCOUNTINGPERIOD.StartDate as [Start Date], ACCOUNTINGPERIOD.EndDate as [End Date] ")
        strBuilder.Append("FROM ACCOUNTINGPERIOD ORDER BY EndDate, StartDate;")

        Cnxn.ConnectionString = frmMain.objCulture.DatabaseConnString
        ' Create the select command
        newAdapter.SelectCommand = New OleDb.OleDbCommand(strBuilder.ToString, Cnxn)

        ' Load data into the dataset
        Try

            newAdapter.Fill(newDataSet)
        Catch Excep As OleDb.OleDbException
            ' On a database error the layout and cursor are restored, and the fields keep the
            ' previous dataset and adapter.
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MessageBox.Show("A database error occurred during grid refresh: " & Excep.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' The fields are replaced only after a successful Fill, so Save always works against the
        ' data the grid is actually showing.
        m_dataAdapter = newAdapter
        m_dataSet = newDataSet

        Me.gridManage.ClearStructure()
        Me.gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        ' Rebuilds the columns from the new dataset, which is why formatting and widths must be
        ' applied again after this point.
        Me.gridManage.RetrieveStructure()

        ' Set special grid formatting
        Me.gridManage.RootTable.Columns("Active Flag").ColumnType = ColumnType.Image
        Me.gridManage.RootTable.Columns("Active Flag").EditType = EditType.NoEdit
        Me.gridManage.RootTable.Columns("Active Flag").HeaderStyle.BackgroundImageDrawMode = BackgroundImageDrawMode.Center
        Me.gridManage.RootTable.Columns("Active Flag").HeaderStyle.BackgroundImage = My.Resources.icon_accept
        Me.gridManage.RootTable.Columns("Active Flag").Caption = ""
        Me.gridManage.RootTable.Columns("Active Flag").HeaderToolTip = "Indicates whether this Accounting Period is Active"
        Me.gridManage.RootTable.Columns("Active Flag").CellStyle.ImageHorizontalAlignment = ImageHorizontalAlignment.Center
        Me.gridManage.RootTable.Columns("Active Flag").CellStyle.ImageVerticalAlignment = ImageVerticalAlignment.Center
        Me.gridManage.RootTable.Columns("Start Date").FormatString = "MMM-dd-yyyy"
        Me.gridManage.RootTable.Columns("End Date").FormatString = "MMM-dd-yyyy"


        If argResetColumns = True Then
            Me.gridManage.RootTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Active Flag").Width = 32
            Me.gridManage.RootTable.Columns("Accounting Period").Width = 125
            Me.gridManage.RootTable.Columns("Description").Width = 150
            Me.gridManage.CurrentTable.Columns("Start Date").Width = 100
            Me.gridManage.CurrentTable.Columns("End Date").Width = 100
        Else
            Me.gridManage.CurrentTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Active Flag").Width = OldFlagWidth
            Me.gridManage.RootTable.Columns("Accounting Period").Width = OldNameWidth
            Me.gridManage.RootTable.Columns("Description").Width = OldDescrWidth
            Me.gridManage.CurrentTable.Columns("Start Date").Width = OldStartWidth
            Me.gridManage.CurrentTable.Columns("End Date").Width = OldEndWidth

            ' The old row is restored only if it still exists. Example: with the old row at index
            ' 5 and only 4 rows now (highest index 3), the grid keeps its default position.
            If OldRowIndex <= Me.gridManage.RowCount - 1 Then
                Me.gridManage.Row = OldRowIndex
            End If
        End If

        Me.ResumeLayout()

        ' Show record count in the title bar
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Text = InitialTitleText & " - 0 " & PluralName
        Else
            If m_dataSet.Tables(0).Rows.Count > 1 Then
                Me.Text = InitialTitleText & " - " & m_dataSet.Tables(0).Rows.Count & " " & PluralName
            Else
                Me.Text = InitialTitleText & " - " & m_dataSet.Tables(0).Rows.Count & " " & SingularName
            End If
            Me.Text = Me.Text & ". Double-click a record to go to the details screen."

        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Destroy connection
        Cnxn.Close()
        Cnxn = Nothing

    End Sub
    ' --------------------------------------------------------------------------------
    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
        ' GetChanges returns Nothing when the table has no pending edits, which is tested before
        ' Rows.Count is read.
        Dim changes As System.Data.DataTable = m_dataSet.Tables(0).GetChanges

        ' Has the dataset changed?
        If Not changes Is Nothing AndAlso changes.Rows.Count > 0 Then
            Save()
            ' After a failed update the rows still carry changes, so the form stays dirty and does
            ' not close.
            If m_dataSet.Tables(0).GetChanges Is Nothing Then
                Me.DirtyState = Enumerations.DirtyState.NotDirty

                If CloseFormAfterSave = True Then
                    Me.Close()
                End If
            End If
        End If
    End Sub
    ' --------------------------------------------------------------------------------
    Private Sub Save()

        Try
            ' Update the original table in the database with changes from the disconnected table
            ' With the data adapter approach, you can go back and forth between the disconnected table and the
            ' original connected table

            ' create the command builder to support the DataAdapter's Update method 
            Dim CB As New OleDb.OleDbCommandBuilder(m_dataAdapter)

            m_dataAdapter.Update(m_dataSet.Tables(0))

            Me.SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to update the database:" & vbCrLf & ex.Message & vbCrLf & vbCrLf & "The rows with errors will appear in dark red.", "Database Errors", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DirtyState = Enumerations.DirtyState.IsDirty
        End Try
    End Sub

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        ' Any cell edit marks the form dirty, which the base manager can use to decide whether
        ' SaveAllData has work to do.
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)
        ' Looks up the group and item by key. The item is made visible because it may not be shown
        ' until the first status message.
        Me.barTasks.Groups(GroupName).Items(ItemName).Text = Text
        Me.barTasks.Groups(GroupName).Items(ItemName).Visible = True
    End Sub

    Private Sub gridManage_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridManage.FormattingRow
        ' Group and other non-record rows have no Active Flag value, so they are skipped.
        If e.Row.RowType <> RowType.Record Then Exit Sub
        ' Only active periods get the icon. Clearing the image for inactive rows makes sure no
        ' icon stays on a row that is no longer active.
        If CBool(e.Row.Cells("Active Flag").Value) = True Then
            e.Row.Cells("Active Flag").Image = My.Resources.icon_accept
        Else
            e.Row.Cells("Active Flag").Image = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Double-clicking a row opens the same edit dialog as the Edit task, which is what the title
    ''' bar hint refers to.
    ''' </summary>
    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        Edit()
    End Sub
End Class
