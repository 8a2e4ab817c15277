' Replacement for the Janus GridEX (Janus.Windows.GridEX) rows, cells, selected items and event arguments.

''' <summary>A shown row of the grid: a record, bound to its DataRow, or a group row.</summary>
Public Class GridEXRow
    Private ReadOnly mCells As GridEXCellCollection

    Friend Sub New(ByVal table As GridEXTable, ByVal rowType As RowType, ByVal dataRow As DataRow)
        Me.RowType = rowType
        Me.DataRow = dataRow
        mCells = New GridEXCellCollection(Me, table)
    End Sub

    Public ReadOnly Property RowType() As RowType
    Friend ReadOnly Property DataRow() As DataRow
    ''' <summary>The grid's filter row: its cells hold the text typed to filter each column.</summary>
    Friend Property IsFilterRow() As Boolean
    ''' <summary>For a group row: the text it shows.</summary>
    Friend Property GroupCaption() As String = ""
    ''' <summary>For a record: its place among the shown records.</summary>
    Friend Property RecordIndex() As Integer

    Public ReadOnly Property Cells() As GridEXCellCollection
        Get
            Return mCells
        End Get
    End Property
End Class

''' <summary>The cells of a row, by column position (the data's column order) and by column key.</summary>
Public Class GridEXCellCollection
    Implements IEnumerable

    Private ReadOnly mItems As New List(Of GridEXCell)

    Friend Sub New(ByVal row As GridEXRow, ByVal table As GridEXTable)
        For Each c As GridEXColumn In table.Columns
            mItems.Add(New GridEXCell(row, c))
        Next
    End Sub

    Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXCell
        Get
            Return mItems(index)
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal key As String) As GridEXCell
        Get
            For Each c As GridEXCell In mItems
                If String.Equals(c.Column.Key, key, StringComparison.OrdinalIgnoreCase) Then Return c
            Next
            Throw New ArgumentException("There is no column with the key '" & key & "'.", "key")
        End Get
    End Property

    Friend Function Find(ByVal column As GridEXColumn) As GridEXCell
        For Each c As GridEXCell In mItems
            If c.Column Is column Then Return c
        Next
        Return Nothing
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator()
    End Function
End Class

''' <summary>One cell: its value comes from the bound DataRow; unbound cells keep their own.</summary>
Public Class GridEXCell
    Private ReadOnly mRow As GridEXRow
    Private mOwnValue As Object

    Friend Sub New(ByVal row As GridEXRow, ByVal column As GridEXColumn)
        mRow = row
        Me.Column = column
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
    Public Property Image() As Image

    Private ReadOnly Property IsBound() As Boolean
        Get
            Return Column.Bound AndAlso mRow.DataRow IsNot Nothing AndAlso mRow.DataRow.RowState <> DataRowState.Deleted _
                AndAlso mRow.DataRow.RowState <> DataRowState.Detached AndAlso mRow.DataRow.Table.Columns.Contains(Column.DataMember)
        End Get
    End Property

    Public Property Value() As Object
        Get
            If IsBound Then Return mRow.DataRow(Column.DataMember)
            Return mOwnValue
        End Get
        Set(ByVal value As Object)
            If IsBound Then
                mRow.DataRow(Column.DataMember) = If(value Is Nothing, DBNull.Value, value)
            Else
                mOwnValue = value
                If mRow.IsFilterRow AndAlso Column.Table IsNot Nothing AndAlso Column.Table.Owner IsNot Nothing Then Column.Table.Owner.ShowFilterRow()
            End If
        End Set
    End Property

    Public Property Text() As String
        Get
            Return Column.FormatValue(Value)
        End Get
        Set(ByVal value As String)
            Me.Value = value
        End Set
    End Property
End Class

''' <summary>A selected row of the grid.</summary>
Public Class GridEXSelectedItem
    Private ReadOnly mRow As GridEXRow

    Friend Sub New(ByVal row As GridEXRow, ByVal position As Integer)
        mRow = row
        Me.Position = position
    End Sub

    Public ReadOnly Property Position() As Integer

    Public ReadOnly Property RowType() As RowType
        Get
            Return mRow.RowType
        End Get
    End Property

    Public Function GetRow() As GridEXRow
        Return mRow
    End Function
End Class

''' <summary>The selected rows of a grid, top to bottom, read when asked for.</summary>
Public Class GridEXSelectedItemCollection
    Implements IEnumerable

    Private ReadOnly mGrid As GridEX

    Friend Sub New(ByVal grid As GridEX)
        mGrid = grid
    End Sub

    Private Function Items() As List(Of GridEXSelectedItem)
        Dim list As New List(Of GridEXSelectedItem)
        For Each i As Integer In mGrid.SelectedPositions()
            list.Add(New GridEXSelectedItem(mGrid.DisplayRows(i), i))
        Next
        Return list
    End Function

    Public ReadOnly Property Count() As Integer
        Get
            Return mGrid.SelectedPositions().Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As GridEXSelectedItem
        Get
            Return Items()(index)
        End Get
    End Property

    ''' <summary>Selects the row at a position as well.</summary>
    Public Sub Add(ByVal position As Integer)
        mGrid.SelectPosition(position)
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return Items().GetEnumerator()
    End Function
End Class

Public Class RowActionEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal row As GridEXRow)
        Me.Row = row
    End Sub

    Public ReadOnly Property Row() As GridEXRow
End Class

''' <summary>The record row being dragged.</summary>
Public Class RowDragEventArgs
    Inherits RowActionEventArgs

    Friend Sub New(ByVal row As GridEXRow)
        MyBase.New(row)
    End Sub
End Class

Public Class RowLoadEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal row As GridEXRow)
        Me.Row = row
    End Sub

    Public ReadOnly Property Row() As GridEXRow
End Class

Public Class ColumnActionEventArgs
    Inherits EventArgs

    Friend Sub New(ByVal column As GridEXColumn)
        Me.Column = column
    End Sub

    Public ReadOnly Property Column() As GridEXColumn
End Class
