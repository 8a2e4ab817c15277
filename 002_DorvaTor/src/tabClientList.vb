Imports System.Collections.Specialized
Imports System.Data.OleDb
Imports Janus.Windows.GridEX

''' <summary>
''' What the client and listing tabs of the main window share (tabClients, tabHotProspects,
''' tabListed, tabSold, tabPurchased, tabContactHistory, tabCustomFields): a grid of the tab's rows
''' that keeps the user's grouping, sort, column widths and filter over a refresh, shows the record
''' count, prints and exports through the tab base; Open/Edit or a double-click opens the client
''' window on the row's client, New opens it for a new client (on a tab of listings, CUSTOMER_HOME
''' rows, both open the listing window instead), Delete deletes the selected rows' records through
''' the tab's business object. A toolbar above the grid offers New, Edit, Delete, Refresh, Print
''' and Export. In split mode (Culture.ClientTabShowSplitter) a pane
''' under the grid shows the selected row's PreviewText.
''' </summary>
Public MustInherit Class tabClientList
    Inherits tabTabBase

    Private ReadOnly m_strSingularName As String
    Private ReadOnly m_strClientColumn As String
    Private m_strSortColumn As String
    Private m_colColumnWidths As StringCollection

    ''' <param name="key">The page key frmMain and RefreshTab find the tab by.</param>
    ''' <param name="singularName">What one row is, for the record count ("2 Clients").</param>
    ''' <param name="clientColumn">The column holding the row's client ID.</param>
    Protected Sub New(ByVal key As String, ByVal title As String, ByVal singularName As String, ByVal clientColumn As String, ByVal splitMode As Boolean)
        MyBase.New()
        InitializeComponent()
        ' The control is named after its class, as each designer names its own (BalloonTipManager
        ' looks for "tabClients").
        Name = Me.GetType().Name
        tabMain.Key = key
        tabMain.Tag = key
        tabMain.Text = title
        tabMain.ToolTipText = title
        Header.CenterText = title
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        gridMain.ContextMenuStrip = rightClick
        splitMain.Panel2Collapsed = Not splitMode
        m_strSingularName = singularName
        m_strClientColumn = clientColumn
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    ''' <summary>The business object whose Delete deletes one of the tab's rows.</summary>
    Protected MustOverride Function RecordObject() As BusinessObject

    ''' <summary>What the split pane shows for the selected row.</summary>
    Protected Overridable Function PreviewText(ByVal rowID As String) As String
        Return ""
    End Function

#Region "Rows"
    ''' <summary>
    ''' Loads the grid. On a reload the grouping, sort, widths and filter the user set come back.
    ''' </summary>
    Protected Sub LoadRows(ByVal sql As String, ByVal ParamArray values() As Object)
        Dim blnReload As Boolean = gridMain.RootTable.Columns.Count > 0
        If blnReload Then
            RememberGroups(gridMain)
            RememberFilters(gridMain)
            SaveSortColumnToConfigFile(m_strSortColumn, gridMain)
            SaveColumnWidthsToConfigFile(m_colColumnWidths, gridMain)
        End If

        gridMain.ClearStructure()
        gridMain.SetDataBinding(QueryTable(sql, values), "")
        gridMain.RetrieveStructure()
        ' The keys stay in the rows for Edit and Delete; they mean nothing to the user.
        For Each objColumn As GridEXColumn In gridMain.RootTable.Columns
            If objColumn.Key.EndsWith("ID") Then objColumn.Visible = False
        Next

        If blnReload Then
            RestoreGroups(gridMain)
            InitializeSortColumnFromConfigFile(m_strSortColumn, gridMain)
            InitializeColumnWidthsFromConfigFile(m_colColumnWidths, gridMain)
            RestoreFilters(gridMain)
        End If
        ShowRecordCount(gridMain, m_strSingularName, gridMain.RootTable.FilterCondition IsNot Nothing)
    End Sub

    ''' <summary>The given column of each selected record row.</summary>
    Protected Function SelectedValues(ByVal columnKey As String) As List(Of String)
        Dim colValues As New List(Of String)
        For Each objItem As GridEXSelectedItem In gridMain.SelectedItems
            If objItem.RowType = RowType.Record Then colValues.Add(DataAccess.DBNz(objItem.GetRow.Cells(columnKey).Value))
        Next
        Return colValues
    End Function
#End Region

#Region "Tab commands"
    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedValues(m_strClientColumn)
        If colIDs.Count = 0 Then Exit Sub
        If ListsListings() Then
            OpenListing(colIDs(0), SelectedValues("ID")(0))
        Else
            OpenClient(colIDs(0))
        End If
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub NewRecord()
        If ListsListings() Then
            OpenListing("", Nothing)
        Else
            OpenClient(Nothing)
        End If
    End Sub

    ''' <summary>A tab whose rows are listings (CUSTOMER_HOME rows) has Client_HomeInfo as its business object.</summary>
    Private Function ListsListings() As Boolean
        Return TypeOf RecordObject() Is Client_HomeInfo
    End Function

    ''' <summary>
    ''' Opens the listing window on a client's listing, or for a new listing when listingID is Nothing
    ''' (with no client, the window asks for one), and reloads the tab when it closes with OK.
    ''' </summary>
    Private Sub OpenListing(ByVal clientID As String, ByVal listingID As String)
        Dim enmMode As Enumerations.DialogMode = Enumerations.DialogMode.EditRecord
        If listingID Is Nothing Then enmMode = Enumerations.DialogMode.NewRecord
        Dim frmListing As New frmListing(enmMode, clientID, listingID)
        If frmListing.ShowDialog() = DialogResult.OK Then RefreshGrid()
    End Sub

    ''' <summary>
    ''' Opens the client window on a client, or for a new client when clientID is Nothing, and
    ''' reloads the tab when it closes with OK.
    ''' </summary>
    Private Sub OpenClient(ByVal clientID As String)
        Dim enmMode As Enumerations.DialogMode = Enumerations.DialogMode.EditRecord
        If clientID Is Nothing Then enmMode = Enumerations.DialogMode.NewRecord
        Dim frmClient As New frmClientsV2(Me, enmMode, frmMain.tabBaseCollection, clientID, False)
        If frmClient.ShowDialog() = DialogResult.OK Then RefreshGrid()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedValues("ID")
        If colIDs.Count = 0 Then Exit Sub
        Dim strQuestion As String = "Really delete this record?"
        If colIDs.Count > 1 Then strQuestion = "Really delete these " & colIDs.Count & " records?"
        If MessageBox.Show(strQuestion, "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
                           MessageBoxDefaultButton.Button2) = DialogResult.No Then Exit Sub
        Dim objRecord As BusinessObject = RecordObject()
        For Each strID As String In colIDs
            objRecord.ObjectID = strID
            objRecord.Delete()
        Next
        RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(Header.CenterText, gridMain, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridMain)
    End Sub

    ''' <summary>The record menu opens only on a record row.</summary>
    Public Overrides Function DoRightClick() As Boolean
        Return SelectedValues("ID").Count > 0
    End Function
#End Region

    Private Sub gridMain_RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs) Handles gridMain.RowDoubleClick
        EditTab()
    End Sub

    Private Sub toolNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolNew.Click
        NewRecord()
    End Sub

    Private Sub toolEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolEdit.Click
        EditTab()
    End Sub

    Private Sub toolDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolDelete.Click
        DeleteTab()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolRefresh.Click
        RefreshTab()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        PrintTab()
    End Sub

    Private Sub toolExportToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolExportToExcel.Click
        ExportTab()
    End Sub

    Private Sub gridMain_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.SelectionChanged
        If splitMain.Panel2Collapsed Then Exit Sub
        Dim colIDs As List(Of String) = SelectedValues("ID")
        txtPreview.Text = ""
        If colIDs.Count > 0 Then txtPreview.Text = PreviewText(colIDs(0))
    End Sub

End Class
