Imports Janus.Windows.UI.Tab
Imports Janus.Windows.GridEX
Imports System.Xml
Imports System.Collections.Specialized
Imports System.Drawing.Drawing2D
Imports System.ComponentModel

Imports Syncfusion.Pdf
Imports Syncfusion.Pdf.Graphics


#Region "MDI Main Tab Base class, implements ITab and IRefreshable interfaces"
Public Class tabTabBase
  Inherits UserControl
  Implements ITab, IRefreshable

#Region "Declare commandcontext instances as needed, prefer to use this event model over custom delegates/events"
  Private m_SaveContext As CommandContext
  Private m_PrintContext As CommandContext
  Private m_CutContext As CommandContext
  Private m_CopyContext As CommandContext
  Private m_PasteContext As CommandContext
  Private m_NewContext As CommandContext
  Private m_EditContext As CommandContext
  Private m_HelpContext As CommandContext

  Private m_SaveHandler As CommandContext.ExecuteCommand
  Private m_PrintHandler As CommandContext.ExecuteCommand
  Private m_CutHandler As CommandContext.ExecuteCommand
  Private m_CopyHandler As CommandContext.ExecuteCommand
  Private m_PasteHandler As CommandContext.ExecuteCommand
  Private m_NewHandler As CommandContext.ExecuteCommand
  Private m_EditHandler As CommandContext.ExecuteCommand
  Private m_HelpHandler As CommandContext.ExecuteCommand

#End Region


#Region " Properties "
  Private mstrPluralName As String
  Private mstrSingularName As String
  Private mstrSingularToPluralConversionChars As String
  Private mobjHeader As New Header
  Private mobjFooter As New Footer
  Private m_listSQL As String
  ''' <summary>
  ''' Keys are grouped column keys and values are their sort orders, read back by RestoreGroups
  ''' after a refresh.
  ''' </summary>
  Private m_colGroupedColumns As SortedDictionary(Of String, Janus.Windows.GridEX.SortOrder) = New SortedDictionary(Of String, Janus.Windows.GridEX.SortOrder)
  Private m_colFilterConditions As New ArrayList
  Private m_int_aryColWidths() As Integer
  Private m_ShowAssignToGroupsContextMenu As Boolean = False
#End Region

  Public Property FilterText() As String
    Get
      Return mstrFilterText
    End Get
    Set(ByVal Value As String)
      mstrFilterText = Value
    End Set
  End Property

  Private mstrFilterText As String = ""


  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call

    'Instantiate command contexts generic contexts here, like save, new, edit, delete, help, etc  Derived classes can create their own if needed
    m_SaveContext = New CommandContext(Enumerations.CommandContextType.SaveContext)
    ' The print and cut contexts are not created here and stay Nothing until a derived class sets
    ' them.
    m_SaveHandler = New CommandContext.ExecuteCommand(AddressOf SaveTab)

    m_CopyContext = New CommandContext(Enumerations.CommandContextType.CopyContext)
    m_CopyHandler = New CommandContext.ExecuteCommand(AddressOf CopyTab)

    m_PasteContext = New CommandContext(Enumerations.CommandContextType.PasteContext)
    m_PasteHandler = New CommandContext.ExecuteCommand(AddressOf PasteTab)

    m_NewContext = New CommandContext(Enumerations.CommandContextType.NewContext)
    m_NewHandler = New CommandContext.ExecuteCommand(AddressOf NewTab)

    m_EditContext = New CommandContext(Enumerations.CommandContextType.EditContext)
    m_EditHandler = New CommandContext.ExecuteCommand(AddressOf EditTab)

    m_HelpContext = New CommandContext(Enumerations.CommandContextType.HelpContext)
    m_HelpHandler = New CommandContext.ExecuteCommand(AddressOf HelpTab)

    ' The Assign To Group item stays hidden unless ShowAssignToGroupsContextMenu is set to True.
    AssignToGroupToolStripMenuItem.Visible = m_ShowAssignToGroupsContextMenu

  End Sub

#Region "Regular properties"

  Public Overridable ReadOnly Property CardViewImplemented() As Boolean Implements ITab.CardViewImplemented
    'Override this and let it return true as the default is false so that menu cards aren't displayed for lists without this implemented
    Get
      Return False
    End Get
  End Property

