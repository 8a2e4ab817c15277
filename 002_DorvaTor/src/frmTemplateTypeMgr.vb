' A list-manager form for the template groups held in EMAILTEMPLATE_TYPE. It loads the rows into a
' GridEX grid through an OleDb adapter, lets the user add, edit, delete, copy and paste groups,
' and writes inline grid edits back through that same adapter. The Friend Overrides members are
' hooks that route into the private helpers here. m_dataSet and m_dataAdapter are shared state:
' RefreshGrid replaces them, and Save builds its commands from the adapter's select query, so the
' grid must have been filled before any save. Deleting a group first blanks the reference to it on
' EMAILTEMPLATES rows, then deletes the group, then reloads every open instance of this form.
Option Explicit On 

Imports System.Text
Imports System.Data.OleDb
Imports Janus.Windows.GridEX
Imports Janus.Windows.ExplorerBar
Imports Janus.Windows.ExplorerBar.ItemEventArgs

Public Class frmTemplateTypeMgr
    Inherits frmListMgrBase

    ''' <summary>
    ''' Holds the last successfully filled dataset. It is bound to the grid, and SaveAllData reads
    ''' its pending changes; it stays Nothing until the first fill on Load succeeds.
    ''' </summary>
    Private m_dataSet As DataSet
    ''' <summary>
    ''' Recreated on every refresh; its select command (ID plus TemplateType) is what the command
    ''' builder in Save derives its update commands from.
    ''' </summary>
    Private m_dataAdapter As OleDbDataAdapter

    Public Sub New(ByRef argCulture As Culture)

        'The "new" constructor.

        MyBase.New(argCulture)
        InitializeComponent()

        'Setup the singular word for this record.
        Me.SingularName = "Template Group"

        'Setup the plural word for this record.
        Me.PluralName = "Template Groups"

        'Create a string to go between singular and plural to build grammatically correct UI messages
        Me.SingularToPluralConversionChars = "s"

        'Setup the initial title text, which is the form title with no record count stuff.
        Me.InitialTitleText = Me.Text

        'Setup the document name for printing and emailing
        Me.DocumentName = "Template Groups"

        'Set the context menu for any clickable fields
        Me.gridManage.ContextMenuStrip = MyBase.rightClick

    End Sub

    ''' <summary>
    ''' Returns True only when something is selected and the first selected item is a data record
    ''' rather than any other row type.
    ''' </summary>
    Friend Overrides Function DoRightClick() As Boolean

        If Me.gridManage.SelectedItems.Count > 0 Then
            If Me.gridManage.SelectedItems(0).RowType = RowType.Record Then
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

    Friend Overrides Sub Paste()
        PasteRow()
        ' Only this instance is reloaded after a paste, unlike Add, Edit and Delete, which reload
        ' every open instance through RefreshList.
        RefreshGrid()
    End Sub

    Friend Overrides Sub ExportList()

        Dim strSQL As StringBuilder = New StringBuilder

        ' The export lists only the group name; the ID column that the grid loads is left out.
        strSQL.Append("SELECT ")
        strSQL.Append("TemplateType as [Group Name] ")
        strSQL.Append("FROM EMAILTEMPLATE_TYPE")
        Me.ListSQL = strSQL.ToString()
        MyBase.ExportList()

    End Sub

    Private Sub CopyRow()

        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub
        If Me.gridManage.SelectedItems(0).RowType <> RowType.Record Then Exit Sub

        ' Cells(0) is the hidden ID column, because RefreshGrid selects ID first, so the ID of the
        ' first selected row is what goes onto the clipboard slot.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup = gridManage.SelectedItems(0).GetRow().Cells(0).Text

    End Sub

    Private Sub PasteRow()

        'If the clipboard doesn't contain any data, then exit the sub.
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup Is Nothing Then Exit Sub

        'Instantiate a new object.
        Dim objObject As New TemplateGroup(frmMain.objCulture)

        'Check that the record in the clipboard still exists.
        If objObject.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup) Then

            'Assign the Row to Copy.
            objObject.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardClientGroup

            'Dispense with the paste quickly here if possible.
            Try
                ' A failure here is reported and swallowed, and Paste still refreshes the grid
                ' afterwards.
                objObject.CopyRow()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & ex.Message, "Cannot Paste Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            'The person to whom this row refers must have been deleted.
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                "Source Record Not Found", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Error)

        End If

    End Sub

    Friend Overrides Sub RefreshList()

        'Call the refresh method for all opened forms of this object type.

        Dim frmForm As Form
        For Each frmForm In System.Windows.Forms.Application.OpenForms
            ' Type names are compared as strings, so every open instance of this form, Me
            ' included, gets reloaded.
            If frmForm.GetType.ToString = Me.GetType.ToString Then
                Dim frmSpecificForm As frmTemplateTypeMgr = frmForm
                frmSpecificForm.RefreshGrid()
            End If
        Next

    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)

        ' The print document must point at this grid before the base print routine runs.
        GridEXPrintDocument1.GridEX = Me.gridManage

        MyBase.PrintList(argDocName)


    End Sub

    Private Sub barSupplierTasks_ItemClick(ByVal sender As Object, ByVal e As ItemEventArgs) Handles barTasks.ItemClick

        ' Item keys other than these three are ignored.
        Select Case e.Item.Key

            Case Is = "Add"

                'Add a new record.
                Add()

            Case Is = "Delete"

                'Delete an existing record.
                Delete()

            Case Is = "Edit"

                'Edit an existing record.
                Edit()

        End Select

    End Sub

    Private Sub Add()
        ' New-record mode passes Nothing as the ID; the list is reloaded only when the dialog
        ' returns OK, and a cancel leaves the grid as it was.
        Dim frmForm As New frmTemplateType(Enumerations.DialogMode.NewRecord, Nothing)
        If frmForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If
    End Sub

    Private Sub Edit()

        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub
        If Me.gridManage.SelectedItems(0).RowType <> RowType.Record Then Exit Sub

        ' The hidden ID text from the first cell of the first selected row identifies the record
        ' to edit.
        Dim frmForm As New frmTemplateType(Enumerations.DialogMode.EditRecord, Me.gridManage.SelectedItems(0).GetRow().Cells(0).Text())
        If frmForm.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If

    End Sub

    Private Sub Delete()

        If Me.gridManage.SelectedItems.Count = 0 Then Exit Sub
        If Me.gridManage.SelectedItems(0).RowType <> RowType.Record Then Exit Sub

        'Ask for confirmation.
        If Me.gridManage.SelectedItems.Count > 1 Then
            ' Button2 makes No the default, so pressing Enter does not delete.
            If MessageBox.Show("Really delete these " & Me.gridManage.SelectedItems.Count & " records? " & _
                "Any Templates that refer to these Groups will have its Group reset.", _
                "Confirm Delete", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else
            If MessageBox.Show("Really delete this record? " & _
                "Any Templates that refer to this Group will have its Group reset.", _
                "Confirm Delete", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        Dim i As Integer
        Dim strSQL As String

        'Instantiate a new object.
        Dim objObject As New TemplateGroup(frmMain.objCulture)

        'Call the delete method.
        For i = 0 To Me.gridManage.SelectedItems.Count - 1
            ' Each selected row is processed in turn, using the ID text in its first cell.
            objObject.ObjectID = Me.gridManage.SelectedItems(i).GetRow().Cells(0).Text
            ' A separate connection is opened for each selected row and closed once its update has
            ' run.
            Dim pData As New DataAccess(frmMain.objCulture.DatabaseConnString)
            ' Sets TemplateTypeID to an empty string on every template pointing at this group.
            ' Embedded double quotes are doubled before the value is wrapped in quotes, so an ID
            ' a"b becomes "a""b".
            strSQL = "UPDATE EMAILTEMPLATES SET " & _
                    "TemplateTypeID = """"" & _
                    " WHERE TemplateTypeID = """ & Replace(CStr(objObject.ObjectID), """", """""") & """"
            ' The result of this update is not checked, and the group delete below runs either
            ' way.
            pData.blnExecuteSQL(strSQL, False)
            pData.Close()
            pData = Nothing
            objObject.Delete()
        Next

        'Refresh the list of parent records.
        RefreshList()

    End Sub

    Private Sub frmMgrForm_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The first load passes True so the default column layout is applied.
        RefreshGrid(True)
    End Sub

    Private Sub RefreshGrid(Optional argResetColumns As Boolean = False)

        Me.SuspendLayout()

        Dim lWidth As Integer
        Dim lRow As Integer
        ' On an ordinary refresh, the Group Name width and the current row are captured here so
        ' they can be restored after rebinding; on a reset both stay 0 and go unused.
        If Not argResetColumns Then
            lWidth = Me.gridManage.RootTable.Columns("Group Name").Width
            lRow = Me.gridManage.Row
        End If

        'Intialize temporary connection.
        Dim objConnection As New OleDbConnection

        'Populate grid with the records.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        m_dataAdapter = New OleDbDataAdapter
        Dim dsRefreshed As New DataSet

        'Fill In The DataGrid
        Dim strSQL As StringBuilder = New StringBuilder()
        strSQL.Append("SELECT ID as [ID], ")
        strSQL.Append("TemplateType as [Group Name] ")
        strSQL.Append("FROM EMAILTEMPLATE_TYPE")

        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        m_dataAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(strSQL.ToString(), objConnection)

        'Querying and Filling the DataGrid.
        Try
            ' Fill opens the closed connection itself and closes it again when done; the dataset
            ' is swapped in only if the query succeeds.
            m_dataAdapter.Fill(dsRefreshed)
            m_dataSet = dsRefreshed
        Catch OleDbExceptionErr As System.Data.OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & OleDbExceptionErr.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Exit Sub
        End Try

        ' Clearing and retrieving the structure regenerates the columns from the freshly bound
        ' table.
        Me.gridManage.ClearStructure()
        Me.gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        Me.gridManage.RetrieveStructure()

        If argResetColumns Then
            Me.gridManage.RootTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Group Name").Width = 125
        Else
            Me.gridManage.CurrentTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Group Name").Width = lWidth
            ' The old row is restored only if it still exists. For example, lRow 5 with 4 rows
            ' left after a delete keeps the grid's default position.
            If lRow <= Me.gridManage.RowCount - 1 Then
                Me.gridManage.Row = lRow
            End If
        End If

        Me.ResumeLayout()

        'Show the number of records on the form's title bar.
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName
        Else
            Me.Text = Me.InitialTitleText & " - " & m_dataSet.Tables(0).Rows.Count & " " & Me.SingularName
            If m_dataSet.Tables(0).Rows.Count > 1 Then
                Me.Text = Me.Text & Me.SingularToPluralConversionChars
            End If
            Me.Text = Me.Text & ". Double-click a record to go to the details screen."
        End If

        'Close the temporary connection.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        objConnection.Close()
        objConnection = Nothing

    End Sub

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)

        'Only save if there are any modified records.
        Dim pdtUpdatedRecords As DataTable = m_dataSet.Tables(0).GetChanges()

        ' GetChanges returns Nothing when there are no changes, so the Nothing check must come
        ' before Rows is read.
        If Not pdtUpdatedRecords Is Nothing AndAlso pdtUpdatedRecords.Rows.Count > 0 Then

            Save()
            ' Rows still marked as changed mean the update failed, so the method stops here: the
            ' form stays dirty and open.
            If m_dataSet.HasChanges() Then Exit Sub
            Me.DirtyState = Enumerations.DirtyState.NotDirty
            If CloseFormAfterSave Then Me.Close()

        End If

    End Sub

    Private Sub Save()

        Dim cb As OleDbCommandBuilder
        Try
            ' The builder attaches itself to the adapter and generates insert, update and delete
            ' commands from its select query. This relies on the key column ID being part of that
            ' query.
            cb = New OleDbCommandBuilder(m_dataAdapter)
            ' Writes each added, changed or deleted row of the bound table; an exception stops the
            ' save and is handled below.
            m_dataAdapter.Update(m_dataSet.Tables(0))
            SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
        Catch ex As Exception
            MessageBox.Show("An error occurred while trying to update the database:" & vbNewLine & _
                ex.Message & vbNewLine & vbNewLine & _
                "The rows with errors will appear in dark red.", _
                "Database Errors", _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Warning)
            Me.DirtyState = Enumerations.DirtyState.IsDirty
        End Try

    End Sub

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        ' Any inline cell edit marks the form dirty, which is what lets SaveAllData and the close
        ' logic know there is unsaved work.
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)

        'Set the item status rectangle to the text provided.

        Me.barTasks.Groups(GroupName).Items(ItemName).Text = Text
        ' The item is made visible in case it was hidden, so the status text actually appears.
        Me.barTasks.Groups(GroupName).Items(ItemName).Visible = True

    End Sub


    ''' <summary>
    ''' Matches the title-bar hint: a double-click opens the editor for the selected record.
    ''' </summary>
    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        Edit()
    End Sub
End Class
