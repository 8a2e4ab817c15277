' Replacement for the Janus GridEX grid control (Janus.Windows.GridEX.GridEX), built on the Windows Forms DataGridView:
' binds a DataSet table or a DataTable, shows its rows grouped, sorted, filtered and formatted, and writes cell edits into the bound rows.
Imports System.ComponentModel
Imports System.Windows.Forms

Public Class GridEX
    Inherits Control
    Implements ISupportInitialize

    Private WithEvents mView As New DataGridView
    Private ReadOnly mGroupByBox As New Label
    Private WithEvents mFilterView As New DataGridView
    Private mFilterMode As FilterMode
    Private mLoadingFilter As Boolean
    Private ReadOnly mTable As GridEXTable
    Private mData As DataTable
    Private ReadOnly mRows As New List(Of GridEXRow)
    Private mFilterRow As GridEXRow
    Private mLoading As Boolean
    Private ReadOnly mTexts As New Dictionary(Of GridEXBuiltInText, String)
    Private ReadOnly mFonts As New Dictionary(Of String, Font)
    Private mAllowEdit As InheritableBoolean = InheritableBoolean.Default
    Private mSelectionMode As SelectionMode = SelectionMode.SingleSelection
    Private mColumnAutoResize As Boolean
    Private mGroupByBoxVisible As Boolean = True
    Private mAlternatingColors As Boolean

    Public Event RowDoubleClick(ByVal sender As Object, ByVal e As RowActionEventArgs)
    Public Event RowDrag(ByVal sender As Object, ByVal e As RowDragEventArgs)
    Public Event CellValueChanged(ByVal sender As Object, ByVal e As ColumnActionEventArgs)
    Public Event FormattingRow(ByVal sender As Object, ByVal e As RowLoadEventArgs)
    Public Event SelectionChanged(ByVal sender As Object, ByVal e As EventArgs)

    Public Sub New()
        mTable = New GridEXTable(Me)
        mView.Dock = DockStyle.Fill
        mView.AllowUserToAddRows = False
        mView.AllowUserToDeleteRows = False
        mView.AllowUserToResizeRows = False
        mView.RowHeadersVisible = False
        mView.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        mView.MultiSelect = False
        mView.ReadOnly = True
        mView.EnableHeadersVisualStyles = False
        mView.BackgroundColor = SystemColors.Window
        mGroupByBox.Dock = DockStyle.Top
        mGroupByBox.Height = 24
        mGroupByBox.TextAlign = ContentAlignment.MiddleLeft
        mGroupByBox.BackColor = SystemColors.ControlDark
        mGroupByBox.ForeColor = SystemColors.ControlLightLight
        mGroupByBox.AllowDrop = True
        AddHandler mGroupByBox.DragEnter, AddressOf GroupByBox_DragEnter
        AddHandler mGroupByBox.DragDrop, AddressOf GroupByBox_DragDrop
        AddHandler mGroupByBox.DoubleClick, AddressOf GroupByBox_DoubleClick
        mFilterView.Dock = DockStyle.Top
        mFilterView.ColumnHeadersVisible = False
        mFilterView.RowHeadersVisible = False
        mFilterView.AllowUserToAddRows = False
        mFilterView.AllowUserToDeleteRows = False
        mFilterView.AllowUserToResizeRows = False
        mFilterView.ScrollBars = ScrollBars.None
        mFilterView.BackgroundColor = SystemColors.Info
        mFilterView.Visible = False
        Controls.Add(mView)
        Controls.Add(mFilterView)
        Controls.Add(mGroupByBox)
        For Each s As GridEXFormatStyle In New GridEXFormatStyle() {RowFormatStyle, AlternatingRowFormatStyle, SelectedFormatStyle, HeaderFormatStyle, GroupRowFormatStyle}
            AddHandler s.Changed, AddressOf FormatStyleChanged
        Next
        ApplyHeaderStyle()
        ShowGroupByBox()
    End Sub