#Region "Implements ITab"

  Public Overridable ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage Implements ITab.TabPage
    Get
      ' The base returns Nothing. CloseTab, CloseOtherTabs and ExportToExcel dereference this
      ' page, so a derived tab must override it before those are used.
      Return Nothing
    End Get
  End Property

#End Region

  Public Property ShowAssignToGroupsContextMenu() As Boolean
    Get
      Return m_ShowAssignToGroupsContextMenu
    End Get
    Set(ByVal Value As Boolean)
      m_ShowAssignToGroupsContextMenu = Value
      ' The menu item's visibility is kept in step with the flag.
      AssignToGroupToolStripMenuItem.Visible = Value
    End Set
  End Property

#End Region

#Region "Protected Properties"
  'This dictionary holds the grouped field names as the keys and the untranslated Sort Order as the values, so that when the list
  'is refreshed the user's custom groupings can be restored
  Protected Property GroupedFields() As SortedDictionary(Of String, Janus.Windows.GridEX.SortOrder)
    Get
      Return m_colGroupedColumns
    End Get
    Set(ByVal Value As SortedDictionary(Of String, Janus.Windows.GridEX.SortOrder))
      m_colGroupedColumns = Value
    End Set
  End Property
  Protected Property ColumnWidths() As Integer()
    Get
      Return m_int_aryColWidths
    End Get
    Set(ByVal Value As Integer())
      m_int_aryColWidths = Value
    End Set
  End Property

  Protected Property FilterConditions() As ArrayList
    Get
      Return m_colFilterConditions
    End Get
    Set(ByVal Value As ArrayList)
      m_colFilterConditions = Value
    End Set
  End Property

  Protected Property Header() As Header
    Get
      Return mobjHeader
    End Get
    Set(ByVal Value As Header)
      mobjHeader = Value
    End Set
  End Property

  Protected Property Footer() As Footer

    Get
      Return mobjFooter
    End Get
    Set(ByVal Value As Footer)
      mobjFooter = Value
    End Set
  End Property

#Region "Declare commandcontext instances as needed, prefer to use this event model over custom delegates/events"

#Region "Protected Properties"
  Protected Overridable Property SaveContext() As CommandContext
    Get
      Return m_SaveContext
    End Get
    Set(ByVal Value As CommandContext)
      m_SaveContext = Value
    End Set
  End Property

  Protected Overridable Property PrintContext() As CommandContext
    Get
      Return m_PrintContext
    End Get
    Set(ByVal Value As CommandContext)
      m_PrintContext = Value
    End Set
  End Property

  Protected Overridable Property CutContext() As CommandContext
    Get
      Return m_CutContext
    End Get
    Set(ByVal Value As CommandContext)
      m_CutContext = Value
    End Set
  End Property

  Protected Overridable Property CopyContext() As CommandContext
    Get
      Return m_CopyContext
    End Get
    Set(ByVal Value As CommandContext)
      m_CopyContext = Value
    End Set
  End Property

  Protected Overridable Property PasteContext() As CommandContext
    Get
      Return m_PasteContext
    End Get
    Set(ByVal Value As CommandContext)
      m_PasteContext = Value
    End Set
  End Property

  Protected Overridable Property NewContext() As CommandContext
    Get
      Return m_NewContext
    End Get
    Set(ByVal Value As CommandContext)
      m_NewContext = Value
    End Set
  End Property

  Protected Overridable Property EditContext() As CommandContext
    Get
      Return m_EditContext
    End Get
    Set(ByVal Value As CommandContext)
      m_EditContext = Value
    End Set
  End Property

  Protected Overridable Property HelpContext() As CommandContext
    Get
      Return m_HelpContext
    End Get
    Set(ByVal Value As CommandContext)
      m_HelpContext = Value
    End Set
  End Property
#End Region

#End Region

#End Region

