' Maintains the severity list in a Janus GridEX grid: it loads the SEVERITY table through an OleDb
' adapter into a DataSet, binds it to the grid and rebuilds the form title with a record count.
' Task-bar clicks, the base form's menu overrides and double-clicks all lead to a few private
' routines that open the frmSeverity dialog or call a Severity object. After a change, every open
' instance of this form reloads its grid. Save reuses the adapter and DataSet left by the latest
' refresh to write in-grid edits back.
Imports System.Data.OleDb
Imports System.Text

Public Class frmSeverityMgr
    Inherits frmListMgrBase


#Region "Class Variables"
    ''' <summary>
    ''' Holds the latest successfully filled result and is replaced only when Fill succeeds;
    ''' SaveAllData, Save and the title logic all read it.
    ''' </summary>
    Private m_dataSet As DataSet
    ''' <summary>
    ''' Recreated on every RefreshGrid call, even one whose Fill then fails; Save attaches a command
    ''' builder to it, so its select query drives the generated update commands.
    ''' </summary>
    Private m_dataAdapter As OleDbDataAdapter
#End Region

#Region "Constructors"
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SingularName = "Severit"
        Me.PluralName = "Severities"
        ' SingularName is a stem: RefreshGrid appends "y" for one record or these characters for
        ' several, giving "Severity" or "Severities".
        Me.SingularToPluralConversionChars = "ies"
        ' Captures the designer title before any count is added, so each refresh rebuilds the
        ' title from this base instead of stacking suffixes.
        Me.InitialTitleText = MyBase.Text
        Me.DocumentName = "Severities"

        gridManage.ContextMenuStrip = Me.rightClick
    End Sub

#End Region


