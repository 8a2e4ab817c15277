Imports System.Collections.Specialized
Imports System.Data.OleDb
Imports Janus.Windows.GridEX

''' <summary>
''' The grid of a client or listing tab (tabClients, tabHotProspects, tabListed, tabSold,
''' tabPurchased, tabContactHistory, tabCustomFields). It loads the tab's rows, keeps the user's
''' grouping, sort, column widths and filter over a refresh through the tab base, shows the record
''' count, hides the ID columns, opens a double-clicked row through the tab's Edit, and opens the
''' client window on a row.
''' </summary>
Friend Class ClientTabGrid

    Private ReadOnly m_tab As tabTabBase
    Private ReadOnly m_grid As GridEX
    Private ReadOnly m_singularName As String
    Private m_sortColumn As String
    Private m_columnWidths As StringCollection

    Friend Sub New(ByVal tab As tabTabBase, ByVal grid As GridEX, ByVal singularName As String)
        m_tab = tab
        m_grid = grid
        m_singularName = singularName
        grid.ContextMenuStrip = tab.rightClick
        AddHandler grid.RowDoubleClick, Sub(sender As Object, e As RowActionEventArgs) tab.EditTab()
    End Sub

    ''' <summary>Rows of a query whose ? marks take the values in order.</summary>
    Friend Shared Function ReadTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim objAdapter As New OleDbDataAdapter()
        objAdapter.SelectCommand = New OleDbCommand(sql, New OleDbConnection(frmMain.objCulture.DatabaseConnString))
        For Each objValue As Object In values
            objAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
        Next
        Dim objData As New DataSet
        objAdapter.Fill(objData)
        Return objData.Tables(0)
    End Function

    ''' <summary>
    ''' Loads the rows. On a reload, the grouping, sort, widths and filter the user set come back.
    ''' </summary>
    Friend Sub Load(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim blnReload As Boolean = m_grid.RootTable.Columns.Count > 0
        If blnReload Then
            m_tab.RememberGroups(m_grid)
            m_tab.RememberFilters(m_grid)
            m_tab.SaveSortColumnToConfigFile(m_sortColumn, m_grid)
            m_tab.SaveColumnWidthsToConfigFile(m_columnWidths, m_grid)
        End If

        Dim objTable As DataTable = ReadTable(sql, values)
        m_grid.ClearStructure()
        m_grid.SetDataBinding(objTable, "")
        m_grid.RetrieveStructure()
        ' The keys stay in the rows for Edit and Delete; they mean nothing to the user.
        For Each objColumn As GridEXColumn In m_grid.RootTable.Columns
            If objColumn.Key.EndsWith("ID") Then objColumn.Visible = False
        Next

        If blnReload Then
            m_tab.RestoreGroups(m_grid)
            m_tab.InitializeSortColumnFromConfigFile(m_sortColumn, m_grid)
            m_tab.InitializeColumnWidthsFromConfigFile(m_columnWidths, m_grid)
            m_tab.RestoreFilters(m_grid)
        End If
        m_tab.ShowRecordCount(m_grid, m_singularName, m_grid.RootTable.FilterCondition IsNot Nothing)
    End Sub

    ''' <summary>The given column of each selected record row.</summary>
    Friend Function SelectedValues(ByVal columnKey As String) As List(Of String)
        Dim colValues As New List(Of String)
        For Each objItem As GridEXSelectedItem In m_grid.SelectedItems
            If objItem.RowType = RowType.Record Then colValues.Add(DataAccess.DBNz(objItem.GetRow.Cells(columnKey).Value))
        Next
        Return colValues
    End Function

    ''' <summary>The record menu opens only on a record row.</summary>
    Friend Function HasSelectedRecord() As Boolean
        Return SelectedValues("ID").Count > 0
    End Function

    ''' <summary>Deletes the selected rows' records through the business object, after asking.</summary>
    Friend Sub DeleteSelected(ByVal objRecord As BusinessObject)
        If Not ConfirmDelete() Then Exit Sub
        For Each strID As String In SelectedValues("ID")
            objRecord.ObjectID = strID
            objRecord.Delete()
        Next
        m_tab.RefreshGrid()
    End Sub

    Private Function ConfirmDelete() As Boolean
        Dim intCount As Integer = SelectedValues("ID").Count
        If intCount = 0 Then Return False
        Dim strQuestion As String = "Really delete this record?"
        If intCount > 1 Then strQuestion = "Really delete these " & intCount & " records?"
        Return MessageBox.Show(strQuestion, "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                               MessageBoxDefaultButton.Button2) = DialogResult.Yes
    End Function

    ''' <summary>
    ''' Opens the client window on the first selected row's client (EditClient), or for a new client
    ''' (OpenClient(Nothing)), and reloads the tab when it closes with OK.
    ''' </summary>
    Friend Sub EditClient(ByVal columnKey As String)
        Dim colIDs As List(Of String) = SelectedValues(columnKey)
        If colIDs.Count > 0 Then OpenClient(colIDs(0))
    End Sub

    Friend Sub OpenClient(ByVal clientID As String)
        Dim enmMode As Enumerations.DialogMode = Enumerations.DialogMode.EditRecord
        If clientID Is Nothing Then enmMode = Enumerations.DialogMode.NewRecord
        Dim frmClient As New frmClientsV2(m_tab, enmMode, frmMain.tabBaseCollection, clientID, False)
        If frmClient.ShowDialog() = DialogResult.OK Then m_tab.RefreshGrid()
    End Sub

End Class