#Region "Regular properties"
  Public Property PluralName() As String
    Get
      Return mstrPluralName
    End Get
    Set(ByVal Value As String)
      mstrPluralName = Value
    End Set
  End Property

  Public Property SingularName() As String
    Get
      Return mstrSingularName
    End Get
    Set(ByVal Value As String)
      mstrSingularName = Value
    End Set
  End Property

  Public Property SingularToPluralConversionChars() As String
    Get
      Return mstrSingularToPluralConversionChars
    End Get
    Set(ByVal Value As String)
      mstrSingularToPluralConversionChars = Value
    End Set
  End Property
#End Region

#Region "Internal Properties"
  Friend Property ListSQL() As String
    Get
      Return m_listSQL
    End Get
    Set(ByVal Value As String)
      m_listSQL = Value
    End Set
  End Property

#End Region

#Region "Public functions"

#Region "Manipulate the state of the grid themselves"
  Public Sub InitializeGroupedColumnsFromConfigFile(ByRef TabGroupSetting As StringCollection, ByVal argGrid As GridEX)
    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: InitializeGroupedColumnsFromConfigFile
    'Purpose: If the user has set the default grouped columns for this tab, populate them here

    Dim strColKey As String
    Dim X As Exception

    Try
      ' The parameter is ByRef so that the collection created here when Nothing was passed
      ' replaces the caller's reference.
      If TabGroupSetting Is Nothing Then
        TabGroupSetting = New StringCollection
      End If

      'first clear all the current grouped columns
      argGrid.RootTable.Groups.Clear()

      'Now group the grid by each grouped column in the config file
      For Each strColKey In TabGroupSetting

        ' Groups are restored with SortOrder.None because the saved setting holds only column
        ' keys. An unknown key throws and the empty Catch stops the loop, leaving the later keys
        ' ungrouped.
        argGrid.RootTable.Groups.Add(New GridEXGroup(argGrid.RootTable.Columns.Item(strColKey), Janus.Windows.GridEX.SortOrder.None))

      Next

    Catch X

    End Try
  End Sub

  Public Sub InitializeSortColumnFromConfigFile(ByRef TabSortColumnSetting As String, ByVal argGrid As GridEX)
    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: InitializeSortColumnFromConfigFile
    'Purpose: If the user has set the default sort column for this tab, restore it here

    Dim strColKey As String = ""
    Dim lngSortOrder As Integer = 0
    Dim Split() As String
    Dim X As Exception

    Try
      If TabSortColumnSetting Is Nothing Then
        TabSortColumnSetting = ""
      End If

      'first clear all the current sort keys
      argGrid.RootTable.SortKeys.Clear()

      'Split the setting from the config file by the | char
      Split = TabSortColumnSetting.Split("|"c)

      'OK, we should have two elements here.  The col key for the ResultsGrid then the untranslated sort order
      If Split.Length = 2 Then
        strColKey = Split(0) 'The column key
        If IsNumeric(Split(1)) Then
          ' A non-numeric order leaves the value at 0, which is cast to SortOrder below.
          lngSortOrder = CInt(Split(1)) 'The sort order
        End If

        Dim sortKey As Janus.Windows.GridEX.GridEXSortKey = New Janus.Windows.GridEX.GridEXSortKey(argGrid.RootTable.Columns.Item(strColKey), CType(lngSortOrder, Janus.Windows.GridEX.SortOrder))
        argGrid.RootTable.SortKeys.Add(sortKey)

      End If

    Catch X

    End Try
  End Sub

  Public Sub InitializeColumnWidthsFromConfigFile(ByRef TabColumnWidthSetting As StringCollection, ByVal argGrid As GridEX)
    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: InitializeColumnWidthsFromConfigFile
    'Purpose: If the user has changed the column widths for this tab, populate them here

    Dim strColKey As String = ""
    Dim lngColWidth As Integer = 50
    Dim colLine As String
    Dim Split() As String
    Dim X As Exception

    Try
      If TabColumnWidthSetting Is Nothing Then
        TabColumnWidthSetting = New StringCollection
      End If

      'Now set the width of each column in the config file
      For Each colLine In TabColumnWidthSetting

        'Split the setting from the config file by the | char
        Split = colLine.Split("|"c)

        'OK, we should have two elements here.  The col key for the ResultsGrid then the col's width
        If Split.Length = 2 Then
          strColKey = Split(0) 'The column key
          If IsNumeric(Split(1)) Then
            ' The width is carried over between lines, so a non-numeric width reuses the previous
            ' line's width. For example, "Name|120" followed by "City|abc" sets City to 120; only
            ' a bad first line falls back to 50.
            lngColWidth = CInt(Split(1)) 'The col width
          End If

          ' An unknown column key throws here and the empty Catch ends the loop, so the remaining
          ' saved widths are not applied.
          argGrid.RootTable.Columns.Item(strColKey).Width = lngColWidth
        End If
      Next

    Catch X

    End Try
  End Sub

  Public Sub SaveColumnWidthsToConfigFile(ByRef TabColumnWidthSetting As StringCollection, ByVal argGrid As GridEX)
    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: SaveColumnWidthsToConfigFile
    'Purpose: Push the column widths out to be saved in the XML config file

    Dim X As Exception

    Try
      ' Because of ByRef, the caller gets this new collection back and it receives the widths
      ' below.
      If TabColumnWidthSetting Is Nothing Then
        TabColumnWidthSetting = New StringCollection
      End If

      ' The setting is cleared first, so the saved list matches the grid's current columns
      ' exactly.
      TabColumnWidthSetting.Clear()

      Dim colHeader As GridEXColumn
      For Each colHeader In argGrid.RootTable.Columns
        ' Each entry is "Key|Width", e.g. "Name|120", which is the format
        ' InitializeColumnWidthsFromConfigFile splits on.
        TabColumnWidthSetting.Add(colHeader.Key & CStr("|") & colHeader.Width)
      Next

    Catch X

    End Try
  End Sub

  Public Sub SaveSortColumnToConfigFile(ByRef TabSortColumnSetting As String, ByVal argGrid As GridEX)

    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: SaveSortColumnToConfigFile
    'Purpose: Push the sort column out to be saved in the XML config file

    Dim X As Exception

    Try
      If TabSortColumnSetting Is Nothing Then
        TabSortColumnSetting = ""
      End If

      'Concatenate the value of the col name in the results grid with the untranslated sort order separated by the | character
      If argGrid.RootTable.SortKeys.Count > 0 Then
        ' Only the first sort key is saved. With no sort keys the setting is cleared. Example:
        ' sorting on "Name" saves "Name|" followed by the integer of its sort order.
        TabSortColumnSetting = argGrid.RootTable.SortKeys.Item(0).Column.Key & "|" & CInt(argGrid.RootTable.SortKeys.Item(0).SortOrder).ToString
      Else
        TabSortColumnSetting = ""
      End If

    Catch X

    End Try
  End Sub

  Public Sub SaveGroupedColumnsToConfigFile(ByRef TabGroupSetting As StringCollection, ByVal argGrid As GridEX)

    'NOTE: ALWAYS PASS ByRef.  Otherwise the underlying pointer will change which is not what we want.
    'MethodName: SaveGroupedColumnsToConfigFile
    'Purpose: Push the grouped columns out to be saved in the XML config file

    Dim X As Exception

    Try
      If TabGroupSetting Is Nothing Then
        TabGroupSetting = New StringCollection
      End If

      TabGroupSetting.Clear()

      Dim objGroup As GridEXGroup
      For Each objGroup In argGrid.RootTable.Groups
        ' Only the column key is stored; the group's sort order is not saved.
        TabGroupSetting.Add(objGroup.Column.Key)
      Next

    Catch X

    End Try

  End Sub

  Public Sub RememberGroups(ByVal argGrid As GridEX)
    'MethodName: RememberGroups
    'Purpose: Save the user's currently grouped columns in the grouped field dictionary so if we have to refresh, we can regroup them
    m_colGroupedColumns.Clear()

    Dim objGroup As GridEXGroup
    For Each objGroup In argGrid.RootTable.Groups
      ' The dictionary is keyed by column key, so a column grouped twice is recorded once. Because
      ' it is sorted, RestoreGroups re-adds groups in alphabetical key order, not in the order the
      ' user grouped them.
      If Not m_colGroupedColumns.ContainsKey(objGroup.Column.Key) Then
        m_colGroupedColumns.Add(objGroup.Column.Key, objGroup.Column.SortOrder)
      End If
    Next
  End Sub

  Public Sub RememberFilters(ByVal argGrid As GridEX)

    Dim objFilter As ListTabFilterCondition
    Dim columnFilter As GridEXFilterCondition
        ' The remembered conditions are cleared first, so when the grid has no filter none are
        ' kept.
        m_colFilterConditions.Clear()
        If argGrid.RootTable.FilterCondition IsNot Nothing Then
            For Each columnFilter In argGrid.RootTable.FilterCondition.FilterCondition.Conditions
                objFilter = New ListTabFilterCondition
                objFilter.ColumnKey = columnFilter.Column.Key
                objFilter.JanusConditionOperator = columnFilter.ConditionOperator
                ' Only the first value of each condition is remembered, so operators that take two
                ' values come back with one.
                objFilter.Value = columnFilter.Value1
                m_colFilterConditions.Add(objFilter)
            Next
        End If
  End Sub

  Public Sub RestoreFilters(ByRef argGrid As GridEX)
    ' With nothing remembered, the grid's current filter is left untouched.
    If m_colFilterConditions.Count = 0 Then
      Return
    End If

    Dim objColumn As GridEXColumn
    Dim objFilter As GridEXFilterCondition
    Dim objFilters As New GridEXFilterCondition()

    Dim ListFilter As ListTabFilterCondition
    For Each ListFilter In m_colFilterConditions
      objColumn = argGrid.RootTable.Columns(ListFilter.ColumnKey)
      objFilter = New GridEXFilterCondition(objColumn, ListFilter.JanusConditionOperator, ListFilter.Value)
      objFilters.AddCondition(objFilter)
      ' The value is also written into the filter row cell so the row shows what is being
      ' filtered.
      argGrid.FilterRow.Cells(ListFilter.ColumnKey).Text = ListFilter.Value.ToString
    Next
    ' All remembered conditions are applied together as one composite filter.
    argGrid.RootTable.ApplyFilter(objFilters)

  End Sub

  Public Sub RestoreGroups(ByRef argGrid As GridEX)
    'MethodName: RestoreGroups
    'Purpose: When the list is refreshed, regroup the results on the fields remembered in the grouped field dictionary

    Dim strKey As String
    ' Existing groups are not cleared first; groups are only added to the grid.
    For Each strKey In m_colGroupedColumns.Keys
      argGrid.RootTable.Groups.Add(New GridEXGroup(argGrid.RootTable.Columns(strKey), m_colGroupedColumns(strKey)))
    Next
  End Sub

  Public Overridable Sub CloseOtherTabs()
    Dim tp As New UITabPage
    Dim objClosedTabs As New ArrayList
    For Each tp In Me.TabPage.TabControl.TabPages
      ' Pages are matched by Tag, so any page sharing this tab's Tag is kept open.
      If tp.Tag <> Me.TabPage.Tag Then
        objClosedTabs.Add(tp)
      End If
    Next

    ' Pages are collected first and removed in a second loop because removing them while
    ' enumerating TabPages would change the collection being walked.
    Dim tpToRemove As UITabPage
    For Each tpToRemove In objClosedTabs
      Me.TabPage.TabControl.TabPages.Remove(tpToRemove)
      ' The tab collection on frmMain is keyed by the page key and is kept in step with the
      ' removed pages.
      frmMain.tabBaseCollection.Remove(tpToRemove.Key)
    Next
  End Sub

  Public Sub ShowRecordCount(ByRef grid As GridEX, ByVal argSingularDescriptorText As String, Optional ByVal IsFiltered As Boolean = False)
    Dim strInfo As String = ""
    strInfo = CStr(grid.RecordCount) & " " & argSingularDescriptorText
    ' Counts other than one get a plural "s". For example, 0 gives "0 Contacts", 1 gives "1
    ' Contact" and 5 gives "5 Contacts".
    If grid.RecordCount > 1 Or grid.RecordCount = 0 Then
      strInfo = strInfo & "s"
    End If
    ' The count is shown in the group-by box text, with " (Filtered)" appended when IsFiltered is
    ' true.
    grid.BuiltInTexts(GridEXBuiltInText.Grouping) = strInfo & ". Drag a column header here to group by that column." & IIf(IsFiltered, " (Filtered)", "")
  End Sub

