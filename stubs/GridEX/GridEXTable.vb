' Replacement for the Janus GridEX (Janus.Windows.GridEX) table model: columns, groups, sort keys, filter and format conditions.

''' <summary>The grid's table: its columns and how its rows are grouped, sorted, filtered and formatted.</summary>
Public Class GridEXTable
    Private ReadOnly mOwner As GridEX
    Private mFilter As GridEXFilterCondition

    Friend Sub New(ByVal owner As GridEX)
        mOwner = owner
        Columns = New GridEXColumnCollection(Me, False)
        Groups = New GridEXGroupCollection(Me)
        SortKeys = New GridEXSortKeyCollection(Me)
        FormatConditions = New GridEXFormatConditionCollection(Me)
    End Sub

    Friend ReadOnly Property Owner() As GridEX
        Get
            Return mOwner
        End Get
    End Property

    Public ReadOnly Property Columns() As GridEXColumnCollection
    Public ReadOnly Property Groups() As GridEXGroupCollection
    Public ReadOnly Property SortKeys() As GridEXSortKeyCollection
    Public ReadOnly Property FormatConditions() As GridEXFormatConditionCollection
    Public Property PreviewRow() As Boolean
    Public Property PreviewRowLines() As Integer

    ''' <summary>The filter the shown rows pass, or Nothing when there is none.</summary>
    Public ReadOnly Property FilterCondition() As GridEXFilterCondition
        Get
            Return mFilter
        End Get
    End Property

    Public Sub ApplyFilter(ByVal condition As GridEXFilterCondition)
        mFilter = condition
        Changed()
    End Sub

    Friend Sub ClearAll()
        Columns.ClearItems()
        Groups.ClearItems()
        SortKeys.ClearItems()
        FormatConditions.ClearItems()
        mFilter = Nothing
    End Sub

    ''' <summary>Rows must be laid out again.</summary>
    Friend Sub Changed()
        If mOwner IsNot Nothing Then mOwner.LoadRows()
    End Sub

    ''' <summary>Columns must be built again.</summary>
    Friend Sub StructureChanged()
        If mOwner IsNot Nothing Then mOwner.BuildView()
    End Sub
End Class

