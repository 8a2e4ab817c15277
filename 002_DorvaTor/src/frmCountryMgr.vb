Public Class frmCountryMgr
    Inherits frmListMgrBase

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture)
        Me.InitializeComponent()
        ' The title is built from SingularName plus an ending: 3 rows give "Countr" & "ies" =
        ' "Countries", 1 row gives "Countr" & "y" = "Country".
        Me.SingularName = "Countr"
        Me.PluralName = "Countries"
        Me.SingularToPluralConversionChars = "ies"
        ' Captured right after InitializeComponent, before RefreshGrid appends the record count to
        ' Text.
        Me.InitialTitleText = Me.Text
        Me.DocumentName = "Countries"
        ' The grid shares the base form's right-click menu.
        Me.gridManage.ContextMenuStrip = Me.rightClick
    End Sub

#Region " Private Data "
    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDb.OleDbDataAdapter
#End Region

#Region " Overridable Base Class Subs "
    Friend Overrides Function DoRightClick() As Boolean
        If gridManage.SelectedItems.Count > 0 Then
            ' Only the first selected row decides; the result is True only when it is a data
            ' record.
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
        Me.Edit()
    End Sub

    Friend Overrides Sub NewRecord()
        Me.Add()
    End Sub

    Friend Overrides Sub DeleteRecord()
        Me.Delete()
    End Sub

    Friend Overrides Sub Copy()
        Me.CopyRow()
    End Sub

    Friend Overrides Sub Paste()
        Me.PasteRow()
        ' Only this grid reloads here, whereas Add, Edit and Delete refresh every open instance
        ' through RefreshList.
        Me.RefreshGrid()
    End Sub

    Friend Overrides Sub ExportList()
        Dim _statement As New System.Text.StringBuilder

        _statement.Append("SELECT ")
        _statement.Append("Name as [Country Name], ")
        _statement.Append("Abbreviation as [Abbreviation] ")
        _statement.Append("FROM COUNTRY ")
        _statement.Append("ORDER BY COUNTRY.Name;")

        ' Unlike the grid query, this one leaves out ID, so exports hold only name and
        ' abbreviation.
        ListSQL = _statement.ToString
        MyBase.ExportList()
    End Sub

    ''' <summary>
    ''' Cell 0 is the hidden ID column, so the clipboard holds the record key, not the displayed
    ''' name.
    ''' </summary>
    Private Sub CopyRow()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        ' Group and other non-record rows carry no record key, so only a data row can be copied.
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Store the country name in the memory clipboard.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardCountry = _
        gridManage.SelectedItems(0).GetRow.Cells(0).Text

    End Sub

    Private Sub PasteRow()
        ' Nothing means no country has been copied yet.
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardCountry Is Nothing Then Exit Sub

        ' Instantiate a disposable Country object for this operation.
        Dim _Country As New Country(frmMain.objCulture)
        ' The copied record may have been deleted after it was copied.
        If _Country.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardCountry) Then
            _Country.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardCountry
            Try
                ' Create a new object filled with the current object's fields and save the new object to the database.
                _Country.CopyRow()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & ex.Message, _
                                "Cannot Paste Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                            "Source Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Friend Overrides Sub RefreshList()
        ' Loop through the open forms.  Refresh the grid for each open form of this object.
        Dim _form As System.Windows.Forms.Form
        For Each _form In Application.OpenForms
            ' Type names are compared, so every open frmCountryMgr, this one included, reloads;
            ' other list managers are left alone.
            If _form.GetType.ToString = Me.GetType.ToString Then
                CType(_form, frmCountryMgr).RefreshGrid()
            End If
        Next
    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)
        ' The print document must point at this grid before the base class prints.
        Me.GridEXPrintDocument1.GridEX = Me.gridManage
        MyBase.PrintList(argDocName)
    End Sub
#End Region