#Region "Event-Handlers and Overloads"
    ''' <summary>
    ''' Determines if a right-click is permissible when invoked on the current
    ''' grid.  
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Overrides Function DoRightClick() As Boolean
        ' True only when a row is selected and the first selected row is a data record rather than
        ' another row type.
        If gridManage.SelectedItems.Count > 0 Then
            If gridManage.SelectedItems(0).RowType = Janus.Windows.GridEX.RowType.Record Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

#End Region


#Region "Main_Window_Editing_Events"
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

    Friend Overrides Sub Paste()
        PasteRow()
        ' PasteRow creates the copy in the database; only this form's grid is then reloaded,
        ' keeping column widths and row position.
        RefreshGrid()
    End Sub

    Friend Overrides Sub ExportList()
        ' Same query as RefreshGrid without the ID column, so the export shows only code and
        ' order; the base ExportList reads ListSQL.
        Dim strSql As New StringBuilder
        strSql.Append("SELECT ")
        strSql.Append("Severity as [Severity Code], ")
        strSql.Append("SortOrdinal as [Order] ")
        strSql.Append("FROM SEVERITY ")
        strSql.Append("ORDER BY SEVERITY.SortOrdinal;")
        Me.ListSQL = strSql.ToString
        MyBase.ExportList()
    End Sub

    Private Sub CopyRow()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Stores the first cell's text of the first selected row, the same value Edit and Delete
        ' pass on as the record key.
        My.Forms.frmMain.objCulture.ApplicationClipboardObject.ClipboardSeverity = gridManage.SelectedItems.Item(0).GetRow.Cells.Item(0).Text
    End Sub

    Private Sub PasteRow()
        ' Does nothing when no severity value has been copied.
        If My.Forms.frmMain.objCulture.ApplicationClipboardObject.ClipboardSeverity Is Nothing Then Exit Sub

        Dim objSeverity As New Severity(My.Forms.frmMain.objCulture)
        ' The source may have been deleted since it was copied, so its existence is checked first;
        ' Severity.CopyRow then copies the record whose ObjectID is the copied key.
        If objSeverity.RecordExists(My.Forms.frmMain.objCulture.ApplicationClipboardObject.ClipboardSeverity) = True Then
            objSeverity.ObjectID() = My.Forms.frmMain.objCulture.ApplicationClipboardObject.ClipboardSeverity
            Try
                objSeverity.CopyRow()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & ex.Message, _
                    "Cannot Paste Record", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                    "Source Record Not Found", _
                    MessageBoxButtons.OK, _
                    MessageBoxIcon.Error)
        End If
    End Sub

    Friend Overrides Sub RefreshList()
        Dim frmOpenForm As System.Windows.Forms.Form
        Dim frmRefreshableForm As frmSeverityMgr
        For Each frmOpenForm In System.Windows.Forms.Application.OpenForms
            ' Matching by type name makes every open instance of this form, including this one,
            ' reload after a change made through any of them.
            If frmOpenForm.GetType.ToString = Me.GetType.ToString() Then
                frmRefreshableForm = DirectCast(frmOpenForm, frmSeverityMgr)
                frmRefreshableForm.RefreshGrid()
            End If
        Next
    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)
        ' Points the print document at this grid before the base routine prints it.
        GridEXPrintDocument1.GridEX = gridManage
        MyBase.PrintList(argDocName)
    End Sub
#End Region

#Region "Local_Tasks_Bar"
    Private Sub barSupplierTasks_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick
        '''''''''''''''''''''''''''''''''''''
        ' This sub handles the TaskItem buttons on the Task Bar
        ' at the left of the form
        '
        ' Note that to avoid redundant code, this sub should MERELY
        ' invoke the exact same routine that is invoked as the event
        ' handler for the comparable button on the toolbar.
        '''''''''''''''''''''''''''''''''''''
        Select Case e.Item.Key
            ' Keys must match the item keys on barTasks; an unmatched key does nothing.
            Case "Add"
                Add()
            Case "Delete"
                Delete()
            Case "Edit"
                Edit()
        End Select
    End Sub

    Private Sub Add()
        ' Nothing is passed as the key because a new record has none yet; the list is refreshed
        ' only when the dialog returns OK.
        Dim frmNewSeverity As New frmSeverity(Enumerations.DialogMode.NewRecord, Nothing)
        If frmNewSeverity.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If
    End Sub

    Private Sub Edit()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Only the first selected record is edited, even when several rows are selected.
        Dim frmEditSeverity As New frmSeverity(Enumerations.DialogMode.EditRecord, gridManage.SelectedItems.Item(0).GetRow.Cells.Item(0).Text)
        If frmEditSeverity.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If
    End Sub

    Private Sub Delete()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub

        ' The count changes only the wording; both prompts default to No.
        If gridManage.SelectedItems.Count > 1 Then
            If MessageBox.Show("Really delete these " & gridManage.SelectedItems.Count & " records? Any Task entries that refer to these severities will have its severity setting reset.", _
                        "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else
            If MessageBox.Show("Really delete this record? Any Task entries that refer to this severity will have its severity setting reset.", _
                        "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim objSeverity As New Severity(My.Forms.frmMain.objCulture)
        ' One Severity object is reused, with ObjectID reset for each selected row; the list is
        ' refreshed once after all deletions.
        For i As Integer = 0 To gridManage.SelectedItems.Count - 1
            objSeverity.ObjectID = gridManage.SelectedItems(i).GetRow.Cells(0).Text
            objSeverity.Delete()
        Next

        RefreshList()
    End Sub
#End Region

#Region "RelayAgent_Grid_Control"
    Private Sub frmMgrForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' True hides ID and applies default widths on first load; later refreshes keep the user's
        ' column widths.
        RefreshGrid(True)
    End Sub
    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Me.SuspendLayout()
        Dim conMisc As OleDbConnection
        Dim intWid1, intWid2, intRowPos As Integer

        ' Widths and the current row are read before ClearStructure discards the columns, then
        ' restored after rebinding.
        If argResetColumns = False Then
            intWid1 = gridManage.RootTable.Columns("Severity Code").Width
            intWid2 = gridManage.RootTable.Columns("Order").Width
            intRowPos = gridManage.Row
        End If
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        conMisc = New OleDbConnection
        m_dataAdapter = New OleDbDataAdapter
        Dim dsRefreshed As New DataSet

        Dim strSql As New StringBuilder
        strSql.Append("SELECT ID as [ID], ")
        strSql.Append("Severity as [Severity Code], ")
        strSql.Append("SortOrdinal as [Order] ")
        strSql.Append("FROM SEVERITY ")
        strSql.Append("ORDER BY SEVERITY.SortOrdinal;")

        conMisc.ConnectionString = My.Forms.frmMain.objCulture.DatabaseConnString
        m_dataAdapter.SelectCommand = New OleDbCommand(strSql.ToString, conMisc)

        Try
            ' Fill opens and closes the connection itself when it starts closed; on an
            ' OleDbException the previous DataSet stays bound and the method leaves after
            ' restoring layout and cursor.
            m_dataAdapter.Fill(dsRefreshed)
            m_dataSet = dsRefreshed
        Catch ex As OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, _
            "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        ' Clearing and retrieving the structure makes the columns follow the new DataSet's schema.
        gridManage.ClearStructure()
        gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        gridManage.RetrieveStructure()

        If argResetColumns = True Then
            gridManage.RootTable.Columns("ID").Visible = False
            gridManage.RootTable.Columns("Severity Code").Width = 125
            gridManage.RootTable.Columns("Order").Width = 125
        Else
            gridManage.CurrentTable.Columns("ID").Visible = False
            gridManage.RootTable.Columns("Severity Code").Width = intWid1
            gridManage.RootTable.Columns("Order").Width = intWid2
            ' Restores the previous row only if it still exists; with row 5 selected before a
            ' refresh that leaves 4 rows (last index 3), the grid keeps its default row.
            If intRowPos <= gridManage.RowCount - 1 Then
                gridManage.Row = intRowPos
            End If
        End If

        Me.ResumeLayout()

        'Populate Status bar with record count
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            ' With no rows the plural name is used, e.g. "Severities - 0 Severities".
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName
        Else
            ' With 3 rows this becomes "Severit" plus "ies", i.e. "3 Severities"; with 1 row, "1
            ' Severity", followed by the double-click hint.
            Me.Text = Me.InitialTitleText & " - " & m_dataSet.Tables(0).Rows.Count & " " & Me.SingularName
            If m_dataSet.Tables(0).Rows.Count > 1 Then
                Me.Text = Me.Text & Me.SingularToPluralConversionChars
            Else
                Me.Text = Me.Text & "y"
            End If
            Me.Text = Me.Text & ". Double-click a record to go to the details screen."
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        conMisc.Close()
        conMisc = Nothing
    End Sub

#End Region


#Region "GridEX_Data_Source_Control"

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
        '''''''''''''''''''''''''''''''
        ' If there are any updates, save all changes
        '''''''''''''''''''''''''''''''
        Dim dtChanges As DataTable = m_dataSet.Tables(0).GetChanges()
        ' Saves only when the first table has pending changes; the form is marked clean and
        ' optionally closed only if the save left no changes behind.
        If dtChanges IsNot Nothing AndAlso dtChanges.Rows.Count > 0 Then
            Save()
            ' Save catches its own errors, so changes still pending afterward are how a failed
            ' save shows; the form then stays open and dirty.
            If m_dataSet.HasChanges() Then Exit Sub
            DirtyState = Enumerations.DirtyState.NotDirty
            If CloseFormAfterSave = True Then Me.Close()
        End If
    End Sub
    Private Sub Save()
        Try
            ' The command builder registers with the adapter and generates insert, update and
            ' delete commands from its select query, which includes the ID column; the variable is
            ' not used again.
            Dim cb As New OleDbCommandBuilder(m_dataAdapter)
            m_dataAdapter.Update(m_dataSet.Tables(0))
            ' Shows success in the task bar's status item.
            Me.SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
        Catch ex As System.Exception
            MessageBox.Show("An error occurred while trying to update the database:" & vbCrLf & _
                ex.Message & vbCrLf & vbCrLf & "The rows with errors will appear in dark red.", "Database Errors", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            DirtyState = Enumerations.DirtyState.IsDirty
        End Try
    End Sub

    Private Sub gridManage_CellValueChanged(ByVal sender As System.Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        ' Any in-grid edit marks the form dirty, which SaveAllData's caller relies on.
        DirtyState = Enumerations.DirtyState.IsDirty
    End Sub


    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)
        ' Looks up the group and item by key and makes the item visible whenever its text is set.
        barTasks.Groups(GroupName).Items(ItemName).Text = Text
        barTasks.Groups(GroupName).Items(ItemName).Visible = True
    End Sub
#End Region

    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        ' Double-clicking opens the edit dialog, as the title text tells the user.
        Edit()
    End Sub
End Class
