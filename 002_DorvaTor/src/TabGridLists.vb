Imports System.Data.OleDb
Imports Janus.Windows.GridEX

''' <summary>
''' Fills the grid of a list tab (mailing labels, newsletters, e-mail templates, accounting entries,
''' commission) and keeps what the user did to it across refreshes: the tab base remembers the
''' groups, filter and sort before the reload and puts them back after, then shows the record count.
''' The first column of every list is the row's ID and stays hidden.
''' </summary>
Friend Module TabGridLists

    ''' <summary>Runs a SELECT whose "?" markers take the values in order.</summary>
    Friend Function ReadTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim objAdapter As New OleDbDataAdapter(sql, frmMain.objCulture.DatabaseConnString)
        For Each objValue As Object In values
            objAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
        Next
        Dim objTable As New DataTable("List")
        objAdapter.Fill(objTable)
        Return objTable
    End Function

    Friend Sub ShowRows(ByVal tab As tabTabBase, ByVal grid As GridEX, ByVal rows As DataTable, ByVal singularName As String, ByRef sortSetting As String)
        tab.RememberGroups(grid)
        tab.RememberFilters(grid)
        tab.SaveSortColumnToConfigFile(sortSetting, grid)
        grid.ClearStructure()
        grid.SetDataBinding(rows, "")
        grid.RetrieveStructure()
        grid.RootTable.Columns(0).Visible = False
        For Each objColumn As GridEXColumn In grid.RootTable.Columns
            If rows.Columns(objColumn.Key).DataType Is GetType(Decimal) Then objColumn.FormatString = "c"
            If rows.Columns(objColumn.Key).DataType Is GetType(DateTime) Then objColumn.FormatString = "d"
        Next
        tab.RestoreGroups(grid)
        tab.RestoreFilters(grid)
        tab.InitializeSortColumnFromConfigFile(sortSetting, grid)
        tab.ShowRecordCount(grid, singularName, grid.RootTable.FilterCondition IsNot Nothing)
    End Sub

    ''' <summary>The ID (hidden first cell) of each selected record row.</summary>
    Friend Function SelectedIDs(ByVal grid As GridEX) As List(Of String)
        Dim colIDs As New List(Of String)
        For Each objItem As GridEXSelectedItem In grid.SelectedItems
            If objItem.RowType = RowType.Record Then colIDs.Add(objItem.GetRow.Cells(0).Text)
        Next
        Return colIDs
    End Function

    ''' <summary>Asks once, then deletes each selected row through its business object.</summary>
    Friend Function DeleteSelected(ByVal grid As GridEX, ByVal newObject As Func(Of BusinessObject)) As Boolean
        Dim colIDs As List(Of String) = SelectedIDs(grid)
        If colIDs.Count = 0 Then Return False
        If MessageBox.Show("Really delete " & IIf(colIDs.Count = 1, "this record", "these " & colIDs.Count & " records").ToString & "?", "Confirm Delete", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then Return False
        For Each strID As String In colIDs
            Dim objItem As BusinessObject = newObject()
            objItem.ObjectID = strID
            objItem.Delete()
        Next
        Return True
    End Function

End Module
