' Lists and maintains the ACCOUNTLEVEL2 rows (sub-accounts) that belong to one top-level account,
' in a grid. The constructor stores the parent account's ID and name, and the Load handler calls
' RefreshGrid(True), which queries the rows for that parent, binds them and sets the title. Add
' and Edit open a frmSubAccount dialog; when it returns OK, RefreshList re-queries every open
' instance of this form. Delete checks each selected row with AccountLevel2.DeletionOK before
' deleting it. Copy places the selected row's ID on the shared application clipboard, and Paste
' copies that record through AccountLevel2. SaveAllData writes in-grid edits through the adapter
' that RefreshGrid built, so RefreshGrid must have run first.
Option Explicit On

Imports System.Data.OleDb
Imports System.Text

#Region " frmSubAccountMgr "

Partial Public Class frmSubAccountMgr

#Region " Class-level Member Variables "
    ''' <summary>
    ''' Holds the data set from the last successful RefreshGrid; SaveAllData reads changes from its
    ''' first table.
    ''' </summary>
    Private m_dataSet As DataSet
    ''' <summary>
    ''' Recreated on every RefreshGrid call; SaveAllData generates its update commands from this
    ''' adapter's SELECT.
    ''' </summary>
    Private m_dataAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Parent account ID that filters every query here and is handed to the dialog for new
    ''' sub-accounts.
    ''' </summary>
    Private m_strLevel1AccountID As String
    Private m_strLevel1AccountName As String
#End Region

