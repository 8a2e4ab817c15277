''' <summary>
''' Lists the priority records from the PRIORITY table in an editable grid and shows their count in
''' the title bar. Add, edit, delete, copy and paste requests arrive from the base class, the
''' explorer bar, the right-click menu and double-clicks, and go to a frmPriority dialog or a
''' Priority object. RefreshGrid fills m_dataSet and m_dataAdapter, and Save later reuses them to
''' write in-grid edits back, so the grid must be loaded before a save. After each add, edit or
''' delete, RefreshList reloads every open instance of this form.
''' </summary>
Public Class frmPriorityMgr
    Inherits frmListMgrBase

    ''' <summary>
    ''' Holds the dataset from the last successful fill. The grid is bound to it, and SaveAllData
    ''' reads its pending changes.
    ''' </summary>
    Private m_dataSet As DataSet
    ''' <summary>
    ''' Kept between calls so that Save can build insert, update and delete commands from the same
    ''' select command that filled the grid.
    ''' </summary>
    Private m_dataAdapter As OleDb.OleDbDataAdapter

    Public Sub New(ByRef argCulture As Culture)

        MyBase.New(argCulture)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        ' Specify the object type that the list manager deals with,
        ' and how to convert singular to plural.
        Me.SingularName = "Priorit"
        ' RefreshGrid appends these suffixes to SingularName: one row gives "1 Priority", three
        ' rows give "3 Priorities", and zero rows use PluralName.
        Me.PluralName = "Priorities"
        Me.SingularToPluralConversionChars = "ies" ' (replaces the "y")

        ' Strangely, this one variable can't be set in the base class ("Not declared"),
        ' so it is set here.
        Me.InitialTitleText = Me.Text
        Me.DocumentName = "Priorities"

        ' Assign the local copy of the context menu to the grid
        gridManage.ContextMenuStrip = Me.rightClick

    End Sub

    ''' <summary>
    ''' Allows the context menu only when the first selected grid item is a data record rather than
    ''' another row type.
    ''' </summary>
    Friend Overrides Function DoRightClick() As Boolean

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
    ''' Only this form's grid is reloaded after a paste, whereas Add, Edit and Delete call
    ''' RefreshList to reload every open manager.
    ''' </summary>
    Friend Overrides Sub Paste()
        PasteRow()
        RefreshGrid()

    End Sub

#Region " EXPORTING & PRINTING "

    ''' <summary>
    ''' Supplies the export query before the base class runs the export. The query has the same
    ''' ordering and column captions as the grid but leaves out ID.
    ''' </summary>
    Friend Overrides Sub ExportList()

        Dim sbSQL As New System.Text.StringBuilder

        sbSQL.Append("SELECT ")
        sbSQL.Append("Priority as [Priority Code], ")
        sbSQL.Append("SortOrdinal as [Order] ")
        sbSQL.Append("FROM PRIORITY ")
        sbSQL.Append("ORDER BY PRIORITY.SortOrdinal;")

        ListSQL = sbSQL.ToString()

        MyBase.ExportList()

    End Sub

#End Region

#Region " COPY / PASTE "

    ''' <summary>
    ''' Stores the first cell's text of the first selected record. Edit and Delete use the same cell
    ''' as the record's key.
    ''' </summary>
    Private Sub CopyRow()

        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        frmMain.objCulture.ApplicationClipboardObject.ClipboardPriority = _
            gridManage.SelectedItems(0).GetRow.Cells(0).Text

    End Sub

    Private Sub PasteRow()

        ' If nothing has been copied yet, pasting does nothing.
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardPriority Is Nothing Then Exit Sub

        Dim objPriority As New Priority(frmMain.objCulture)

        ' Check for existence
        If objPriority.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardPriority) = True Then

            objPriority.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardPriority

            ' Copy the data - Do not add a record until all data is retrieved
            Try
                objPriority.CopyRow()
            Catch exAdd As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & exAdd.Message, _
                                "Cannot Paste Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                            "Source Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

#End Region

#Region " REFRESH "

    ''' <summary>
    ''' Compares type names so that every open priority manager, not just this one, reloads its
    ''' grid.
    ''' </summary>
    Friend Overrides Sub RefreshList()

        Dim frm As System.Windows.Forms.Form

        For Each frm In System.Windows.Forms.Application.OpenForms
            If frm.GetType.ToString = Me.GetType.ToString Then
                Dim frmTrans As frmPriorityMgr = CType(frm, frmPriorityMgr)
                frmTrans.RefreshGrid()
            End If
        Next

    End Sub

#End Region

#Region " PRINTING "

    ''' <summary>
    ''' Binds the print document to this form's grid before the base class prints.
    ''' </summary>
    Friend Overloads Overrides Sub PrintList(ByVal argDocName As String)

        GridEXPrintDocument1.GridEX = Me.gridManage

        MyBase.PrintList(argDocName)

    End Sub