#Region "Settings"
    Public ReadOnly Property RootTable() As GridEXTable
        Get
            Return mTable
        End Get
    End Property

    Public ReadOnly Property CurrentTable() As GridEXTable
        Get
            Return mTable
        End Get
    End Property

    Public ReadOnly Property RowFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property AlternatingRowFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property SelectedFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property SelectedInactiveFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property HeaderFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property FocusCellFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property GroupByBoxFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property GroupByBoxInfoFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property GroupRowFormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property WatermarkImage() As New GridEXBackgroundImage
    Public ReadOnly Property EditorsControlStyle() As New GridEXEditorsControlStyle
    Public Property DesignTimeLayout() As GridEXLayout
    Public Property BorderStyle() As BorderStyle
    Public Property EmptyRows() As Boolean
    Public Property FlatBorderColor() As Color
    Public Property FocusStyle() As FocusStyle
    Public Property GridLineStyle() As GridLineStyle
    Public Property ThemedAreas() As ThemedArea
    Public Property EnterKeyBehavior() As EnterKeyBehavior
    Public Property TabKeyBehavior() As TabKeyBehavior
    Public Property AcceptsEscape() As Boolean
    Public Property BlendColor() As Color
    Public Property FrozenColumns() As Integer
    Public Property HideSelection() As HideSelection
    Public Property AutoEdit() As Boolean
    Public Property AutomaticSort() As Boolean = True
    Public Property CellSelectionMode() As CellSelectionMode
    Public Property GroupRowVisualStyle() As GroupRowVisualStyle
    Public Property NewRowPosition() As NewRowPosition
    Public Property TreeLineColor() As Color
    Public Property UpdateMode() As UpdateMode

    Public Property AllowEdit() As InheritableBoolean
        Get
            Return mAllowEdit
        End Get
        Set(ByVal value As InheritableBoolean)
            mAllowEdit = value
            ApplyReadOnly()
        End Set
    End Property

    Public Property SelectionMode() As SelectionMode
        Get
            Return mSelectionMode
        End Get
        Set(ByVal value As SelectionMode)
            mSelectionMode = value
            mView.MultiSelect = (value = SelectionMode.MultipleSelection)
        End Set
    End Property

    Public Property ColumnAutoResize() As Boolean
        Get
            Return mColumnAutoResize
        End Get
        Set(ByVal value As Boolean)
            mColumnAutoResize = value
            FitColumnWidths()
        End Set
    End Property

    Public Property AllowColumnDrag() As Boolean
        Get
            Return mView.AllowUserToOrderColumns
        End Get
        Set(ByVal value As Boolean)
            mView.AllowUserToOrderColumns = value
        End Set
    End Property

    Public Property AlternatingColors() As Boolean
        Get
            Return mAlternatingColors
        End Get
        Set(ByVal value As Boolean)
            mAlternatingColors = value
            mView.Invalidate()
        End Set
    End Property

    Public Property GridLineColor() As Color
        Get
            Return mView.GridColor
        End Get
        Set(ByVal value As Color)
            mView.GridColor = value
        End Set
    End Property

    ''' <summary>Automatic shows a filter row over the rows: text typed under a column keeps the rows whose value begins with it.</summary>
    Public Property FilterMode() As FilterMode
        Get
            Return mFilterMode
        End Get
        Set(ByVal value As FilterMode)
            mFilterMode = value
            ShowFilterRow()
        End Set
    End Property

    Public Property GroupByBoxVisible() As Boolean
        Get
            Return mGroupByBoxVisible
        End Get
        Set(ByVal value As Boolean)
            mGroupByBoxVisible = value
            ShowGroupByBox()
        End Set
    End Property

    ''' <summary>Texts the grid shows, such as the line in its group-by box.</summary>
    Public Property BuiltInTexts(ByVal text As GridEXBuiltInText) As String
        Get
            Dim s As String = Nothing
            If mTexts.TryGetValue(text, s) Then Return s
            Return ""
        End Get
        Set(ByVal value As String)
            mTexts(text) = value
            ShowGroupByBox()
        End Set
    End Property

    Public Overrides Property BackColor() As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(ByVal value As Color)
            MyBase.BackColor = value
            mView.BackgroundColor = value
        End Set
    End Property

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)
        mFonts.Clear()
    End Sub

    Protected Overrides Sub OnContextMenuStripChanged(ByVal e As EventArgs)
        MyBase.OnContextMenuStripChanged(e)
        mView.ContextMenuStrip = ContextMenuStrip
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
#End Region