''' <summary>One column of the grid, bound by DataMember to a column of the data.</summary>
Public Class GridEXColumn
    Friend Table As GridEXTable
    Friend ViewColumn As System.Windows.Forms.DataGridViewColumn
    Private mWidth As Integer = 100
    Private mVisible As Boolean = True
    Private mCaption As String = ""
    Private mFormatString As String = ""
    Private mEditType As EditType = EditType.Default
    Private mColumnType As ColumnType = ColumnType.Text
    Private mHeaderToolTip As String = ""
    Private mWordWrap As Boolean
    Private mBound As Boolean = True
    Private mTextAlignment As TextAlignment = TextAlignment.Near

    Friend Sub New(ByVal key As String)
        Me.Key = key
        mCaption = key
        DataMember = key
    End Sub

    Public Property Key() As String
    Public Property DataMember() As String
    Public ReadOnly Property CellStyle() As New GridEXFormatStyle
    Public ReadOnly Property HeaderStyle() As New GridEXFormatStyle
    Public Property MaxLines() As Integer
    Public Property MinLines() As Integer

    Public Property Width() As Integer
        Get
            Return mWidth
        End Get
        Set(ByVal value As Integer)
            mWidth = value
            If Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then Table.Owner.FitColumnWidths()
        End Set
    End Property

    Public Property Visible() As Boolean
        Get
            Return mVisible
        End Get
        Set(ByVal value As Boolean)
            mVisible = value
            If ViewColumn IsNot Nothing Then ViewColumn.Visible = value
            If Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then Table.Owner.FitColumnWidths()
        End Set
    End Property

    Public Property Caption() As String
        Get
            Return mCaption
        End Get
        Set(ByVal value As String)
            mCaption = value
            If ViewColumn IsNot Nothing Then ViewColumn.HeaderText = value
        End Set
    End Property

    Public Property FormatString() As String
        Get
            Return mFormatString
        End Get
        Set(ByVal value As String)
            mFormatString = value
            If ViewColumn IsNot Nothing Then ViewColumn.DefaultCellStyle.Format = value
        End Set
    End Property

    Public Property HeaderToolTip() As String
        Get
            Return mHeaderToolTip
        End Get
        Set(ByVal value As String)
            mHeaderToolTip = value
            If ViewColumn IsNot Nothing Then ViewColumn.ToolTipText = value
        End Set
    End Property

    Public Property EditType() As EditType
        Get
            Return mEditType
        End Get
        Set(ByVal value As EditType)
            mEditType = value
            If Table IsNot Nothing AndAlso Table.Owner IsNot Nothing Then Table.Owner.ApplyReadOnly()
        End Set
    End Property

    Public Property Bound() As Boolean
        Get
            Return mBound
        End Get
        Set(ByVal value As Boolean)
            mBound = value
        End Set
    End Property

    Public Property ColumnType() As ColumnType
        Get
            Return mColumnType
        End Get
        Set(ByVal value As ColumnType)
            If mColumnType = value Then Return
            mColumnType = value
            If Table IsNot Nothing Then Table.StructureChanged()
        End Set
    End Property

    Public Property WordWrap() As Boolean
        Get
            Return mWordWrap
        End Get
        Set(ByVal value As Boolean)
            mWordWrap = value
            If ViewColumn IsNot Nothing Then
                ViewColumn.DefaultCellStyle.WrapMode = If(value, System.Windows.Forms.DataGridViewTriState.True, System.Windows.Forms.DataGridViewTriState.False)
                If value Then ViewColumn.DataGridView.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
            End If
        End Set
    End Property

    Public Property TextAlignment() As TextAlignment
        Get
            Return mTextAlignment
        End Get
        Set(ByVal value As TextAlignment)
            mTextAlignment = value
            If ViewColumn IsNot Nothing Then ViewColumn.DefaultCellStyle.Alignment = ViewAlignment()
        End Set
    End Property

    Friend Function ViewAlignment() As System.Windows.Forms.DataGridViewContentAlignment
        Select Case mTextAlignment
            Case TextAlignment.Center
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
            Case TextAlignment.Far
                Return System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        End Select
        Return System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    End Function

    ''' <summary>The order the rows are sorted or grouped on this column.</summary>
    Public ReadOnly Property SortOrder() As SortOrder
        Get
            If Table Is Nothing Then Return SortOrder.None
            For Each k As GridEXSortKey In Table.SortKeys
                If k.Column Is Me Then Return k.SortOrder
            Next
            For Each g As GridEXGroup In Table.Groups
                If g.Column Is Me Then Return g.SortOrder
            Next
            Return SortOrder.None
        End Get
    End Property

    ''' <summary>The text a value shows in this column.</summary>
    Friend Function FormatValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        If mFormatString <> "" AndAlso TypeOf value Is IFormattable Then
            Return CType(value, IFormattable).ToString(mFormatString, Nothing)
        End If
        Return value.ToString()
    End Function
End Class

''' <summary>The columns of a table, by position and by key.</summary>
Public Class GridEXColumnCollection
    Implements IEnumerable

    Private ReadOnly mTable As GridEXTable
    Private ReadOnly mGrowOnDemand As Boolean
    Private ReadOnly mItems As New List(Of GridEXColumn)

    Friend Sub New(ByVal table As GridEXTable, ByVal growOnDemand As Boolean)
        mTable = table
        mGrowOnDemand = growOnDemand
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXColumn
        Get
            While mGrowOnDemand AndAlso index >= mItems.Count
                Add(New GridEXColumn("Column" & mItems.Count))
            End While
            Return mItems(index)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal key As String) As GridEXColumn
        Get
            For Each c As GridEXColumn In mItems
                If String.Equals(c.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Throw New ArgumentException("There is no column with the key '" & key & "'.", "key")
        End Get
    End Property

    Public ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    Friend Sub Add(ByVal column As GridEXColumn)
        column.Table = mTable
        mItems.Add(column)
    End Sub

    Friend Sub ClearItems()
        mItems.Clear()
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator()
    End Function
End Class

''' <summary>Rows are grouped on a column; each change of its value starts a group row.</summary>
Public Class GridEXGroup
    Public Sub New(ByVal column As GridEXColumn)
        Me.New(column, SortOrder.Ascending)
    End Sub

    Public Sub New(ByVal column As GridEXColumn, ByVal sortOrder As SortOrder)
        If column Is Nothing Then Throw New ArgumentNullException("column")
        Me.Column = column
        Me.SortOrder = sortOrder
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
    Public ReadOnly Property SortOrder() As SortOrder
End Class

''' <summary>The groups of a table, outermost first.</summary>
Public Class GridEXGroupCollection
    Implements IEnumerable

    Private ReadOnly mTable As GridEXTable
    Private ReadOnly mItems As New List(Of GridEXGroup)

    Friend Sub New(ByVal table As GridEXTable)
        mTable = table
    End Sub

    Public Sub Add(ByVal group As GridEXGroup)
        mItems.Add(group)
        mTable.Changed()
    End Sub

    Public Sub Clear()
        mItems.Clear()
        mTable.Changed()
    End Sub

    Friend Sub RemoveAt(ByVal index As Integer)
        mItems.RemoveAt(index)
        mTable.Changed()
    End Sub

    Friend Sub ClearItems()
        mItems.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXGroup
        Get
            Return mItems(index)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator()
    End Function
End Class

''' <summary>Rows are sorted on a column in an order.</summary>
Public Class GridEXSortKey
    Public Sub New(ByVal column As GridEXColumn, ByVal sortOrder As SortOrder)
        If column Is Nothing Then Throw New ArgumentNullException("column")
        Me.Column = column
        Me.SortOrder = sortOrder
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
    Public Property SortOrder() As SortOrder
End Class

''' <summary>The sort keys of a table, first key first.</summary>
Public Class GridEXSortKeyCollection
    Implements IEnumerable

    Private ReadOnly mTable As GridEXTable
    Private ReadOnly mItems As New List(Of GridEXSortKey)

    Friend Sub New(ByVal table As GridEXTable)
        mTable = table
    End Sub

    Public Sub Add(ByVal sortKey As GridEXSortKey)
        mItems.Add(sortKey)
        mTable.Changed()
    End Sub

    Public Sub Clear()
        mItems.Clear()
        mTable.Changed()
    End Sub

    Friend Sub ClearItems()
        mItems.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSortKey
        Get
            Return mItems(index)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator()
    End Function
End Class

''' <summary>A filter: one column compared with a value, or a set of conditions that must all hold.</summary>
Public Class GridEXFilterCondition
    Private ReadOnly mConditions As New List(Of GridEXFilterCondition)

    Public Sub New()
    End Sub

    Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
        Me.Column = column
        Me.ConditionOperator = conditionOperator
        Me.Value1 = value1
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
    Public ReadOnly Property ConditionOperator() As ConditionOperator
    Public ReadOnly Property Value1() As Object

    ''' <summary>The condition that holds the conditions: this one.</summary>
    Public ReadOnly Property FilterCondition() As GridEXFilterCondition
        Get
            Return Me
        End Get
    End Property

    Public ReadOnly Property Conditions() As IList(Of GridEXFilterCondition)
        Get
            Return mConditions
        End Get
    End Property

    Public Sub AddCondition(ByVal condition As GridEXFilterCondition)
        mConditions.Add(condition)
    End Sub

    Friend Function Matches(ByVal row As DataRow) As Boolean
        If Column IsNot Nothing AndAlso Not Compare.Matches(row, Column, ConditionOperator, Value1) Then Return False
        For Each c As GridEXFilterCondition In mConditions
            If Not c.Matches(row) Then Return False
        Next
        Return True
    End Function
End Class

''' <summary>Rows whose column compares true with a value are shown in the condition's style.</summary>
Public Class GridEXFormatCondition
    Public Sub New(ByVal column As GridEXColumn, ByVal conditionOperator As ConditionOperator, ByVal value1 As Object)
        Me.Column = column
        Me.ConditionOperator = conditionOperator
        Me.Value1 = value1
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
    Public ReadOnly Property ConditionOperator() As ConditionOperator
    Public ReadOnly Property Value1() As Object
    Public ReadOnly Property FormatStyle() As New GridEXFormatStyle
    Public ReadOnly Property PreviewRowFormatStyle() As New GridEXFormatStyle

    Friend Function Matches(ByVal row As DataRow) As Boolean
        Return Compare.Matches(row, Column, ConditionOperator, Value1)
    End Function
End Class

''' <summary>The format conditions of a table, applied in order.</summary>
Public Class GridEXFormatConditionCollection
    Implements IEnumerable

    Private ReadOnly mTable As GridEXTable
    Private ReadOnly mItems As New List(Of GridEXFormatCondition)

    Friend Sub New(ByVal table As GridEXTable)
        mTable = table
    End Sub

    Public Sub Add(ByVal condition As GridEXFormatCondition)
        mItems.Add(condition)
        If mTable.Owner IsNot Nothing Then mTable.Owner.Invalidate(True)
    End Sub

    Friend Sub ClearItems()
        mItems.Clear()
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator()
    End Function
End Class

Friend Module Compare
    ''' <summary>Compares a row's value in a column with a value as the grid's conditions do: as text, ignoring case.</summary>
    Friend Function Matches(ByVal row As DataRow, ByVal column As GridEXColumn, ByVal op As ConditionOperator, ByVal value1 As Object) As Boolean
        If row Is Nothing OrElse column Is Nothing OrElse Not row.Table.Columns.Contains(column.DataMember) Then Return False
        Dim cell As Object = row(column.DataMember)
        Dim text As String = If(IsDBNull(cell) OrElse cell Is Nothing, "", cell.ToString())
        Dim wanted As String = If(value1 Is Nothing OrElse IsDBNull(value1), "", value1.ToString())
        Select Case op
            Case ConditionOperator.BeginsWith
                Return text.StartsWith(wanted, StringComparison.CurrentCultureIgnoreCase)
            Case Else
                Return String.Equals(text, wanted, StringComparison.CurrentCultureIgnoreCase)
        End Select
    End Function
End Module