#End Region

  ''' <summary>
  ''' Fills a list tab's grid with the rows of a query (its "?" marks take argValues in order),
  ''' hides the ID column and shows the record count. The user's grouping, sort and filter are
  ''' remembered before the refresh and put back after it.
  ''' </summary>
  Protected Sub FillGrid(ByVal grid As GridEX, ByVal argSQL As String, ByVal argSingularDescriptorText As String, ByVal ParamArray argValues() As Object)
    FillGrid(grid, QueryTable(argSQL, argValues), argSingularDescriptorText)
  End Sub

  ''' <summary>
  ''' The same with rows worked out in code (the commission tabs' rows).
  ''' </summary>
  Protected Sub FillGrid(ByVal grid As GridEX, ByVal argRows As DataTable, ByVal argSingularDescriptorText As String)
    Dim strSort As String = Nothing
    If grid.RootTable.Columns.Count > 0 Then
      RememberGroups(grid)
      RememberFilters(grid)
      SaveSortColumnToConfigFile(strSort, grid)
    End If

    grid.ClearStructure()
    grid.SetDataBinding(argRows, "")
    grid.RetrieveStructure()
    grid.RootTable.Columns("ID").Visible = False
    RestoreGroups(grid)
    InitializeSortColumnFromConfigFile(strSort, grid)
    RestoreFilters(grid)
    ShowRecordCount(grid, argSingularDescriptorText, m_colFilterConditions.Count > 0)
  End Sub

  ''' <summary>
  ''' The ID (hidden first column) of each selected record row.
  ''' </summary>
  Protected Function SelectedIDs(ByVal grid As GridEX) As List(Of String)
    Dim colIDs As New List(Of String)
    For Each objItem As GridEXSelectedItem In grid.SelectedItems
      If objItem.RowType = RowType.Record Then colIDs.Add(objItem.GetRow.Cells("ID").Text)
    Next
    Return colIDs
  End Function

  ''' <summary>
  ''' "LastName, FirstName" of a client, for the caption of a client's own list.
  ''' </summary>
  ''' <summary>
  ''' The rows of a query whose "?" marks take argValues in order.
  ''' </summary>
  Protected Shared Function QueryTable(ByVal argSQL As String, ByVal ParamArray argValues() As Object) As DataTable
    Dim objTable As New DataTable
    Using cn As New Data.OleDb.OleDbConnection(frmMain.objCulture.DatabaseConnString)
      Dim objAdapter As New Data.OleDb.OleDbDataAdapter() With {.SelectCommand = New Data.OleDb.OleDbCommand(argSQL, cn)}
      For Each objValue As Object In argValues
        objAdapter.SelectCommand.Parameters.AddWithValue("?", objValue)
      Next
      objAdapter.Fill(objTable)
    End Using
    Return objTable
  End Function

  Protected Shared Function ClientName(ByVal argClientID As String) As String
    Using cn As New Data.OleDb.OleDbConnection(frmMain.objCulture.DatabaseConnString)
      cn.Open()
      Dim objCommand As New Data.OleDb.OleDbCommand("SELECT LastName & ', ' & FirstName FROM CUSTOMER WHERE ID = ?", cn)
      objCommand.Parameters.AddWithValue("?", argClientID)
      Return DataAccess.DBNz(objCommand.ExecuteScalar())
    End Using
  End Function

  Public Sub SelectAll(ByRef grid As GridEX)

    'Select all rows in the grid
    If grid.SelectionMode <> Janus.Windows.GridEX.SelectionMode.None Then
      Dim index As Integer
      For index = 0 To grid.RowCount - 1
        grid.SelectedItems.Add(index)
      Next
    End If
  End Sub

  Public Overridable Sub Search(Optional ByVal Parameters() As Object = Nothing)

  End Sub

#End Region

#Region "Tab commands"
  Public Overridable Sub CloseTab()
    Me.TabPage.TabControl.TabPages.Remove(Me.TabPage)
    ' Both the page and its entry in frmMain.tabBaseCollection are removed so the two stay in
    ' step.
    frmMain.tabBaseCollection.Remove(Me.TabPage.Key)
  End Sub

  Public Overridable Sub ExportToExcel()
    ' In VB, an unset Nothing string also compares equal to "", so a tab with no list SQL exports
    ' nothing.
    If m_listSQL = "" Then Exit Sub
    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
    Dim Excel As New ExcelListExporter(m_listSQL, frmMain.objCulture.DatabaseConnString)
    Excel.ExportSQLToExcel("Tahoma", 10, Excel.vbBlack, True, "Arial", 9, Excel.vbBlue, "", Me.TabPage.Text, Application.ProductName)
    Excel = Nothing
    System.Windows.Forms.Cursor.Current = Cursors.Default
  End Sub

  Public Overridable Sub PrintTabBase(ByVal Title As String, ByRef grid As GridEX, ByRef argHeader As Header, ByRef argFooter As Footer)
    If PrintingSvcs.NoPrintersInstalled Then
      MessageBox.Show("There are no printers installed on this computer.  Install a printer to print this tabbed list.", "No Printers Installed", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Exit Sub
    End If
    Dim objRect As Rectangle = Me.Bounds
    ' The preview dialog is sized to this control's Bounds.
    PrintPreviewDialog1.SetDesktopBounds(objRect.Left, objRect.Top, objRect.Width, objRect.Height)
    PrintPreviewDialog1.UseAntiAlias = True

    'Save the back color and row gradient mode and gradient color before printing then restore them after printing to turn the screen 
    'back to normal
    Dim objSaveBackColor As New Drawing.Color
    Dim objSaveBackColorGradient As Drawing.Color
    Dim objSaveRowBackColor As Drawing.Color
    Dim objSaveRowGradientMode As Janus.Windows.GridEX.BackgroundGradientMode
    ' These saved values are put back in Finally.
    objSaveBackColor = grid.BackColor
    objSaveRowGradientMode = grid.RowFormatStyle.BackgroundGradientMode
    objSaveBackColorGradient = grid.RowFormatStyle.BackColorGradient
    objSaveRowBackColor = grid.RowFormatStyle.BackColor

    ' The grid is switched to plain white so the preview prints without the on-screen gradient.
    grid.BackColor = Drawing.Color.White
    grid.RowFormatStyle.BackColor = Drawing.Color.White
    grid.RowFormatStyle.BackgroundGradientMode = Janus.Windows.GridEX.BackgroundGradientMode.None
    grid.RowFormatStyle.BackColorGradient = Drawing.Color.White

    GridEXPrintDocument1.GridEX = grid
    GridEXPrintDocument1.PageHeaderCenter = argHeader.CenterText
    GridEXPrintDocument1.PageHeaderLeft = argHeader.LeftText
    GridEXPrintDocument1.PageHeaderRight = argHeader.RightText
    GridEXPrintDocument1.PageFooterCenter = argFooter.CenterText
    GridEXPrintDocument1.PageFooterLeft = argFooter.LeftText
    GridEXPrintDocument1.PageFooterRight = argFooter.RightText

    GridEXPrintDocument1.DocumentName = Title
    GridEXPrintDocument1.ExpandFarColumn = True
    GridEXPrintDocument1.FitColumns = FitColumnsMode.SizingColumns
    GridEXPrintDocument1.PrintCollapsedRows = False
    GridEXPrintDocument1.TranslateSystemColors = True
    GridEXPrintDocument1.PrintCellBackground = True
    GridEXPrintDocument1.RepeatHeaders = True
    ' Lists print in landscape so wide grids fit; columns are sized to the page by the setting
    ' above.
    GridEXPrintDocument1.DefaultPageSettings.Landscape = True

    Try
      ' ShowDialog blocks until the preview closes, so the colours in Finally are restored only
      ' after the user closes it.
      PrintPreviewDialog1.ShowDialog(Me)

    Catch pex As System.Drawing.Printing.InvalidPrinterException
      MessageBox.Show("An error occurred while attempting to print: " & pex.Message, "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      PrintPreviewDialog1.Close()

    Finally
      'Reset the back color and row gradient mode back to what it was before printing
      grid.BackColor = objSaveBackColor
      grid.RowFormatStyle.BackgroundGradientMode = objSaveRowGradientMode
      grid.RowFormatStyle.BackColorGradient = objSaveBackColorGradient
      grid.RowFormatStyle.BackColor = objSaveRowBackColor

    End Try
  End Sub

#End Region

#Region "Implements IRefreshable"
  Public Overridable Sub RefreshTab()

  End Sub

  Public Overridable Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)

  End Sub

  Public Overridable Sub RefreshMe() Implements IRefreshable.RefreshMe

    ' Refresh requests from outside go to RefreshGrid without resetting columns.
    RefreshGrid()

  End Sub

#End Region

#Region "Command handlers"
  Public Overridable Sub SaveTab()

  End Sub

  Public Overridable Sub PrintTab()

  End Sub

  Public Overridable Sub CopyTab()
  End Sub

  Public Overridable Sub PasteTab()
  End Sub

  Public Overridable Sub EditTab()

  End Sub

  Public Overridable Sub NewTab()

  End Sub

  Public Overridable Sub HelpTab()

  End Sub

  Public Overridable Sub DeleteTab()

  End Sub

  Public Overridable Sub NewRecord()

  End Sub

  Public Overridable Sub ExportTab()

  End Sub

  Public Overridable Sub SelectAllRecords()

  End Sub

  Public Overridable Sub AssignToGroups()

  End Sub

  Public Overridable Sub CardView() Implements ITab.CardView

  End Sub

  Public Overridable Sub DefaultView() Implements ITab.DefaultView

  End Sub
#End Region

  Public Overridable Function DoRightClick() As Boolean
    'Derived classes will override
    Return True
  End Function

  Private Sub mnuOpenEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenEdit.Click
    EditTab()
  End Sub

  Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
    DeleteTab()
  End Sub

  Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
    RefreshTab()
  End Sub

  Private Sub PrintListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
    PrintTab()
  End Sub

  Private Sub ExportListToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportListToExcelToolStripMenuItem.Click
    ExportTab()
  End Sub

  Private Sub rightClick_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles rightClick.Opening
    ' When a derived tab returns False from DoRightClick, the record menu is not shown.
    If DoRightClick() = False Then
      e.Cancel = True
    End If
  End Sub

  Private Sub GridEXPrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles GridEXPrintDocument1.PrintPage
    ' This runs for every printed page and overwrites the right footer with "Page n of m", so any
    ' right footer text passed to PrintTabBase is replaced once printing starts.
    GridEXPrintDocument1.PageFooterRight = "Page " & GridEXPrintDocument1.Page & " of " & GridEXPrintDocument1.TotalPages
  End Sub

  Private Sub mnuCloseTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseTab.Click
    CloseTab()
  End Sub

  Private Sub mnuCloseAllOtherTabs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAllOtherTabs.Click
    CloseOtherTabs()
  End Sub

  Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
    CopyTab()
  End Sub

  Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
    PasteTab()
  End Sub

  Private Sub AssignToGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssignToGroupToolStripMenuItem.Click
    AssignToGroups()
  End Sub

  Protected Function BuildSearchStringCollection(ByVal SelectSQL As String, ByVal CompositeFieldName As String) As System.Windows.Forms.AutoCompleteStringCollection
    Dim Collection As New AutoCompleteStringCollection
    Dim objData As New DataAccess(frmMain.objCulture.DatabaseConnString)
    Dim Reader As Data.OleDb.OleDbDataReader = objData.blnExecuteSQL(SelectSQL, True)
    ' When the query returns no reader, the result is Nothing rather than an empty collection, so
    ' callers must handle Nothing.
    If Reader Is Nothing Then Return Nothing
    Do While Reader.Read
      Collection.Add(DataAccess.DBNz(Reader.Item(CompositeFieldName)))
    Loop
    Reader.Close()
    Reader = Nothing
    objData.Close()
    objData = Nothing
    Return Collection
  End Function


End Class

#End Region