#Region "Binding"
    ''' <summary>Binds a DataSet's table (by name) or a DataTable.</summary>
    Public Sub SetDataBinding(ByVal dataSource As Object, ByVal dataMember As String)
        If TypeOf dataSource Is DataSet Then
            Dim ds As DataSet = CType(dataSource, DataSet)
            mData = If(String.IsNullOrEmpty(dataMember), ds.Tables(0), ds.Tables(dataMember))
        ElseIf TypeOf dataSource Is DataView Then
            mData = CType(dataSource, DataView).Table
        Else
            mData = CType(dataSource, DataTable)
        End If
        LoadRows()
    End Sub

    ''' <summary>Makes one column for each column of the bound data, in the data's order.</summary>
    Public Sub RetrieveStructure()
        mTable.ClearAll()
        If mData IsNot Nothing Then
            For Each dc As DataColumn In mData.Columns
                mTable.Columns.Add(New GridEXColumn(dc.ColumnName))
            Next
        End If
        BuildView()
    End Sub

    ''' <summary>Drops the columns, groups, sort keys, filter and format conditions.</summary>
    Public Sub ClearStructure()
        mTable.ClearAll()
        BuildView()
    End Sub
#End Region

#Region "Rows"
    Friend ReadOnly Property DisplayRows() As List(Of GridEXRow)
        Get
            Return mRows
        End Get
    End Property

    Friend ReadOnly Property DataTable() As DataTable
        Get
            Return mData
        End Get
    End Property

    ''' <summary>The number of shown rows, group rows included.</summary>
    Public ReadOnly Property RowCount() As Integer
        Get
            Return mRows.Count
        End Get
    End Property

    ''' <summary>The number of shown records.</summary>
    Public ReadOnly Property RecordCount() As Integer
        Get
            Dim n As Integer = 0
            For Each r As GridEXRow In mRows
                If r.RowType = RowType.Record Then n += 1
            Next
            Return n
        End Get
    End Property

    ''' <summary>The position of the current row, -1 when there is none.</summary>
    Public Property Row() As Integer
        Get
            If mView.CurrentCell Is Nothing Then Return -1
            Return mView.CurrentCell.RowIndex
        End Get
        Set(ByVal value As Integer)
            If value < 0 OrElse value >= mRows.Count Then Return
            MoveTo(value)
        End Set
    End Property

    Public ReadOnly Property SelectedItems() As GridEXSelectedItemCollection
        Get
            Return New GridEXSelectedItemCollection(Me)
        End Get
    End Property

    ''' <summary>The row that holds the filter's text for each column.</summary>
    Public ReadOnly Property FilterRow() As GridEXRow
        Get
            If mFilterRow Is Nothing Then mFilterRow = New GridEXRow(mTable, RowType.Record, Nothing) With {.IsFilterRow = True}
            Return mFilterRow
        End Get
    End Property

    Friend Function SelectedPositions() As List(Of Integer)
        Dim list As New List(Of Integer)
        For Each r As DataGridViewRow In mView.SelectedRows
            list.Add(r.Index)
        Next
        list.Sort()
        Return list
    End Function

    Friend Sub SelectPosition(ByVal position As Integer)
        If position < 0 OrElse position >= mRows.Count Then Return
        If mSelectionMode = SelectionMode.None Then Return
        If mSelectionMode <> SelectionMode.MultipleSelection Then mView.ClearSelection()
        mView.Rows(position).Selected = True
    End Sub

    Private Sub MoveTo(ByVal position As Integer)
        Dim wasLoading As Boolean = mLoading
        mLoading = True
        Try
            For Each c As DataGridViewColumn In mView.Columns
                If c.Visible Then
                    mView.CurrentCell = mView.Rows(position).Cells(c.Index)
                    Exit For
                End If
            Next
            mView.ClearSelection()
            If mSelectionMode <> SelectionMode.None Then mView.Rows(position).Selected = True
        Finally
            mLoading = wasLoading
        End Try
        If Not mLoading Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>Builds the view's columns from the table's columns, then its rows.</summary>
    Friend Sub BuildView()
        mLoading = True
        ' A new structure has new columns: the filter row and its cells are made again for them.
        mFilterRow = Nothing
        mFilterView.Columns.Clear()
        Try
            mView.Rows.Clear()
            mView.Columns.Clear()
            For Each col As GridEXColumn In mTable.Columns
                Dim vc As DataGridViewColumn
                If col.ColumnType = ColumnType.CheckBox Then
                    vc = New DataGridViewCheckBoxColumn()
                Else
                    vc = New DataGridViewTextBoxColumn()
                End If
                vc.Name = col.Key
                vc.HeaderText = col.Caption
                vc.Visible = col.Visible
                vc.SortMode = DataGridViewColumnSortMode.Programmatic
                vc.ToolTipText = col.HeaderToolTip
                vc.DefaultCellStyle.Format = col.FormatString
                vc.DefaultCellStyle.Alignment = col.ViewAlignment()
                If col.WordWrap Then vc.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                If col.ColumnType <> ColumnType.CheckBox AndAlso mData IsNot Nothing AndAlso mData.Columns.Contains(col.DataMember) Then
                    vc.ValueType = mData.Columns(col.DataMember).DataType
                End If
                vc.Tag = col
                col.ViewColumn = vc
                mView.Columns.Add(vc)
            Next
        Finally
            mLoading = False
        End Try
        ApplyReadOnly()
        LoadRows()
        ShowFilterRow()
    End Sub

    ''' <summary>Shows the filter row, one cell under each column, holding the filter row's texts.</summary>
    Friend Sub ShowFilterRow()
        If mLoadingFilter Then Return
        mFilterView.Visible = (mFilterMode = FilterMode.Automatic AndAlso mTable.Columns.Count > 0)
        If Not mFilterView.Visible Then Return
        mLoadingFilter = True
        Try
            If mFilterView.Columns.Count <> mView.Columns.Count Then
                mFilterView.Rows.Clear()
                mFilterView.Columns.Clear()
                For Each vc As DataGridViewColumn In mView.Columns
                    mFilterView.Columns.Add(New DataGridViewTextBoxColumn With {.Name = vc.Name, .Tag = vc.Tag})
                Next
                mFilterView.Rows.Add()
            End If
            For Each fc As DataGridViewColumn In mFilterView.Columns
                mFilterView.Rows(0).Cells(fc.Index).Value = FilterRow.Cells.Find(CType(fc.Tag, GridEXColumn)).Text
            Next
            mFilterView.Height = mFilterView.Rows(0).Height + 2
            SyncFilterColumns()
        Finally
            mLoadingFilter = False
        End Try
    End Sub

    Private Sub SyncFilterColumns()
        If Not mFilterView.Visible OrElse mFilterView.Columns.Count <> mView.Columns.Count Then Return
        For Each vc As DataGridViewColumn In mView.Columns
            mFilterView.Columns(vc.Index).Visible = vc.Visible
            mFilterView.Columns(vc.Index).Width = vc.Width
        Next
        mFilterView.HorizontalScrollingOffset = mView.HorizontalScrollingOffset
    End Sub

    ''' <summary>Text typed in the filter row filters the rows on every column that has some.</summary>
    Private Sub mFilterView_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mFilterView.CellValueChanged
        If mLoadingFilter OrElse e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Return
        mLoadingFilter = True
        Try
            Dim cond As New GridEXFilterCondition()
            For Each fc As DataGridViewColumn In mFilterView.Columns
                Dim col As GridEXColumn = CType(fc.Tag, GridEXColumn)
                Dim text As String = If(mFilterView.Rows(0).Cells(fc.Index).Value, "").ToString()
                FilterRow.Cells.Find(col).Value = text
                If text <> "" Then cond.AddCondition(New GridEXFilterCondition(col, ConditionOperator.BeginsWith, text))
            Next
            mTable.ApplyFilter(If(cond.Conditions.Count = 0, Nothing, cond))
        Finally
            mLoadingFilter = False
        End Try
    End Sub

    Private Sub mView_ColumnWidthChanged(ByVal sender As Object, ByVal e As DataGridViewColumnEventArgs) Handles mView.ColumnWidthChanged
        SyncFilterColumns()
    End Sub

    Private Sub mView_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles mView.Scroll
        SyncFilterColumns()
    End Sub

    ''' <summary>Lays out the shown rows: the bound records that pass the filter, sorted by groups and sort keys, with a group row where a group's value changes.</summary>
    Friend Sub LoadRows()
        Dim keep As Integer = Row
        mLoading = True
        Try
            mView.Rows.Clear()
            mRows.Clear()
            If mData Is Nothing OrElse mTable.Columns.Count = 0 Then Return

            Dim records As New List(Of DataRow)
            For Each dr As DataRow In mData.Rows
                If dr.RowState = DataRowState.Deleted Then Continue For
                If mTable.FilterCondition IsNot Nothing AndAlso Not mTable.FilterCondition.Matches(dr) Then Continue For
                records.Add(dr)
            Next

            Dim keys As New List(Of KeyValuePair(Of GridEXColumn, SortOrder))
            For Each g As GridEXGroup In mTable.Groups
                keys.Add(New KeyValuePair(Of GridEXColumn, SortOrder)(g.Column, If(g.SortOrder = SortOrder.Descending, SortOrder.Descending, SortOrder.Ascending)))
            Next
            For Each k As GridEXSortKey In mTable.SortKeys
                If k.SortOrder <> SortOrder.None Then keys.Add(New KeyValuePair(Of GridEXColumn, SortOrder)(k.Column, k.SortOrder))
            Next
            If keys.Count > 0 Then
                Dim order As New Dictionary(Of DataRow, Integer)
                For i As Integer = 0 To records.Count - 1
                    order(records(i)) = i
                Next
                records.Sort(Function(a As DataRow, b As DataRow)
                                 For Each kv As KeyValuePair(Of GridEXColumn, SortOrder) In keys
                                     Dim c As Integer = CompareValues(a(kv.Key.DataMember), b(kv.Key.DataMember))
                                     If c <> 0 Then Return If(kv.Value = SortOrder.Descending, -c, c)
                                 Next
                                 Return order(a).CompareTo(order(b))
                             End Function)
            End If

            Dim groups As New List(Of GridEXGroup)
            For Each g As GridEXGroup In mTable.Groups
                groups.Add(g)
            Next
            Dim last(groups.Count - 1) As String
            Dim recordIndex As Integer = 0
            For Each dr As DataRow In records
                Dim changed As Boolean = (recordIndex = 0)
                For level As Integer = 0 To groups.Count - 1
                    Dim value As String = groups(level).Column.FormatValue(dr(groups(level).Column.DataMember))
                    If changed OrElse value <> last(level) Then
                        changed = True
                        last(level) = value
                        Dim gr As New GridEXRow(mTable, RowType.GroupHeader, Nothing)
                        gr.GroupCaption = New String(" "c, level * 4) & groups(level).Column.Caption & ": " & value
                        AddViewRow(gr)
                    End If
                Next
                Dim r As New GridEXRow(mTable, RowType.Record, dr)
                r.RecordIndex = recordIndex
                recordIndex += 1
                RaiseEvent FormattingRow(Me, New RowLoadEventArgs(r))
                AddViewRow(r)
            Next

            For Each vc As DataGridViewColumn In mView.Columns
                vc.HeaderCell.SortGlyphDirection = System.Windows.Forms.SortOrder.None
            Next
            For Each k As GridEXSortKey In mTable.SortKeys
                If k.Column.ViewColumn IsNot Nothing AndAlso k.Column.ViewColumn.DataGridView Is mView Then
                    k.Column.ViewColumn.HeaderCell.SortGlyphDirection = If(k.SortOrder = SortOrder.Descending, System.Windows.Forms.SortOrder.Descending, System.Windows.Forms.SortOrder.Ascending)
                End If
            Next
        Finally
            mLoading = False
            FitColumnWidths()
            ShowGroupByBox()
        End Try
        If mRows.Count > 0 Then
            MoveTo(If(keep >= 0 AndAlso keep < mRows.Count, keep, 0))
        End If
    End Sub

    Private Sub AddViewRow(ByVal r As GridEXRow)
        Dim values(mView.Columns.Count - 1) As Object
        Dim captionPlaced As Boolean = False
        For Each vc As DataGridViewColumn In mView.Columns
            Dim col As GridEXColumn = CType(vc.Tag, GridEXColumn)
            If r.RowType = RowType.GroupHeader Then
                If vc.Visible AndAlso Not captionPlaced AndAlso Not TypeOf vc Is DataGridViewCheckBoxColumn Then
                    values(vc.Index) = r.GroupCaption
                    captionPlaced = True
                End If
            Else
                Dim v As Object = r.Cells.Find(col).Value
                If TypeOf vc Is DataGridViewCheckBoxColumn Then
                    v = Not (v Is Nothing OrElse IsDBNull(v)) AndAlso CBool(v)
                ElseIf col.ColumnType = ColumnType.Image Then
                    v = Nothing
                End If
                values(vc.Index) = If(v Is Nothing, DBNull.Value, v)
            End If
        Next
        mRows.Add(r)
        Dim index As Integer = mView.Rows.Add()
        Dim row As DataGridViewRow = mView.Rows(index)
        For i As Integer = 0 To values.Length - 1
            If r.RowType = RowType.GroupHeader Then
                row.Cells(i).ValueType = GetType(String)
            End If
            row.Cells(i).Value = values(i)
        Next
        If r.RowType = RowType.GroupHeader Then row.ReadOnly = True
    End Sub

    Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object) As Integer
        Dim aNull As Boolean = a Is Nothing OrElse IsDBNull(a)
        Dim bNull As Boolean = b Is Nothing OrElse IsDBNull(b)
        If aNull OrElse bNull Then Return If(aNull, 0, 1) - If(bNull, 0, 1)
        If TypeOf a Is String Then Return String.Compare(CStr(a), CStr(b), StringComparison.CurrentCultureIgnoreCase)
        If TypeOf a Is IComparable AndAlso a.GetType() Is b.GetType() Then Return CType(a, IComparable).CompareTo(b)
        Return String.Compare(a.ToString(), b.ToString(), StringComparison.CurrentCultureIgnoreCase)
    End Function
