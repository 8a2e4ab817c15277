Option Explicit On
Option Strict On


Public Class frmClientGroupMgr
    Inherits DorvaTor.frmListMgrBase

    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDb.OleDbDataAdapter

    Sub New(ByRef argCulture As Culture)

        ' This call is required by the Windows Form Designer.
        MyBase.New(argCulture)
        InitializeComponent()
        SingularName = "Client Group"
        PluralName = "Client Groups"
        ' This is appended to SingularName when the title reports more than one record.
        SingularToPluralConversionChars = "s"
        InitialTitleText = Me.Text
        DocumentName = "Client Groups"

        gridManage.ContextMenuStrip = rightClick

        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' The context menu applies only when the first selected item is a data record, not a group or
    ''' other grid element.
    ''' </summary>
    Friend Overrides Function DoRightClick() As Boolean
        If gridManage.SelectedItems.Count > 0 Then
            ' a row is selected
            If gridManage.SelectedItems(0).RowType = Janus.Windows.GridEX.RowType.Record Then
                ' a record in the grid is selected
                Return True
            Else
                ' a non-record grid element is selected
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

    Friend Overrides Sub Paste()
        PasteRow()
        ' Only this grid is refreshed after a paste; other open copies of the list are not.
        RefreshGrid()
    End Sub

    Friend Overrides Sub ExportList()
        Dim sqlSelect As New System.Text.StringBuilder
        sqlSelect.Append("SELECT ")
        sqlSelect.Append("GroupName as [Group Name] ")
        sqlSelect.Append("FROM CLIENTGROUPS")
        ' The export query leaves out ID, so exported files hold only group names.
        ListSQL = sqlSelect.ToString()

        MyBase.ExportList()

    End Sub

    Private Sub CopyRow()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Cells(0) is the hidden ID column, so the clipboard holds the group's ID, not its name.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup = gridManage.SelectedItems(0).GetRow.Cells(0).Text
    End Sub

    Private Sub PasteRow()
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup Is Nothing Then Exit Sub
        Dim objClientGroup As New ClientGroup(frmMain.objCulture)
        ' Make sure the Client Group that was copied still exists. 
        ' It is possible that it could have been deleted
        ' by another application since the copy operation.
        If Not objClientGroup.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup) Then
            ' It no longer exists, so we can't duplicate it.
            System.Windows.Forms.MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                    "Source Record Not Found", _
                    Windows.Forms.MessageBoxButtons.OK, _
                    Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End If

        ' We don't need to check if the pasted version
        ' violates the key or unique fields because the
        ' save will just update the orginal version, since that is
        ' the mode that this form is in.
        objClientGroup.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup
        Try
            objClientGroup.CopyRow()
        Catch excDuplicate As System.Exception
            System.Windows.Forms.MessageBox.Show("An error occurred while attempting to paste this record: " & excDuplicate.Message, _
                    "Cannot Paste Record", _
                    Windows.Forms.MessageBoxButtons.OK, _
                    Windows.Forms.MessageBoxIcon.Error)
            ' Any exception from CopyRow is reported here, and the grid is refreshed afterwards by
            ' Paste.
            Exit Sub
        End Try
    End Sub


    Friend Overrides Sub RefreshList()
        ' Refresh all forms of this type
        Dim objForm As Form
        For Each objForm In System.Windows.Forms.Application.OpenForms
            ' Comparing full type names matches only other instances of this exact form, including
            ' this one.
            If objForm.GetType().ToString() = Me.GetType().ToString() Then
                ' A list of this type is open, so refresh its grid
                Dim thisListForm As frmClientGroupMgr = DirectCast(objForm, frmClientGroupMgr)
                thisListForm.RefreshGrid()
            End If
        Next
    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)
        ' Printing always uses this form's grid.
        GridEXPrintDocument1.GridEX = gridManage

        MyBase.PrintList(argDocName)
    End Sub

    Private Sub barSupplierTasks_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick
        ' These keys must match the Key values given to the ExplorerBar items in the designer.
        Select Case e.Item.Key
            Case "Add"
                '   user clicked Add New Client Group link
                Add()
            Case "Delete"
                Delete()
            Case "Edit"
                Edit()
        End Select
    End Sub


    Private Sub Add()
        ' Nothing is passed as the record ID because a new record has none yet.
        Dim newClientGroupForm As New frmClientGroups(Enumerations.DialogMode.NewRecord, Nothing)
        ' Cancelling the dialog leaves every list unchanged.
        If newClientGroupForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Refresh all lists
            RefreshList()
        End If
    End Sub

    Private Sub Edit()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        Dim EditClientGroupForm As New frmClientGroups(Enumerations.DialogMode.EditRecord, gridManage.SelectedItems(0).GetRow.Cells(0).Text)
        If EditClientGroupForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Refresh all forms
            RefreshList()
        End If
    End Sub

    Private Sub Delete()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Confirm deletion
        If gridManage.SelectedItems.Count > 1 Then
            ' Button2 makes No the default, so pressing Enter does not delete.
            If System.Windows.Forms.MessageBox.Show("Really delete these " & CStr(gridManage.SelectedItems.Count) & " records? Any Client entries that refer to these Groups will have its Group reset.", _
                        "Confirm Delete", _
                        Windows.Forms.MessageBoxButtons.YesNo, _
                        Windows.Forms.MessageBoxIcon.Question, _
                        Windows.Forms.MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Else
            If System.Windows.Forms.MessageBox.Show("Really delete this record? Any Client entries that refer to this Group will have its Group reset.", _
                        "Confirm Delete", _
                        Windows.Forms.MessageBoxButtons.YesNo, _
                        Windows.Forms.MessageBoxIcon.Question, _
                        Windows.Forms.MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        ' Delete the record
        Dim objClientGroup As New ClientGroup(frmMain.objCulture)

        Dim intDelete As Integer
        ' One ClientGroup object is reused, with ObjectID reset for each selected row before each
        ' Delete.
        For intDelete = 0 To gridManage.SelectedItems.Count - 1
            ' Delete the object
            objClientGroup.ObjectID = gridManage.SelectedItems(intDelete).GetRow.Cells(0).Text
            objClientGroup.Delete()
        Next

        ' Refresh all forms, including this one
        RefreshList()
    End Sub

    Private Sub frmMgrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RefreshGrid(True)
    End Sub

    Private Overloads Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Me.SuspendLayout() ' Prevents unneeded repaints during refresh
        Dim intColNameWidth, intPrevRowIndex As Integer
        ' Reading the old width and row requires the grid to already be bound with a "Group Name"
        ' column, so the first call, from Load, must pass True.
        If argResetColumns = False Then
            ' Save off column widths from before the refresh
            intColNameWidth = gridManage.RootTable.Columns("Group Name").Width
            ' Save off current record pointer position
            intPrevRowIndex = gridManage.Row()
        End If

        'FORMAT SCREEN TO SHOW USER IT IS DOING SOMETHING
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        'fill data set

        'CREATE NEW DATA ITEMS
        ' Note that Connection String is not set at design time, for
        ' ease of switching between access/SQL server.
        Dim objConnection As New OleDb.OleDbConnection()
        ' A new adapter and data set are built on every refresh, so any unsaved in-grid edits in
        ' the previous data set are discarded, and Save works against the adapter from the latest
        ' refresh.
        m_dataAdapter = New OleDb.OleDbDataAdapter
        Dim dsRefreshed As New DataSet

        Dim sqlSelect As New System.Text.StringBuilder
        ' ID is selected but hidden below; it is the column that Cells(0) reads for copy, edit and
        ' delete, and the command builder needs it to form update and delete commands.
        sqlSelect.Append("SELECT ID as [ID], ")
        sqlSelect.Append("GroupName as [Group Name] ")
        sqlSelect.Append("FROM CLIENTGROUPS")

        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(sqlSelect.ToString, objConnection)
        Try
            m_dataAdapter.Fill(dsRefreshed)
            m_dataSet = dsRefreshed
        Catch excDB As OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & excDB.Message, _
                    "Database Error", _
                    Windows.Forms.MessageBoxButtons.OK, _
                    Windows.Forms.MessageBoxIcon.Error)
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try


        gridManage.ClearStructure()
        ' Fill without a table name creates a table called "Table", which matches the DataMember
        ' in the grid's design-time layout.
        gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        gridManage.RetrieveStructure()

        If argResetColumns Then
            'autosize all columns
            'not able to set name too short w/o resetting all fields ie: name=120...others need to change
            gridManage.RootTable.Columns("ID").Visible = False
            ' 125 is the starting width for the name column; later refreshes keep whatever width
            ' the user has set.
            gridManage.RootTable.Columns("Group Name").Width = 125
        Else
            gridManage.CurrentTable.Columns("ID").Visible = False
            ' Restore the previous column widths from
            ' before the refresh
            gridManage.RootTable.Columns("Group Name").Width = intColNameWidth
            ' Restore previous record pointer position
            If intPrevRowIndex <= gridManage.RowCount - 1 Then
                gridManage.Row = intPrevRowIndex
            End If
        End If

        Me.ResumeLayout() ' don't forget this!!

        'UPDATE FORM TITLE WITH RECORD COUNT AND CONDITIONS
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            ' An empty list shows "- 0 Client Groups" and no double-click hint.
            Me.Text = InitialTitleText & " - 0 " & PluralName
        Else
            ' With SingularToPluralConversionChars "s", 1 row gives "Manage Client Groups - 1
            ' Client Group. Double-click ..." and 3 rows give "... - 3 Client Groups. Double-click
            ' ...".
            Me.Text = InitialTitleText & " - " & CStr(m_dataSet.Tables(0).Rows.Count) & " " & SingularName
            If m_dataSet.Tables(0).Rows.Count > 1 Then
                'multiple records, pluralize
                Me.Text = Me.Text & SingularToPluralConversionChars
            End If
            Me.Text = Me.Text & ". Double-click a record to go to the details screen."
        End If

        'RETURN FORM TO NORMAL
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        'Close and release objects
        objConnection.Close()
        objConnection = Nothing

    End Sub

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
        ' Save data by looking for changes from the dataset and passing those back
        Dim dataTable As DataTable = m_dataSet.Tables(0).GetChanges()
        ' GetChanges returns Nothing when no row was added, changed or deleted.
        If dataTable Is Nothing OrElse dataTable.Rows.Count <= 0 Then
            ' No changes
            Exit Sub
        End If
        ' Reset the dirty flag
        DirtyState = Enumerations.DirtyState.NotDirty
        Save()
        ' Save marks the form dirty again when the update does not succeed
        If DirtyState = Enumerations.DirtyState.IsDirty Then Exit Sub
        If CloseFormAfterSave Then
            Me.Close()
        End If
    End Sub

    Private Sub Save()
        Try
            ' Create an updating command builder object
            Dim objBuilder As New OleDb.OleDbCommandBuilder(m_dataAdapter)

            m_dataAdapter.Update(m_dataSet.Tables(0))

            ' Indicate that the status was successful
            SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")

        Catch excUpdate As Exception
            ' Default handler
            MessageBox.Show("An error occurred while trying to update the database:" & vbCrLf & _
                excUpdate.Message & vbCrLf & vbCrLf & "The rows with errors will appear in dark red.", _
                    "Database Errors", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
            ' Indicate that the form is dirty again
            DirtyState = Enumerations.DirtyState.IsDirty
        End Try
    End Sub

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        ' Mark the dirty flag
        DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)

        ' Groups and items are looked up by the keys set in the designer, for example
        ' "groupStatus" and "Status".
        barTasks.Groups(GroupName).Items(ItemName).Text = Text
        barTasks.Groups(GroupName).Items(ItemName).Visible = True

    End Sub

    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        Edit()
    End Sub
End Class