#Region " Private Event Handlers "
    Private Sub barSupplierTasks_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick
        ' These strings must match the Key values given to the explorer bar items; the Details and
        ' Status items fall through with no action.
        Select Case e.Item.Key
            Case "Add"
                Me.Add()
            Case "Delete"
                Me.Delete()
            Case "Edit"
                Me.Edit()
        End Select

    End Sub

    Private Sub Add()
        ' Display the detail form in New Record mode.  If the user successfully creates a new record, then
        ' refresh the grid so that the new record shows up.
        Dim _detailForm As New frmCountry(Enumerations.DialogMode.NewRecord, Nothing)
        Dim _result As DialogResult
        _result = _detailForm.ShowDialog(Me)
        If _result = Windows.Forms.DialogResult.OK Then
            Me.RefreshList()
        End If

    End Sub

    Private Sub Edit()
        ' Display the detail form in Edit Record mode.  If the user successfully edits the record, then
        ' refresh the grid so that the new record shows up.
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Dim _detailForm As New frmCountry(Enumerations.DialogMode.EditRecord, _
                                        gridManage.SelectedItems(0).GetRow.Cells(0).Text)
        Dim _result As DialogResult
        _result = _detailForm.ShowDialog(Me)
        If _result = Windows.Forms.DialogResult.OK Then
            Me.RefreshList()
        End If

    End Sub

    Private Sub Delete()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        ' One confirmation covers the whole selection; Button2 makes No the default answer.
        If gridManage.SelectedItems.Count > 1 Then
            If MessageBox.Show("Really delete these " & CType(gridManage.SelectedItems.Count, String) & _
                                " records?", "Confirm Delete", MessageBoxButtons.YesNo, _
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        Else
            If MessageBox.Show("Really delete this record?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        End If
        ' Check each selected record for deletion.  If it is OK to delete it, then do so.
        ' Instantiate a disposable Country object.
        Dim _Country As New Country(frmMain.objCulture)
        Dim I As Integer
        Dim _refIntegrity As Enumerations.CountryReferentialIntegrities
        ' Each selected row is checked on its own: rows still in use are reported and skipped, the
        ' rest are deleted, and one Country object is reused by changing ObjectID.
        For I = 0 To gridManage.SelectedItems.Count - 1
            If Country.DeletionOK(gridManage.SelectedItems(I).GetRow.Cells(0).Text, _
            frmMain.objCulture.DatabaseConnString, _refIntegrity) = False Then
                ' The message is chosen from the reason left in _refIntegrity by the check above.
                If _refIntegrity = Enumerations.CountryReferentialIntegrities.Province Then
                    MessageBox.Show(gridManage.SelectedItems(I).GetRow.Cells("Country Name").Text & _
                        " cannot be deleted because it is referenced by one or more Province records.", _
                        "Country linked to Provinces", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ElseIf _refIntegrity = Enumerations.CountryReferentialIntegrities.Customer Then
                    MessageBox.Show(gridManage.SelectedItems(I).GetRow.Cells("Country Name").Text & _
                        " cannot be deleted because it is referenced by one or more Client records.", _
                        "Country linked to Clients", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    MessageBox.Show(gridManage.SelectedItems(I).GetRow.Cells("Country Name").Text & _
                        " cannot be deleted because it is referenced by other entries in the program.", _
                        "Country Has References", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            Else
                _Country.ObjectID = gridManage.SelectedItems(I).GetRow.Cells(0).Text
                '  Delete it.
                _Country.Delete()
            End If
        Next
        ' The grids reload once, after all deletions.
        Me.RefreshList()

    End Sub

    Private Sub frmMgrForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.RefreshGrid(True)
    End Sub
#End Region

#Region " Grid Display Routines "
    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Me.SuspendLayout()
        ' Store the names of the two active columns before loading the grid.  Their widths will be restored after the grid 
        ' is loaded.
        Dim _Col1Width, _Col2Width As Integer
        Dim _activeRowIndex As Integer

        If argResetColumns = False Then
            ' This path reads the existing columns, so the grid must already have been loaded
            ' once; Load uses True for the first fill.
            _Col1Width = Me.gridManage.RootTable.Columns("Country Name").Width
            _Col2Width = Me.gridManage.RootTable.Columns("Abbreviation").Width
            _activeRowIndex = Me.gridManage.Row
        End If

        ' Set the cursor to Wait
        Cursor.Current = Cursors.WaitCursor
        ' Establish a connection to the database
        Dim _connection As New OleDb.OleDbConnection

        ' Create a new dataadapter
        m_dataAdapter = New OleDb.OleDbDataAdapter

        ' Create a new dataset.  This is the object that will get filled with the data.
        m_dataSet = New DataSet

        ' Prepare the SQL statement.  It is important to specify the column headers with square brackets.  
        ' "Manager Email" would produce an error because of the space; specifying [Manager Email] solves this.

        Dim _sqlCommand As New System.Text.StringBuilder

        ' The ID column must stay first in this SELECT: Edit, Delete and CopyRow read Cells(0) as
        ' the record key, and the command builder in Save needs the key column to build its update
        ' and delete commands.
        _sqlCommand.Append("SELECT ID as [ID], ")
        _sqlCommand.Append("Name as [Country Name], ")
        _sqlCommand.Append("Abbreviation as [Abbreviation] ")
        _sqlCommand.Append("FROM COUNTRY ")
        _sqlCommand.Append("ORDER BY COUNTRY.Name;")

        ' Set up the connection string and SQL command.
        _connection.ConnectionString = frmMain.objCulture.DatabaseConnString
        ' The connection is never opened here; Fill opens a closed connection itself and closes it
        ' again.
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(_sqlCommand.ToString, _connection)

        ' Attempt to fill the DataSet with the information specified in the "SelectCommand" property of the 
        ' DataAdapter.  If an error occurs, alert the user with the corresponding message.
        Try
            m_dataAdapter.Fill(m_dataSet)
        Catch ex As OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, "Database Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        ' Tell the grid that it's source of data will be m_dataSet, and the table within the DataSet that will be used as 
        ' the data source is the first one.

        Me.gridManage.ClearStructure()
        ' Fill names its first table "Table", the same DataMember the design-time layout uses.
        Me.gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)

        ' IMPORTANT:  Call RetrieveStructure() BEFORE you attempt to modify any display characteristics of the 
        ' columns.
        Me.gridManage.RetrieveStructure()
        If argResetColumns Then
            'Make changes to the display of columns.
            Me.gridManage.RootTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Country Name").Width = 125
            Me.gridManage.RootTable.Columns("Abbreviation").Width = 125
        Else
            ' Resize the first and second columns so that they have the same widths as before.
            Me.gridManage.CurrentTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("Country Name").Width = _Col1Width
            Me.gridManage.RootTable.Columns("Abbreviation").Width = _Col2Width
            ' After deletions the old row index may be past the end of the reloaded rows, so it is
            ' restored only when still in range.
            If _activeRowIndex <= (Me.gridManage.RowCount - 1) Then Me.gridManage.Row = _activeRowIndex

        End If
        Me.ResumeLayout()

        ' Set the form's Text to show information about the number of records in the grid.
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName
            Exit Sub
        End If
        Me.Text = Me.InitialTitleText & " - " & m_dataSet.Tables(0).Rows.Count & " " & Me.SingularName
        If m_dataSet.Tables(0).Rows.Count > 1 Then
            Me.Text = Me.Text & Me.SingularToPluralConversionChars
        Else
            Me.Text = Me.Text & "y"
        End If

        ' Give the user a message about double-clicking.
        Me.Text = Me.Text & ". Double-click a record to go to the details screen."
        ' Set the cursor to Standard
        Cursor.Current = Cursors.Default

        ' Close the connection to the database.
        _connection.Close()
        ' Mark the connection as invalid by setting it to Nothing.
        _connection = Nothing

    End Sub

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
        ' Check to make sure that there IS data in the table before attempting to save changes.
        If m_dataSet.Tables(0).GetChanges IsNot Nothing Then
            If m_dataSet.Tables(0).GetChanges.Rows.Count > 0 Then
                Me.Save()
                Me.DirtyState = Enumerations.DirtyState.NotDirty
                ' If the user wants to close the form after saving, then close it.
                If CloseFormAfterSave Then Me.Close()
            End If
        End If

    End Sub

    Private Sub Save()

        Try
            ' The builder is never referenced again, but it must exist before Update so the
            ' adapter can generate INSERT, UPDATE and DELETE from the SELECT.
            Dim _dataCommandBuilder As New OleDb.OleDbCommandBuilder(m_dataAdapter)
            m_dataAdapter.Update(m_dataSet.Tables(0))
            ' The status message appears only when Update completes without an exception.
            Me.SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
        Catch ex As Exception
            ' Notify the user of the error(s) with MessageBox.Show, and set the RowError text for the rows with 
            ' errors (the grid itself will display the rows with errors appropriately).
            MessageBox.Show("An error occurred while trying to update the database:" & vbNewLine & _
                    ex.Message & vbNewLine & vbNewLine & "The rows with errors will appear in dark red.", _
                    "Database Errors", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DirtyState = Enumerations.DirtyState.IsDirty
        End Try

    End Sub

#End Region

#Region " Private Handlers "
    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

#End Region

#Region " Sub Methods "
    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)
        ' Both keys must exist in barTasks, as set in the designer.
        barTasks.Groups.Item(GroupName).Items(ItemName).Text = Text
        barTasks.Groups.Item(GroupName).Items(ItemName).Visible = True
    End Sub

    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        Me.Edit()
    End Sub
#End Region


End Class