#Region " Constructors "

    ''' <summary>
    ''' The parent ID and name are fixed for the life of the form; the singular and plural names
    ''' feed the title built in RefreshGrid.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture, ByVal Level1AccountID As String, ByVal Level1AccountName As String)

        MyBase.new(argCulture)
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        m_strLevel1AccountID = Level1AccountID
        m_strLevel1AccountName = Level1AccountName
        SingularName = "Sub-Account"
        PluralName = "Sub-Accounts"
        ' RefreshGrid appends this to SingularName when the count is above one, giving
        ' "Sub-Accounts".
        SingularToPluralConversionChars = "s"
        Me.InitialTitleText = Me.Text
        Me.DocumentName = "Sub-Accounts"
        lblDescr.Text += " " & m_strLevel1AccountName
        'This should always be the last line of Sub New()
        gridManage.ContextMenuStrip = Me.rightClick
    End Sub
#End Region

#Region " Overridden subroutines "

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
    ''' RefreshGrid reloads only this instance, not other open managers.
    ''' </summary>
    Friend Overrides Sub Paste()

        PasteRow()
        RefreshGrid()

    End Sub

    Private Sub CopyRow()

        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Cell 0 holds ID because the SELECT lists ID first; only the first selected row is
        ' copied.
        frmMain.objCulture.ApplicationClipboardObject.ClipboardSubAcct = gridManage.SelectedItems(0).GetRow.Cells(0).Text

    End Sub

    Friend Overrides Sub ExportList()

        ' Uses the same parent filter as RefreshGrid but leaves out the ID columns. Double quotes
        ' in the ID are doubled inside the quoted literal, so A"B becomes "A""B". The text is
        ' placed in ListSQL before the base export runs.
        Dim sbSQL As New StringBuilder

        sbSQL.Append("SELECT ACCOUNTLEVEL2.AccountName AS [Sub-Account Name], ACCOUNTLEVEL2.Description, ")
        sbSQL.Append("ACCOUNTLEVEL2.GLCode as [GL Code] FROM ACCOUNTLEVEL2 WHERE ACCOUNTLEVEL2.ParentAccountID = """ & _
                     Replace(m_strLevel1AccountID, """", """""") & """ ORDER BY ACCOUNTLEVEL2.AccountName")
        Me.ListSQL = sbSQL.ToString()

        MyBase.ExportList()

    End Sub

    Private Sub PasteRow()

        ' If nothing has been copied, Paste does nothing.
        If frmMain.objCulture.ApplicationClipboardObject.ClipboardSubAcct Is Nothing Then Exit Sub

        Dim objSource As New AccountLevel2(frmMain.objCulture)

        ' Existence is checked first, so a source deleted since the copy shows a message instead
        ' of reaching CopyRow.
        If objSource.RecordExists(frmMain.objCulture.ApplicationClipboardObject.ClipboardSubAcct) Then

            objSource.ObjectID = frmMain.objCulture.ApplicationClipboardObject.ClipboardSubAcct
            Try
                objSource.CopyRow()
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

        Dim objForm As Form
        ' Matching on the type name reaches every open sub-account manager, including those opened
        ' for other parent accounts.
        For Each objForm In Application.OpenForms()
            If objForm.GetType.ToString = Me.GetType().ToString Then
                DirectCast(objForm, frmSubAccountMgr).RefreshGrid()
            End If
        Next

    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)

        ' The print document is pointed at this grid before the base class prints.
        GridEXPrintDocument1.GridEX = Me.gridManage
        MyBase.PrintList(argDocName)
    End Sub

    ''' <summary>
    ''' Allows the context menu only when the first selected row is a data record rather than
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


#End Region

#Region " barSupplierTasks_ItemClick "
    Private Sub barSupplierTasks_ItemClick(ByVal sender As System.Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick

        ' Item keys other than these three are ignored.
        Select Case e.Item.Key

            Case "Add"
                Add()
            Case "Delete"
                Delete()
            Case "Edit"
                Edit()
        End Select
    End Sub

#End Region

#Region " Add "

    Private Sub Add()

        ' New mode passes no record ID; the parent ID makes the new row belong to this account.
        Dim frm As New frmSubAccount(Enumerations.DialogMode.NewRecord, m_strLevel1AccountID, Nothing)
        Dim dr As DialogResult = frm.ShowDialog(Me)
        ' The result is captured before the dialog is disposed, then used to decide whether to
        ' refresh.
        frm.Dispose()

        If dr = Windows.Forms.DialogResult.OK Then

            RefreshList()

        End If

    End Sub

#End Region

#Region " Edit "

    Private Sub Edit()

        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        ' Cell 1 is ParentAccountID and cell 0 is ID, per the SELECT column order.
        Dim frm As New frmSubAccount(Enumerations.DialogMode.EditRecord, gridManage.SelectedItems(0).GetRow.Cells(1).Text, gridManage.SelectedItems(0).GetRow.Cells(0).Text)
        Dim dr As DialogResult = frm.ShowDialog(Me)
        frm.Dispose()

        If dr = Windows.Forms.DialogResult.OK Then

            RefreshList()

        End If

    End Sub

#End Region

#Region " Delete "

    Private Sub Delete()

        ' One confirmation covers the whole selection; Button2 makes No the default.
        If gridManage.SelectedItems.Count = 0 Then Exit Sub

        'Warn the user, ONCE, about the impending deletions
        If gridManage.SelectedItems.Count > 1 Then
            If MessageBox.Show("Really delete these " & CStr(gridManage.SelectedItems.Count) & " records?", "Confirm Delete", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Else
            If MessageBox.Show("Really delete this record?", "Confirm Delete", _
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        ' A single AccountLevel2 object is reused, with ObjectID set again for each row.
        Dim objSubAcct As New AccountLevel2(frmMain.objCulture)
        Dim intCount As Integer
        Dim references As Enumerations.SubAccountReferentialIntegrities

        'Delete the selected records
        For intCount = 0 To gridManage.SelectedItems.Count - 1

            ' references is read after this call to pick the message. A blocked row is skipped
            ' with a warning and the loop goes on to the remaining rows.
            If Not AccountLevel2.DeletionOK(gridManage.SelectedItems(intCount).GetRow.Cells(0).Text, _
                                                frmMain.objCulture.DatabaseConnString, references) Then
                If references = Enumerations.SubAccountReferentialIntegrities.AccountingEntryIncome Then
                    MessageBox.Show(gridManage.SelectedItems(intCount).GetRow.Cells("Sub-Account Name").Text _
                                    & " cannot be deleted because it is referenced by one or more Income Accounting Entry records.", _
                                    "Sub-Account linked to Income Entries", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ElseIf references = Enumerations.SubAccountReferentialIntegrities.AccountingEntryExpense Then
                    MessageBox.Show(gridManage.SelectedItems(intCount).GetRow.Cells("Sub-Account Name").Text _
                                    & " cannot be deleted because it is referenced by one or more Expense Accounting Entry records.", _
                                    "Sub-Account linked to Expense Entries", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    MessageBox.Show(gridManage.SelectedItems(intCount).GetRow.Cells("Sub-Account Name").Text _
                                    & " cannot be deleted because it is referenced by other entries in the program.", _
                                    "Sub-Account Has References", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                objSubAcct.ObjectID = gridManage.SelectedItems(intCount).GetRow.Cells(0).Text
                objSubAcct.Delete()
            End If

        Next

        ' Refreshes once after all deletions, even if some rows were skipped.
        RefreshList()

    End Sub

#End Region


#Region " RefreshGrid "

    Private Sub frmMgrForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' True applies the default column layout on first load.
        RefreshGrid(True)

    End Sub

    ''' <summary>
    ''' When argResetColumns is False, the column widths and current row index are saved first,
    ''' because ClearStructure and RetrieveStructure rebuild the columns with defaults.
    ''' </summary>
    Private Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)

        Me.SuspendLayout()

        Dim intNameWidth As Integer
        Dim intDescriptionWidth As Integer
        Dim intGLCodeWidth As Integer
        Dim intCurrentRow As Integer

        If argResetColumns = False Then
            intNameWidth = Me.gridManage.RootTable.Columns("Sub-Account Name").Width
            intDescriptionWidth = Me.gridManage.RootTable.Columns("Description").Width
            intGLCodeWidth = Me.gridManage.RootTable.Columns("GL Code").Width
            intCurrentRow = Me.gridManage.Row
        End If


        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim conn As New OleDbConnection
        m_dataAdapter = New OleDbDataAdapter
        Dim dsRefreshed As New DataSet

        Dim sbSQL As New StringBuilder

        sbSQL.Append("SELECT ACCOUNTLEVEL2.ID, ACCOUNTLEVEL2.ParentAccountID, ACCOUNTLEVEL2.AccountName AS [Sub-Account Name], ACCOUNTLEVEL2.Description, ")
        ' Quotes in the parent ID are doubled as in ExportList. ID and ParentAccountID are
        ' selected but hidden below.
        sbSQL.Append("ACCOUNTLEVEL2.GLCode as [GL Code] FROM ACCOUNTLEVEL2 WHERE ACCOUNTLEVEL2.ParentAccountID = """ & _
                     Replace(m_strLevel1AccountID, """", """""") & """ ORDER BY ACCOUNTLEVEL2.AccountName")

        conn.ConnectionString = frmMain.objCulture.DatabaseConnString
        m_dataAdapter.SelectCommand = New OleDb.OleDbCommand(sbSQL.ToString, conn)

        Try
            ' m_dataSet is replaced only if Fill succeeds; on an OleDbException the previous data
            ' set and grid stay as they were.
            m_dataAdapter.Fill(dsRefreshed)
            m_dataSet = dsRefreshed
        Catch ex As OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, _
                                "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Layout and cursor are restored before the early exit, matching the normal path.
            Me.ResumeLayout()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        ' The structure is cleared and retrieved again so the columns match the newly filled
        ' table.
        Me.gridManage.ClearStructure()
        Me.gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        Me.gridManage.RetrieveStructure()

        If argResetColumns Then
            Me.gridManage.RootTable.Columns("ID").Visible = False
            Me.gridManage.RootTable.Columns("ParentAccountID").Visible = False
            Me.gridManage.RootTable.Columns("Sub-Account Name").Width = 125
            Me.gridManage.RootTable.Columns("Description").Width = 125
            Me.gridManage.RootTable.Columns("GL Code").Width = 90
        Else
            Me.gridManage.CurrentTable.Columns("ID").Visible = False
            Me.gridManage.CurrentTable.Columns("ParentAccountID").Visible = False
            Me.gridManage.RootTable.Columns("Sub-Account Name").Width = intNameWidth
            Me.gridManage.RootTable.Columns("Description").Width = intDescriptionWidth
            Me.gridManage.RootTable.Columns("GL Code").Width = intGLCodeWidth
            ' The old row is restored only if it is still in range. For example, row 4 with three
            ' rows left (RowCount 3) gives 4 > 2, so it is not restored.
            If intCurrentRow <= (Me.gridManage.RowCount - 1) Then Me.gridManage.Row = intCurrentRow
        End If


        Me.ResumeLayout()

        ' Title examples: 0 rows gives "0 Sub-Accounts", 1 gives "1 Sub-Account", 3 gives "3
        ' Sub-Accounts", each followed by "for top-level Account" and the name.
        If m_dataSet.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName & _
                      " for top-level Account " & m_strLevel1AccountName & "."
        Else
            Me.Text = Me.InitialTitleText & " - " & CStr(m_dataSet.Tables(0).Rows.Count) & _
                      " " & Me.SingularName
            If m_dataSet.Tables(0).Rows.Count > 1 Then Me.Text &= Me.SingularToPluralConversionChars
            Me.Text &= " for top-level Account " & m_strLevel1AccountName & "."
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

        ' Fill opens and closes a closed connection itself, so closing it here only makes sure it
        ' is closed.
        conn.Close()
        conn = Nothing

    End Sub


#End Region

#Region " SaveAllData "

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)

        ' GetChanges returns Nothing when there are no pending changes, which the next check
        ' handles.
        Dim changes As DataTable = m_dataSet.Tables(0).GetChanges()

        ' The cells typed in the grid are written back through the adapter's SELECT.
        If changes IsNot Nothing AndAlso changes.Rows.Count > 0 Then
            Try
                ' The builder attaches to the adapter and derives INSERT, UPDATE and DELETE
                ' commands from its SELECT, which includes the ID column.
                Dim cb As New OleDbCommandBuilder(m_dataAdapter)
                m_dataAdapter.Update(m_dataSet.Tables(0))
                SetExplorerBarStatusItem("groupStatus", "Status", "Data Saved")
            Catch ex As Exception
                MessageBox.Show("An error occurred while trying to update the database:" & vbCrLf & ex.Message, _
                                "Database Errors", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
        End If

        ' Reached when the save succeeds or there was nothing to save; on an error the method
        ' exits earlier, so the form stays dirty and open.
        Me.DirtyState = Enumerations.DirtyState.NotDirty
        If CloseFormAfterSave Then Me.Close()

    End Sub

#End Region

#Region " gridManage_CellValueChanged "

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles gridManage.CellValueChanged

        ' Any cell edit marks the form dirty so SaveAllData has work to do.
        Me.DirtyState = Enumerations.DirtyState.IsDirty

    End Sub

#End Region

#Region " SetExplorerBarStatusItem "

    Private Sub SetExplorerBarStatusItem(ByVal GroupName As String, ByVal ItemName As String, ByVal Text As String)

        ' The group and item are looked up by key and the item is made visible along with its new
        ' text.
        Me.barTasks.Groups(GroupName).Items(ItemName).Text = Text
        Me.barTasks.Groups(GroupName).Items(ItemName).Visible = True
    End Sub

#End Region

#Region " gridManage_RowDoubleClick "
    ''' <summary>
    ''' Double-clicking a row works the same as choosing Edit.
    ''' </summary>
    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridManage.RowDoubleClick
        Edit()
    End Sub

#End Region

End Class

#End Region