#End Region

#Region "Look"
    Friend Sub ApplyReadOnly()
        mView.ReadOnly = (mAllowEdit <> InheritableBoolean.True)
        For Each vc As DataGridViewColumn In mView.Columns
            Dim col As GridEXColumn = CType(vc.Tag, GridEXColumn)
            vc.ReadOnly = mView.ReadOnly OrElse col.EditType = EditType.NoEdit OrElse col.ColumnType = ColumnType.Image
        Next
    End Sub

    ''' <summary>Gives the view columns the widths of the table's columns; with ColumnAutoResize they share the grid's width in that proportion.</summary>
    Friend Sub FitColumnWidths()
        Dim total As Integer = 0
        For Each col As GridEXColumn In mTable.Columns
            If col.Visible Then total += Math.Max(col.Width, 1)
        Next
        Dim room As Integer = mView.ClientSize.Width - 2
        For Each col As GridEXColumn In mTable.Columns
            If col.ViewColumn Is Nothing OrElse col.ViewColumn.DataGridView IsNot mView Then Continue For
            Dim w As Integer = Math.Max(col.Width, 1)
            If mColumnAutoResize AndAlso total > 0 AndAlso room > 20 Then w = Math.Max(CInt(w * room / total), 5)
            col.ViewColumn.Width = Math.Max(w, 2)
        Next
        SyncFilterColumns()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        FitColumnWidths()
    End Sub

    Private Sub ShowGroupByBox()
        mGroupByBox.Visible = mGroupByBoxVisible
        If mTable Is Nothing Then Return
        If mTable.Groups.Count > 0 Then
            Dim names As New List(Of String)
            For Each g As GridEXGroup In mTable.Groups
                names.Add(g.Column.Caption)
            Next
            mGroupByBox.Text = String.Join(" > ", names.ToArray())
        ElseIf BuiltInTexts(GridEXBuiltInText.GroupByBoxInfoText) <> "" Then
            mGroupByBox.Text = BuiltInTexts(GridEXBuiltInText.GroupByBoxInfoText)
        Else
            mGroupByBox.Text = BuiltInTexts(GridEXBuiltInText.Grouping)
        End If
    End Sub

    Private Sub FormatStyleChanged(ByVal sender As Object, ByVal e As EventArgs)
        mFonts.Clear()
        ApplyHeaderStyle()
        mView.Invalidate()
    End Sub

    Private Sub ApplyHeaderStyle()
        Dim h As DataGridViewCellStyle = mView.ColumnHeadersDefaultCellStyle
        h.BackColor = If(HeaderFormatStyle.BackColor.IsEmpty, SystemColors.Control, HeaderFormatStyle.BackColor)
        h.ForeColor = If(HeaderFormatStyle.ForeColor.IsEmpty, SystemColors.ControlText, HeaderFormatStyle.ForeColor)
        h.Font = StyledFont(HeaderFormatStyle, Font)
        mView.DefaultCellStyle.SelectionBackColor = If(SelectedFormatStyle.BackColor.IsEmpty, SystemColors.Highlight, SelectedFormatStyle.BackColor)
        mView.DefaultCellStyle.SelectionForeColor = If(SelectedFormatStyle.ForeColor.IsEmpty, SystemColors.HighlightText, SelectedFormatStyle.ForeColor)
    End Sub

    ''' <summary>The font a style gives on top of a base font, made once per style and kept.</summary>
    Friend Function StyledFont(ByVal style As GridEXFormatStyle, ByVal baseFont As Font) As Font
        Dim key As String = style.GetHashCode() & "|" & baseFont.GetHashCode()
        Dim f As Font = Nothing
        If Not mFonts.TryGetValue(key, f) Then
            f = If(style.StyleFont(baseFont), baseFont)
            mFonts(key) = f
        End If
        Return f
    End Function

    ''' <summary>The styles that apply to a shown row, in the order they are laid on.</summary>
    Friend Function RowStyles(ByVal r As GridEXRow) As List(Of GridEXFormatStyle)
        Dim list As New List(Of GridEXFormatStyle)
        If r.RowType = RowType.GroupHeader Then
            list.Add(GroupRowFormatStyle)
            Return list
        End If
        list.Add(RowFormatStyle)
        If mAlternatingColors AndAlso r.RecordIndex Mod 2 = 1 Then list.Add(AlternatingRowFormatStyle)
        For Each fc As GridEXFormatCondition In mTable.FormatConditions
            If fc.Matches(r.DataRow) Then list.Add(fc.FormatStyle)
        Next
        Return list
    End Function

    Private Sub mView_CellFormatting(ByVal sender As Object, ByVal e As DataGridViewCellFormattingEventArgs) Handles mView.CellFormatting
        If e.RowIndex < 0 OrElse e.RowIndex >= mRows.Count Then Return
        Dim r As GridEXRow = mRows(e.RowIndex)
        Dim f As Font = Font
        For Each s As GridEXFormatStyle In RowStyles(r)
            If Not s.BackColor.IsEmpty Then e.CellStyle.BackColor = s.BackColor
            If Not s.ForeColor.IsEmpty Then e.CellStyle.ForeColor = s.ForeColor
            f = StyledFont(s, f)
        Next
        If r.RowType = RowType.GroupHeader Then
            If GroupRowFormatStyle.BackColor.IsEmpty Then e.CellStyle.BackColor = SystemColors.ControlLight
            f = StyledFont(GroupCaptionStyle, f)
        End If
        e.CellStyle.Font = f
    End Sub

    Private ReadOnly GroupCaptionStyle As New GridEXFormatStyle With {.FontBold = TriState.True}

    ''' <summary>Draws the images of image cells and of column headers.</summary>
    Private Sub mView_CellPainting(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs) Handles mView.CellPainting
        If e.ColumnIndex < 0 Then Return
        Dim col As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
        Dim img As Image = Nothing
        Dim style As GridEXFormatStyle = col.CellStyle
        If e.RowIndex = -1 Then
            img = col.HeaderStyle.BackgroundImage
            style = col.HeaderStyle
        ElseIf e.RowIndex < mRows.Count AndAlso mRows(e.RowIndex).RowType = RowType.Record Then
            img = mRows(e.RowIndex).Cells.Find(col).Image
        End If
        If img Is Nothing Then Return
        e.Paint(e.CellBounds, DataGridViewPaintParts.All)
        Dim x As Integer = e.CellBounds.Left + 2
        Dim y As Integer = e.CellBounds.Top + 2
        If e.RowIndex = -1 OrElse style.ImageHorizontalAlignment = ImageHorizontalAlignment.Center Then x = e.CellBounds.Left + (e.CellBounds.Width - img.Width) \ 2
        If e.RowIndex = -1 OrElse style.ImageVerticalAlignment = ImageVerticalAlignment.Center Then y = e.CellBounds.Top + (e.CellBounds.Height - img.Height) \ 2
        e.Graphics.DrawImage(img, New Rectangle(x, y, Math.Min(img.Width, e.CellBounds.Width), Math.Min(img.Height, e.CellBounds.Height)))
        e.Handled = True
    End Sub
