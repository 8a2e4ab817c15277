Imports System.Data.OleDb
Imports Janus.Windows.GridEX

''' <summary>
''' The list managers that frmMain opens for one table each (accounts, other contacts, mailing lists,
''' master client tasks, regions, standard fees, task types), on the pattern of frmCountryMgr: the
''' rows of GridSQL in gridManage, whose first column is the hidden ID; Add, Edit and Delete from
''' barTasks, the toolbar and the right-click menu; cells typed in an editable grid are saved through
''' an OleDbCommandBuilder when the window closes. Each manager gives its names, SQL and business
''' object, and either a detail dialog (ShowDetail) or new rows typed in the grid (AddGridRow).
''' </summary>
Public Class frmGridListMgrBase
    Inherits frmListMgrBase

    Private m_dataSet As DataSet
    Private m_dataAdapter As OleDbDataAdapter
    Private mstrGridSQL As String

    ''' <summary>
    ''' The name of the ApplicationClipboard property that Copy and Paste keep this manager's
    ''' copied row ID in; Nothing leaves Copy and Paste without action.
    ''' </summary>
    Protected ClipboardSlot As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The title is "Manage " and the plural name; a row count is added to it on each refresh.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture, ByVal argSingularName As String, ByVal argPluralName As String, _
                   ByVal argGridSQL As String, ByVal argDescription As String)
        MyBase.New(argCulture)
        InitializeComponent()
        Me.SingularName = argSingularName
        Me.PluralName = argPluralName
        Me.SingularToPluralConversionChars = "s"
        Me.Text = "Manage " & argPluralName
        Me.InitialTitleText = Me.Text
        Me.DocumentName = argPluralName
        mstrGridSQL = argGridSQL
        With barTasks.Groups("groupTasks")
            .Items("Add").Text = "Add New " & argSingularName
            .Items("Edit").Text = "Edit this " & argSingularName
            .Items("Delete").Text = "Delete this " & argSingularName
        End With
        barTasks.Groups("groupDetails").Items("Details").Text = argDescription
        Me.gridManage.ContextMenuStrip = Me.rightClick
    End Sub

    ''' <summary>
    ''' A new instance of the manager's business object, whose Delete removes a row by its ID.
    ''' </summary>
    Protected Overridable Function NewBusinessObject() As BusinessObject
        Return Nothing
    End Function

    ''' <summary>
    ''' Says whether the row may be deleted, telling the user why not.
    ''' </summary>
    Protected Overridable Function DeletionOK(ByVal argRow As GridEXRow) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The ID (hidden first cell) of the first selected record, Nothing when no record is selected.
    ''' </summary>
    Protected Function SelectedID() As String
        If gridManage.SelectedItems.Count = 0 Then Return Nothing
        If gridManage.SelectedItems(0).RowType <> RowType.Record Then Return Nothing
        Return gridManage.SelectedItems(0).GetRow.Cells(0).Text
    End Function

    ''' <summary>
    ''' Shows a detail dialog and refreshes every open manager of this kind when it returns OK.
    ''' </summary>
    Protected Sub ShowDetail(ByVal argDialog As Form)
        If argDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then RefreshList()
    End Sub

    ''' <summary>
    ''' Adds a row with a new ID to an editable grid and makes it current; it is saved with the
    ''' other grid edits.
    ''' </summary>
    Protected Sub AddGridRow(ByVal argColumn As String, ByVal argValue As String)
        Dim dr As DataRow = m_dataSet.Tables(0).NewRow()
        dr("ID") = Guid.NewGuid.ToString()
        dr(argColumn) = argValue
        m_dataSet.Tables(0).Rows.Add(dr)
        gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        gridManage.Row = gridManage.RowCount - 1
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Friend Overrides Function DoRightClick() As Boolean
        Return SelectedID() IsNot Nothing
    End Function

    Friend Overrides Sub Copy()
        If ClipboardSlot Is Nothing OrElse SelectedID() Is Nothing Then Exit Sub
        CallByName(frmMain.objCulture.ApplicationClipboardObject, ClipboardSlot, CallType.Let, SelectedID())
    End Sub

    ''' <summary>
    ''' Saves a copy of the copied row under a new ID, if that row still exists.
    ''' </summary>
    Friend Overrides Sub Paste()
        If ClipboardSlot Is Nothing Then Exit Sub
        Dim strID As String = CStr(CallByName(frmMain.objCulture.ApplicationClipboardObject, ClipboardSlot, CallType.Get))
        If strID Is Nothing Then Exit Sub

        Dim objRecord As BusinessObject = NewBusinessObject()
        If objRecord.RecordExists(strID) Then
            objRecord.ObjectID = strID
            Try
                objRecord.CopyRow()
            Catch ex As Exception
                MessageBox.Show("An error occurred while attempting to paste this record: " & ex.Message, _
                                "Cannot Paste Record", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MessageBox.Show("Cannot paste record because the source record no longer exists.", _
                            "Source Record Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        RefreshList()
    End Sub

    Friend Overrides Sub DeleteRecord()
        If gridManage.SelectedItems.Count = 0 Then Exit Sub
        If gridManage.SelectedItems.Count > 1 Then
            If MessageBox.Show("Really delete these " & CStr(gridManage.SelectedItems.Count) & " records?", "Confirm Delete", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        ElseIf MessageBox.Show("Really delete this record?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Each selected record is checked on its own; refused ones are skipped.
        Dim objRecord As BusinessObject = NewBusinessObject()
        For i As Integer = 0 To gridManage.SelectedItems.Count - 1
            If gridManage.SelectedItems(i).RowType = RowType.Record AndAlso DeletionOK(gridManage.SelectedItems(i).GetRow) Then
                objRecord.ObjectID = gridManage.SelectedItems(i).GetRow.Cells(0).Text
                objRecord.Delete()
            End If
        Next
        RefreshList()
    End Sub

    Friend Overrides Sub RefreshList()
        ' Every open manager of the same kind shows the change.
        For Each frmForm As Form In Application.OpenForms
            If frmForm.GetType() Is Me.GetType() Then CType(frmForm, frmGridListMgrBase).RefreshGrid()
        Next
    End Sub

    Friend Overrides Sub PrintList(ByVal argDocName As String)
        GridEXPrintDocument1.GridEX = Me.gridManage
        MyBase.PrintList(argDocName)
    End Sub

    Friend Overrides Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
        Dim dtChanges As DataTable = m_dataSet.Tables(0).GetChanges()
        If dtChanges IsNot Nothing AndAlso dtChanges.Rows.Count > 0 Then
            Try
                ' The builder gives the adapter the INSERT, UPDATE and DELETE for its SELECT.
                Dim cb As New OleDbCommandBuilder(m_dataAdapter)
                m_dataAdapter.Update(m_dataSet.Tables(0))
                Me.DirtyState = Enumerations.DirtyState.NotDirty
                barTasks.Groups("groupStatus").Items("Status").Text = "Data Saved"
                barTasks.Groups("groupStatus").Items("Status").Visible = True
            Catch ex As Exception
                MessageBox.Show("An error occurred while trying to update the database:" & vbNewLine & ex.Message, _
                                "Database Errors", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try
        End If
        If CloseFormAfterSave Then Me.Close()
    End Sub

    Private Sub frmGridListMgrBase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If mstrGridSQL IsNot Nothing Then RefreshGrid()
    End Sub

    Private Sub RefreshGrid()
        Dim intRow As Integer = gridManage.Row
        m_dataAdapter = New OleDbDataAdapter
        m_dataAdapter.SelectCommand = New OleDbCommand(mstrGridSQL, New OleDbConnection(frmMain.objCulture.DatabaseConnString))
        Dim dsRefreshed As New DataSet
        Try
            m_dataAdapter.Fill(dsRefreshed)
            m_dataSet = dsRefreshed
        Catch ex As OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, "Database Error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        gridManage.ClearStructure()
        gridManage.SetDataBinding(m_dataSet, m_dataSet.Tables(0).TableName)
        gridManage.RetrieveStructure()
        ' ID columns are keys, not for the user.
        For Each col As DataColumn In m_dataSet.Tables(0).Columns
            If col.ColumnName.EndsWith("ID") Then gridManage.RootTable.Columns(col.ColumnName).Visible = False
        Next
        If intRow >= 0 AndAlso intRow <= gridManage.RowCount - 1 Then gridManage.Row = intRow
        Me.DirtyState = Enumerations.DirtyState.NotDirty

        Dim intCount As Integer = m_dataSet.Tables(0).Rows.Count
        If intCount = 0 Then
            Me.Text = Me.InitialTitleText & " - 0 " & Me.PluralName
        ElseIf intCount = 1 Then
            Me.Text = Me.InitialTitleText & " - 1 " & Me.SingularName
        Else
            Me.Text = Me.InitialTitleText & " - " & intCount & " " & Me.SingularName & Me.SingularToPluralConversionChars
        End If
    End Sub

    Private Sub barTasks_ItemClick(ByVal sender As Object, ByVal e As Janus.Windows.ExplorerBar.ItemEventArgs) Handles barTasks.ItemClick
        Select Case e.Item.Key
            Case "Add"
                NewRecord()
            Case "Edit"
                EditRecord()
            Case "Delete"
                DeleteRecord()
            Case Else
                TaskClick(e.Item.Key)
        End Select
    End Sub

    ''' <summary>
    ''' A task item that a manager adds to barTasks beside Add, Edit and Delete.
    ''' </summary>
    Protected Overridable Sub TaskClick(ByVal argKey As String)
    End Sub

    Private Sub gridManage_CellValueChanged(ByVal sender As Object, ByVal e As ColumnActionEventArgs) Handles gridManage.CellValueChanged
        Me.DirtyState = Enumerations.DirtyState.IsDirty
    End Sub

    Private Sub gridManage_RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs) Handles gridManage.RowDoubleClick
        EditRecord()
    End Sub

End Class