#End Region

#Region " SetExplorerBarStatusItem() "

    ''' <summary>
    ''' The group and item keys must already exist in barTasks. The item is made visible in case it
    ''' starts hidden.
    ''' </summary>
    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, _
                                         ByVal ItemName As String, _
                                         ByVal Text As String)
        Me.barTasks.Groups(GroupName).Items(ItemName).Text = Text
        Me.barTasks.Groups(GroupName).Items(ItemName).Visible = True

    End Sub

#End Region

#Region " CRUD FUNCTIONS "

    Private Sub barSupplierTasks_ItemClick(ByVal sender As Object, _
                                           ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) _
                                           Handles barTasks.ItemClick

        ' Keys other than Add, Delete and Edit are ignored.
        Dim key As String = e.Item.Key
        Select Case key
            Case "Add"
                Add()
            Case "Delete"
                Delete()
            Case "Edit"
                Edit()
        End Select

    End Sub

    ' ADD

    Private Sub Add()

        ' Show the edit form
        Dim frm As New frmPriority(Enumerations.DialogMode.NewRecord, Nothing)
        ' The list is reloaded only when the dialog returns OK, so a cancelled add leaves the grid
        ' untouched.
        If frm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If

    End Sub

    ' EDIT

    Private Sub Edit()

        ' Does nothing unless the first selected item is a data record.
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Show the edit form
        Dim frm As New frmPriority(Enumerations.DialogMode.EditRecord, _
                                           gridManage.SelectedItems(0).GetRow.Cells(0).Text)
        ' The record's first cell goes to the dialog as its key, and the list is reloaded only on
        ' OK.
        If frm.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If

    End Sub

    ' DELETE

    Private Sub Delete()

        ' The confirmation text depends on the selection count. Both prompts default to No
        ' (Button2), so pressing Enter does not delete.
        If gridManage.SelectedItems.Count = 0 Then Exit Sub

        If gridManage.SelectedItems.Count > 1 Then

            If MessageBox.Show("Really delete these " & gridManage.SelectedItems.Count & " records? " & _
                               "Any Task entries that refer to these priorities will have its priority " & _
                               "setting reset.", _
                           "Confirm Delete", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        Else

            If MessageBox.Show("Really delete this record? Any Task entries that refer to this priority " & _
                                "will have its priority setting reset.", _
                           "Confirm Delete", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        End If

        ' A single Priority object is reused, with its ObjectID switched to each selected row's
        ' first cell before it deletes.
        Dim objPriority As New Priority(frmMain.objCulture)

        ' Unlike Edit, which acts on the first selected item only, this loop deletes every
        ' selected item.
        For i As Integer = 0 To gridManage.SelectedItems.Count - 1
            objPriority.ObjectID = gridManage.SelectedItems(i).GetRow.Cells(0).Text
            objPriority.Delete()
        Next

        RefreshList()

    End Sub

#End Region

    Private Sub frmMgrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first load passes True so the default column widths apply and the ID column is
        ' hidden.
        RefreshGrid(True)
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a fresh query and restores the user's column widths and current row
    ''' unless argResetColumns is True. It then updates the title with the record count.
    ''' </summary>
    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)

        Me.SuspendLayout()

        Dim saveColumn1Width As Integer
        Dim saveColumn2Width As Integer
        Dim saveRow As Integer

        ' ClearStructure below discards the columns, so their widths and the current row are
        ' captured first. On a reset they are not read, because the columns may not exist yet.
        If argResetColumns = False Then
            saveColumn1Width = gridManage.RootTable.Columns("Priority Code").Width
            saveColumn2Width = gridManage.RootTable.Columns("Order").Width
            saveRow = gridManage.Row
        End If

        Cursor.Current = Cursors.WaitCursor

        Dim cn As New OleDb.OleDbConnection
        m_dataAdapter = New OleDb.OleDbDataAdapter
        Dim dsRefreshed As New DataSet

        Dim sbSQL As New System.Text.StringBuilder

        sbSQL.Append("SELECT ID as [ID], ")
        sbSQL.Append("Priority as [Priority Code], ")
        sbSQL.Append("SortOrdinal as [Order] ")
        sbSQL.Append("FROM PRIORITY ")
        sbSQL.Append("ORDER BY PRIORITY.SortOrdinal;")

        cn.ConnectionString = frmMain.objCulture.DatabaseConnString
        ' The connection is never opened here. The data adapter's Fill opens a closed connection
        ' itself and closes it again afterwards.
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(sbSQL.ToString(), cn)

        Try
            m_dataAdapter.Fill(dsRefreshed)
            ' The field is replaced only after a successful fill, so on a database error the
            ' previously bound data stays in the grid.
            m_dataSet = dsRefreshed
        Catch exDb As OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & exDb.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' The method returns early here, so layout and cursor must be restored before exiting.
            Me.ResumeLayout()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        ' Clear the grid and then fill it again.
        ' We need to do it this way so that we can control the column sizes and visibility
        ' without having it reformat every time the grid is refreshed.

        gridManage.ClearStructure()
        ' Binds the grid to the single table that Fill created, by that table's name.
        gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        gridManage.RetrieveStructure()

        ' If we are resetting the column widths, do that here.
        ' This will only be the case if the user first visits the grid, or if the user
        ' does a "new" or "reset columns" from the grid's right-click menu.
 
        If argResetColumns = True Then

            ' Default layout: ID is hidden and both visible columns are 125 wide.
            gridManage.RootTable.Columns("ID").Visible = False
            gridManage.RootTable.Columns("Priority Code").Width = 125
            gridManage.RootTable.Columns("Order").Width = 125

        Else

            ' If the user wasn't resetting the column widths, then they wanted to load a
            ' saved data set, or just do a refresh. In those cases, we save their settings.

            gridManage.CurrentTable.Columns("ID").Visible = False

            gridManage.RootTable.Columns("Priority Code").Width = saveColumn1Width
            gridManage.RootTable.Columns("Order").Width = saveColumn2Width
            ' The saved row is restored only if it still exists. For example, a saved row of 5 is
            ' skipped when only 4 rows remain after a delete.
            If saveRow <= (gridManage.RowCount - 1) Then
                gridManage.Row = saveRow
            End If

        End If

        Me.ResumeLayout()

        If m_dataSet.Tables(0).Rows.Count = 0 Then

            Cursor.Current = Cursors.Default

            ' With no rows the plural name is used directly, giving "0 Priorities".
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName

        Else

            Me.Text = Me.InitialTitleText & " - " & _
                m_dataSet.Tables(0).Rows.Count & " " & Me.SingularName

            ' For 2 rows the text becomes "2 Priorit" plus "ies", which reads "2 Priorities".
            If m_dataSet.Tables(0).Rows.Count > 1 Then
                Me.Text &= Me.SingularToPluralConversionChars
            Else
                ' A single row completes the stem as "1 Priority".
                Me.Text &= "y"
            End If

            Me.Text &= ". Double-click a record to go to the details screen."

        End If

        Cursor.Current = Cursors.Default

        cn.Close()
        cn = Nothing

    End Sub

#Region " SAVE DATA "

    ''' <summary>
    ''' Does nothing unless the dataset holds pending changes.
    ''' </summary>
    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)

        Dim dtChanges As DataTable = m_dataSet.Tables(0).GetChanges()

        If Not dtChanges Is Nothing Then
            If dtChanges.Rows.Count > 0 Then
                Save()
                ' If changes remain after Save, the form stays open and keeps its dirty state.
                If m_dataSet.HasChanges() Then Exit Sub
                Me.DirtyState = Enumerations.DirtyState.NotDirty
                If CloseFormAfterSave = True Then Me.Close()
            End If
        End If

    End Sub

    Private Sub Save()

        Try
            ' The command builder attaches itself to the adapter and generates the insert, update
            ' and delete commands from its select command, which includes ID. That lets Update
            ' write the grid's edits.
            Dim cb As New OleDb.OleDbCommandBuilder(m_dataAdapter)
            m_dataAdapter.Update(m_dataSet.Tables(0))
            SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to update the database:" & vbCrLf & _
                            ex.Message & vbCrLf & vbCrLf & _
                            "The rows with errors will appear in dark red.", "Database Errors", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' On failure the form is marked dirty again so the unsaved edits are not treated as
            ' saved.
            Me.DirtyState = Enumerations.DirtyState.IsDirty
        End Try

    End Sub

#End Region

#Region " GridManage EVENTS "

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        ' Any cell edit marks the form dirty, which is what makes SaveAllData and the base class
        ' treat the data as unsaved.
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, _
                                          ByVal e As Janus.Windows.GridEX.RowActionEventArgs) _
                                          Handles gridManage.RowDoubleClick

        Edit()

    End Sub

#End Region

End Class
