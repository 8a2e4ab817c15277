Imports Janus.Windows.ExplorerBar
Imports System.ComponentModel

Public Class frmProvinceMgr
    Inherits DorvaTor.frmListMgrBase

    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDb.OleDbDataAdapter

    Public Sub New(ByRef argCulture As Culture)

        'constructor
        MyBase.New(argCulture)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.

        ' ---------------------------------------------------
        ' Set properties needed by frmListMgrBase
        ' ---------------------------------------------------
        Me.SingularName = "State / Province"
        Me.PluralName = "States / Provinces"
        Me.SingularToPluralConversionChars = "s"
        ' This must come after InitializeComponent, which sets Text to "Manage States /
        ' Provinces". RefreshGrid always rebuilds the title from this saved value, so counts do
        ' not pile up over repeated refreshes.
        Me.InitialTitleText = Me.Text
        Me.DocumentName = "States / Provinces"

        ' ---------------------------------------------------
        ' For every datagridview that needs a right click
        ' menu, create a reference to the ContextMenuStrip
        ' in the base class
        ' ---------------------------------------------------
        Me.gridManage.ContextMenuStrip = Me.rightClick

    End Sub

    ''' <summary>
    ''' Only the first selected item is checked. Country group rows, and an empty selection, get no
    ''' menu.
    ''' </summary>
    Friend Overrides Function DoRightClick() As Boolean

        ' ---------------------------------------------------
        ' Don't show the right-click menu unless the
        ' right-clicked row is currently selected
        '
        ' If there are no items in the grid, return false so
        ' no menu is shown
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems.Count > 0 Then

            ' ---------------------------------------------------
            ' A data row is selected, so show the menu
            ' ---------------------------------------------------
            If Me.gridManage.SelectedItems(0).RowType = Janus.Windows.GridEX.RowType.Record Then
                Return True
            Else
                ' ---------------------------------------------------
                ' Don't show a menu for anything other than data rows
                ' ---------------------------------------------------
                Return False
            End If
        Else
            Return False
        End If

    End Function

    Friend Overrides Sub EditRecord()
        Me.[Edit]()

    End Sub

    Friend Overrides Sub NewRecord()
        Me.Add()

    End Sub

    Friend Overrides Sub DeleteRecord()
        Me.Delete()

    End Sub

    Friend Overrides Sub Copy()
        CopyRow()

    End Sub

    Friend Overrides Sub Paste()
        PasteRow()
        ' This refreshes only this instance, not every open manager. It runs even when the paste
        ' exited early or failed.
        RefreshGrid()

    End Sub

    Friend Overrides Sub ExportList()

        Dim stringSQL As New System.Text.StringBuilder

        ' This uses the same join and ordering as the grid select, but without the ID column, so
        ' the key does not appear in the export.
        stringSQL.Append("SELECT PROVINCE.Name AS [State / Province Name], PROVINCE.Abbreviation as [Abbreviation], COUNTRY.Abbreviation as [Country] ")
        stringSQL.Append("FROM COUNTRY INNER JOIN PROVINCE ON COUNTRY.ID = PROVINCE.CountryID ORDER BY COUNTRY.Abbreviation, PROVINCE.Name;")

        Me.ListSQL = stringSQL.ToString()

        ' ListSQL must be set before the base export runs.
        MyBase.ExportList()

    End Sub

    Private Sub CopyRow()

        ' ---------------------------------------------------
        ' Exit if nothing is selected
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Exit if the selected item isn't a data row
        ' Safe to assume first cell contains state / province ID
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then
            Exit Sub
        End If

        ' Cells(0) is the hidden ID column, because ID comes first in the select used by
        ' RefreshGrid. The ID is stored as text, not the displayed name.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardProvince = Me.gridManage.SelectedItems(0).GetRow().Cells(0).Text

    End Sub

    Private Sub PasteRow()

        ' ---------------------------------------------------
        ' Exit if there is no state / province stored in
        ' the application clipboard
        ' ---------------------------------------------------
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardProvince Is Nothing Then
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Declare a new state / province object
        ' ---------------------------------------------------
        Dim objProvince As New DorvaTor.Province(frmMain.objCulture)

        ' ---------------------------------------------------
        ' Exit if the record to be pasted no longer
        ' exists
        ' ---------------------------------------------------
        If objProvince.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardProvince) = False Then
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                                "Source Record Not Found", _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Error)
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Initialize the object with the item from
        ' the clipboard
        ' ---------------------------------------------------
        objProvince.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardProvince
        Try
            ' Any exception from the copy is shown to the user and swallowed. Paste still
            ' refreshes the grid afterwards.
            objProvince.CopyRow()
        Catch ex As Exception
            MessageBox.Show("An error occurred while attempting to paste this record: " + ex.Message, _
                           "Cannot Paste Record", _
                           MessageBoxButtons.OK, _
                           MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Every open frmProvinceMgr is refreshed, including this one, so all instances show the
    ''' change. Types are compared by full type name.
    ''' </summary>
    Friend Overrides Sub RefreshList()

        ' ---------------------------------------------------
        ' Get array of all open forms
        ' ---------------------------------------------------
        Dim openForms As FormCollection = Application.OpenForms

        ' ---------------------------------------------------
        ' Loop through the array of open forms, searching for
        ' one that is the same type as this one
        ' ---------------------------------------------------
        Dim each_form As Form
        Dim this_form As frmProvinceMgr

        ' ---------------------------------------------------
        ' Loop through the child windows
        ' ---------------------------------------------------
        For Each each_form In openForms
            ' Window must also be the same class, not just the same name
            If each_form.[GetType]().ToString() = Me.[GetType]().ToString() Then
                ' Cast the form
                this_form = DirectCast(each_form, frmProvinceMgr)
                ' Refresh the grid
                this_form.RefreshGrid()
            End If
        Next each_form

    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)

        ' ---------------------------------------------------
        ' Set the reference to the correct gridEX control
        ' ---------------------------------------------------
        GridEXPrintDocument1.GridEX = Me.gridManage

        ' ---------------------------------------------------
        ' Let the base form class do the printing
        ' ---------------------------------------------------
        MyBase.PrintList(argDocName)

    End Sub

    ''' <summary>
    ''' The Case keys must match the Key values given to the explorer bar items in the designer.
    ''' </summary>
    Private Sub barSupplierTasks_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick

        ' ---------------------------------------------------
        ' Execute the function that corresponds to the
        ' item clicked
        ' ---------------------------------------------------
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

        ' ---------------------------------------------------
        ' Display the Detail form in add mode
        ' ---------------------------------------------------
        Dim frmDetail As New frmProvince(Enumerations.DialogMode.NewRecord, Nothing)
        ' The list is reloaded only when the detail dialog returns OK.
        If frmDetail.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If

    End Sub

    Private Sub [Edit]()

        ' ---------------------------------------------------
        ' Exit if nothing is selected
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Exit if the selected item isn't a data row
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Edit the selected item
        ' ---------------------------------------------------
        Dim frmDetail As New frmProvince(Enumerations.DialogMode.EditRecord, Me.gridManage.SelectedItems(0).GetRow().Cells(0).Text)
        If frmDetail.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            RefreshList()
        End If

    End Sub

    Private Sub [Delete]()

        ' ---------------------------------------------------
        ' Exit if nothing is selected
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' ---------------------------------------------------
        ' Confirm the deletion
        ' ---------------------------------------------------
        If Me.gridManage.SelectedItems.Count > 1 Then
            ' The count comes from the selection, so three selected rows give "Really delete these
            ' 3 records?". Button2 makes No the default answer.
            If MessageBox.Show("Really delete these " + CStr(Me.gridManage.SelectedItems.Count) + " records?", _
                "Confirm Delete", _
                MessageBoxButtons.YesNo, _
                MessageBoxIcon.Question, _
                MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                ' -----------------------------------
                ' No was clicked
                ' -----------------------------------            
                Exit Sub
            End If
        Else
            If MessageBox.Show("Really delete this record?", _
                           "Confirm Delete", _
                           MessageBoxButtons.YesNo, _
                           MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
                ' -----------------------------------
                ' No was clicked
                ' -----------------------------------            
                Exit Sub
            End If
        End If

        ' ---------------------------------------------------
        ' Create a new instance of the object
        ' ---------------------------------------------------
        Dim objProvince As New DorvaTor.Province(frmMain.objCulture)

        Dim i As Integer
        Dim iEnum As Enumerations.ProvinceReferentialIntegrities

        ' ---------------------------------------------------
        ' Loop thru the selected items
        ' ---------------------------------------------------
        For i = 0 To Me.gridManage.SelectedItems.Count - 1

            If Me.gridManage.SelectedItems(i).RowType <> Janus.Windows.GridEX.RowType.Record Then
                Continue For
            End If

            ' ---------------------------------------------------
            ' Make sure the item is deletable, and if so, delete
            ' ---------------------------------------------------
            If Province.DeletionOK(Me.gridManage.SelectedItems(i).GetRow().Cells(0).Text, frmMain.objCulture.DatabaseConnString, iEnum) = False Then
                ' iEnum is only read after DeletionOK returns False, where it picks the message to
                ' show.
                Select Case iEnum
                    Case Enumerations.ProvinceReferentialIntegrities.Customer
                        ' "State / Province Name" must match the alias in the grid select.
                        MessageBox.Show(Me.gridManage.SelectedItems(i).GetRow().Cells("State / Province Name").Text + _
                            " cannot be deleted because it is referenced by one or more Client records.", _
                            "Province linked to Clients", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
                    Case Else
                        MessageBox.Show(Me.gridManage.SelectedItems(i).GetRow().Cells("State / Province Name").Text + _
                            " cannot be deleted because it is referenced by other entries in the program.", _
                            "Province Has References", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
                End Select
            Else
                objProvince.ObjectID = Me.gridManage.SelectedItems(i).GetRow().Cells(0).Text
                ' The grid is not refreshed until the loop ends, so SelectedItems keeps indexing
                ' the same rows throughout. A single Province object is reused, with only ObjectID
                ' changed for each row.
                objProvince.Delete()
            End If
        Next i

        ' ---------------------------------------------------
        ' Update the display
        ' ---------------------------------------------------
        RefreshList()

    End Sub

    Private Sub frmMgrForm_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles MyBase.Load
        ' The first load must reset the columns. With argResetColumns False, RefreshGrid reads
        ' existing column widths, and those columns do not exist before the grid is first bound.
        RefreshGrid(True)

    End Sub

    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)

        ' ---------------------------------------------------
        ' This procedure fills the datagridview with the list
        ' of provinces / states.  It fills a dataset
        ' with a datatable and binds the datagridview
        ' to that table, and then sets some display properties.
        '
        ' Called from the form's Load event, and after the
        ' user adds a record.
        ' ---------------------------------------------------

        ' ---------------------------------------------------
        ' First, suspend layout to prevent a massive amount
        ' of processing as the grid is modified
        ' ---------------------------------------------------
        Me.SuspendLayout()

        ' ---------------------------------------------------
        ' Record the current column widths only if we are not
        ' resetting them
        ' Also record which row is selected so that it can be
        ' re-selected after the refresh
        ' ---------------------------------------------------
        Dim intStateNameColumnWidth As Integer
        Dim intProvinceAbbrColumnWidth As Integer
        Dim intRowSelected As Integer
        ' This branch requires the grid to be bound already. Columns("State / Province Name") and
        ' Columns("Abbreviation") must exist from a prior refresh.
        If argResetColumns = False Then
            intStateNameColumnWidth = Me.gridManage.RootTable.Columns("State / Province Name").Width
            intProvinceAbbrColumnWidth = Me.gridManage.RootTable.Columns("Abbreviation").Width
            ' This is a row position, not a record ID. After records are added or removed, the
            ' same position can land on a different record.
            intRowSelected = Me.gridManage.Row
        End If

        ' ---------------------------------------------------
        ' Clear the dataset, put a wait cursor up,
        ' and create the data connection objects
        ' ---------------------------------------------------
        Cursor.Current = Cursors.WaitCursor
        ' A new adapter and dataset are created on every refresh. Any edits still pending in the
        ' previous dataset are dropped here, and Save works with the adapter from the latest
        ' refresh.
        Dim objConnection As New OleDb.OleDbConnection()
        m_dataAdapter = New OleDb.OleDbDataAdapter()
        m_dataSet = New DataSet()

        ' ---------------------------------------------------
        ' Use a StringBuilder to manipulate the Import SQL
        ' ---------------------------------------------------
        Dim stringSQL As New System.Text.StringBuilder

        ' PROVINCE.ID must stay the first column. CopyRow, Edit and Delete read the record key
        ' from Cells(0), and the command builder in Save needs the key column in this select. The
        ' other aliases are looked up by name elsewhere, so they must keep their exact text.
        stringSQL.Append("SELECT PROVINCE.ID, PROVINCE.Name AS [State / Province Name], PROVINCE.Abbreviation as [Abbreviation], COUNTRY.Abbreviation as [Country] ")
        stringSQL.Append("FROM COUNTRY INNER JOIN PROVINCE ON COUNTRY.ID = PROVINCE.CountryID ORDER BY COUNTRY.Abbreviation, PROVINCE.Name;")

        ' ---------------------------------------------------
        ' Set the connection string and create the data
        ' retrieval command
        ' ---------------------------------------------------
        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        ' Fill opens the connection when it is closed and closes it again afterwards. The Close
        ' call at the end therefore runs on an already closed connection.
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(stringSQL.ToString(), objConnection)

        ' ---------------------------------------------------
        ' Fill the dataset; exit if problem
        ' ---------------------------------------------------
        Try
            ' Only OleDbException is caught here. Any other exception from Fill propagates to the
            ' caller.
            m_dataAdapter.Fill(m_dataSet)
        Catch ex As OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " + ex.Message, _
                            "Database Error", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Error)
            Me.ResumeLayout()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        ' ---------------------------------------------------
        ' Clear the default structure on the grid; otherwise,
        ' we would be unable to hide the column containing
        ' the primary key
        ' ---------------------------------------------------
        Me.gridManage.ClearStructure()

        ' ---------------------------------------------------
        ' Set the grid's data source to the dataset's
        ' single data table
        ' ---------------------------------------------------
        Me.gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)

        ' ---------------------------------------------------
        ' Retrieve the column structure, or else the
        ' customizations we are about to make won't work
        ' ---------------------------------------------------
        Me.gridManage.RetrieveStructure()

        ' ---------------------------------------------------
        ' Hide the ID, set the column widths only if we
        ' are resetting them
        ' Otherwise, reset them from the previous
        ' values that were saved away before the
        ' refresh
        ' ---------------------------------------------------
        If argResetColumns Then
            ' The ID stays in the data so it can be read from Cells(0), but it is hidden from
            ' view. Both visible columns start at 125 pixels wide.
            Me.gridManage.RootTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("State / Province Name").Width = 125
            Me.gridManage.RootTable.Columns("Abbreviation").Width = 125
            ' Country is hidden because the rows are grouped by it below, and each group row
            ' already shows the country abbreviation.
            Me.gridManage.CurrentTable.Columns("Country").Visible = False
        Else
            Me.gridManage.CurrentTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("State / Province Name").Width = intStateNameColumnWidth
            Me.gridManage.RootTable.Columns("Abbreviation").Width = intProvinceAbbrColumnWidth
            Me.gridManage.CurrentTable.Columns("Country").Visible = False
            ' The saved position is restored only when it is still within the row count. If the
            ' list shrank past it, no row is re-selected.
            If intRowSelected <= Me.gridManage.RowCount - 1 Then
                Me.gridManage.Row = intRowSelected
            End If
        End If

        ' ---------------------------------------------------
        ' Add a group on the Country column
        ' ---------------------------------------------------
        Me.gridManage.RootTable.Groups.Add(New Janus.Windows.GridEX.GridEXGroup(Me.gridManage.RootTable.Columns("Country")))

        'Show the grid
        Me.ResumeLayout()

        ' ---------------------------------------------------
        ' Update the title bar
        ' ---------------------------------------------------
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            Cursor.Current = Cursors.Default
            ' The title text gives a worked result for each count. Zero gives "Manage States /
            ' Provinces - 0 States / Provinces", 12 gives "... - 12 States / Provinces", and 1
            ' gives "... - 1 State / Province".
            Me.Text = InitialTitleText + " - 0 " + Me.PluralName
        ElseIf m_dataSet.Tables(0).Rows.Count > 1 Then
            Me.Text = InitialTitleText + " - " + _
                CStr(m_dataSet.Tables(0).Rows.Count) + " " + Me.PluralName
        Else
            Me.Text = InitialTitleText + " - " + _
                CStr(m_dataSet.Tables(0).Rows.Count) + " " + Me.SingularName
        End If

        Me.Text = Me.Text + ". Double-click a record to go to the details screen."

        ' ---------------------------------------------------
        ' Release the mouse pointer and close the connection
        ' ---------------------------------------------------
        Cursor.Current = Cursors.Default
        objConnection.Close()
        objConnection = Nothing

    End Sub

    ''' <summary>
    ''' With no pending changes in the table nothing happens here, and the form is not closed by
    ''' this method. GetChanges returns Nothing when there are no changes, which is why that case is
    ''' checked first.
    ''' </summary>
    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)

        ' ---------------------------------------------------
        ' Check to see whether we need to save before
        ' By checking for changes in the datatable
        ' ---------------------------------------------------
        Dim changes As DataTable = m_dataSet.Tables(0).GetChanges()
        If Not changes Is Nothing Then
            ' ---------------------------------------------------
            ' Changes detected.  Save and set the dirty flag
            ' ---------------------------------------------------
            If changes.Rows.Count > 0 Then
                Me.Save()
                ' The dirty flag is cleared after Save returns. The close is requested only when
                ' changes existed.
                Me.DirtyState = Enumerations.DirtyState.NotDirty
                If CloseFormAfterSave = True Then
                    Me.Close()
                End If
            End If
        End If

    End Sub

    Private Sub Save()

        Try

            ' ---------------------------------------------------
            ' Create a new commandbuilder, tell adapter
            ' to update the database
            ' ---------------------------------------------------
            Dim objCommand As New OleDb.OleDbCommandBuilder(m_dataAdapter)
            m_dataAdapter.Update(m_dataSet.Tables(0))

            ' ---------------------------------------------------
            ' Update the explorer bar status area
            ' ---------------------------------------------------
            SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")

        Catch Ex As Exception
            ' ---------------------------------------------------
            ' Something went wrong
            ' ---------------------------------------------------
            MessageBox.Show("An error occurred while trying to update the database:" + Chr(13) + Chr(10) + _
                             Ex.Message + Chr(13) + Chr(10) + Chr(13) + Chr(10) + _
                             "The rows with errors will appear in dark red.", _
                             "Database Errors", _
                             MessageBoxButtons.OK, _
                             MessageBoxIcon.Exclamation)

            ' ---------------------------------------------------
            ' Turn on the dirty flag
            ' ---------------------------------------------------
            Me.DirtyState = Enumerations.DirtyState.IsDirty
        End Try

    End Sub

    ''' <summary>
    ''' Any cell edit marks the form dirty so that SaveAllData has a reason to look for changes.
    ''' </summary>
    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged

        ' ---------------------------------------------------
        ' Set the dirty flag                                        
        ' ---------------------------------------------------
        Me.DirtyState = Enumerations.DirtyState.IsDirty

    End Sub

    ''' <summary>
    ''' GroupName and ItemName must be keys defined in the designer, such as "groupStatus" and
    ''' "Status".
    ''' </summary>
    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)

        ' ---------------------------------------------------
        ' Set the explorer bar status area
        ' ---------------------------------------------------
        barTasks.Groups(GroupName).Items(ItemName).Text = Text
        barTasks.Groups(GroupName).Items(ItemName).Visible = True

    End Sub

    ''' <summary>
    ''' Edit ignores non-record rows, so double-clicking a country group row does nothing.
    ''' </summary>
    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick

        ' ---------------------------------------------------
        ' Edit the selected province
        ' ---------------------------------------------------
        [Edit]()

    End Sub


End Class