#End Region

#Region "View events"
    ''' <summary>An edited cell writes its value into the bound row, then CellValueChanged is raised; an edit that leaves the value as it was raises nothing.</summary>
    Private Sub mView_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mView.CellValueChanged
        If mLoading OrElse e.RowIndex < 0 OrElse e.RowIndex >= mRows.Count OrElse e.ColumnIndex < 0 Then Return
        Dim r As GridEXRow = mRows(e.RowIndex)
        If r.RowType <> RowType.Record Then Return
        Dim col As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
        Dim v As Object = mView.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        If v Is Nothing OrElse (TypeOf v Is String AndAlso CStr(v) = "" AndAlso mData.Columns.Contains(col.DataMember) AndAlso mData.Columns(col.DataMember).DataType IsNot GetType(String)) Then v = DBNull.Value
        If Object.Equals(r.Cells.Find(col).Value, v) Then Return
        r.Cells.Find(col).Value = v
        RaiseEvent CellValueChanged(Me, New ColumnActionEventArgs(col))
    End Sub

    Private Sub mView_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mView.CurrentCellDirtyStateChanged
        If mView.IsCurrentCellDirty AndAlso TypeOf mView.CurrentCell Is DataGridViewCheckBoxCell Then mView.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub

    ''' <summary>A right click on a cell being edited opens the grid's menu, not the edit box's own, so its row commands run on the row, which stays selected.</summary>
    Private Sub mView_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles mView.EditingControlShowing
        If mView.ContextMenuStrip Is Nothing Then Return
        e.Control.ContextMenu = Nothing
        e.Control.ContextMenuStrip = mView.ContextMenuStrip
    End Sub

    Private Sub mView_DataError(ByVal sender As Object, ByVal e As DataGridViewDataErrorEventArgs) Handles mView.DataError
        e.ThrowException = False
        e.Cancel = True
    End Sub

    Private Sub mView_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles mView.CellDoubleClick
        If e.RowIndex < 0 OrElse e.RowIndex >= mRows.Count Then Return
        RaiseEvent RowDoubleClick(Me, New RowActionEventArgs(mRows(e.RowIndex)))
    End Sub

    Private Sub mView_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles mView.SelectionChanged
        If Not mLoading Then RaiseEvent SelectionChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>A right click selects the row under the mouse unless it is selected already; a left press on a header may start a drag to the group-by box, one on a record a drag of that row.</summary>
    Private Sub mView_CellMouseDown(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mView.CellMouseDown
        If e.Button = MouseButtons.Right AndAlso e.RowIndex >= 0 AndAlso Not mView.Rows(e.RowIndex).Selected Then MoveTo(e.RowIndex)
        mDragColumn = Nothing
        mDragRow = Nothing
        If e.RowIndex >= 0 AndAlso e.RowIndex < mRows.Count AndAlso e.Button = MouseButtons.Left AndAlso mRows(e.RowIndex).RowType = RowType.Record Then
            mDragRow = mRows(e.RowIndex)
            mDragStart = Control.MousePosition
        End If
        If e.RowIndex = -1 AndAlso e.ColumnIndex >= 0 AndAlso e.Button = MouseButtons.Left Then
            mDragColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
            mDragStart = Control.MousePosition
        End If
    End Sub

    ''' <summary>A click on a column header sorts on that column, the other way on a second click.</summary>
    Private Sub mView_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles mView.ColumnHeaderMouseClick
        If Not AutomaticSort OrElse e.Button <> MouseButtons.Left Then Return
        Dim col As GridEXColumn = CType(mView.Columns(e.ColumnIndex).Tag, GridEXColumn)
        Dim order As SortOrder = If(col.SortOrder = SortOrder.Ascending, SortOrder.Descending, SortOrder.Ascending)
        mTable.SortKeys.ClearItems()
        mTable.SortKeys.Add(New GridEXSortKey(col, order))
    End Sub

    Private mDragColumn As GridEXColumn
    Private mDragRow As GridEXRow
    Private mDragStart As Point

    ''' <summary>A column header dragged onto the group-by box groups the rows by that column; a record dragged raises RowDrag, where the owner starts its own drag.</summary>
    Private Sub mView_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles mView.MouseMove
        If e.Button <> MouseButtons.Left Then Return
        Dim p As Point = Control.MousePosition
        If Math.Abs(p.X - mDragStart.X) + Math.Abs(p.Y - mDragStart.Y) < 8 Then Return
        If mDragRow IsNot Nothing Then
            Dim row As GridEXRow = mDragRow
            mDragRow = Nothing
            RaiseEvent RowDrag(Me, New RowDragEventArgs(row))
            Return
        End If
        If mDragColumn Is Nothing OrElse Not mGroupByBox.Visible Then Return
        Dim col As GridEXColumn = mDragColumn
        mDragColumn = Nothing
        mView.DoDragDrop(col.Key, DragDropEffects.Copy)
    End Sub

    Private Sub GroupByBox_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(String)) Then e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub GroupByBox_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        Dim col As GridEXColumn = mTable.Columns(CStr(e.Data.GetData(GetType(String))))
        For Each g As GridEXGroup In mTable.Groups
            If g.Column Is col Then Return
        Next
        mTable.Groups.Add(New GridEXGroup(col))
    End Sub

    ''' <summary>A double click on the group-by box takes off the innermost group.</summary>
    Private Sub GroupByBox_DoubleClick(ByVal sender As Object, ByVal e As EventArgs)
        If mTable.Groups.Count = 0 Then Return
        mTable.Groups.RemoveAt(mTable.Groups.Count - 1)
    End Sub

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        FitColumnWidths()
    End Sub

    Private Sub mView_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mView.KeyDown
        OnKeyDown(e)
    End Sub

    Private Sub mView_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles mView.KeyPress
        OnKeyPress(e)
    End Sub

    Private Sub mView_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles mView.KeyUp
        OnKeyUp(e)
    End Sub
#End Region
End Class
