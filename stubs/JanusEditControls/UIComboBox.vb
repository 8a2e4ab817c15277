' Stand-in for the outside Janus.Windows.EditControls library (UIComboBox, UIComboBoxItem, their
' collection and format style): a Windows Forms ComboBox whose items carry text, value and image,
' filled from the designer or from a list given as DataSource. Written from DorvaTor's callers
' (BusinessObject.InitListUI, the client, listing, settings and commission forms); only the members
' they use.

Public Enum ComboStyle
    DropDownList = 1
End Enum

Public Enum ImageHorizontalAlignment
    Far = 2
End Enum

Public Class UIFormatStyle
    Public Property Font As Font
    Public Property Alpha As Integer
End Class

Public Class UIComboBoxItem
    Public Property Text As String = ""
    Public Property Value As Object
    Public Property Image As Image
    Public ReadOnly Property FormatStyle As New UIFormatStyle

    Public Overrides Function ToString() As String
        Return Text
    End Function
End Class

Public Class UIComboBoxItemCollection
    Implements IEnumerable

    Private ReadOnly mList As ComboBox.ObjectCollection

    Friend Sub New(list As ComboBox.ObjectCollection)
        mList = list
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As UIComboBoxItem
        Get
            Return DirectCast(mList(index), UIComboBoxItem)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return mList.Count
        End Get
    End Property

    Public Sub AddRange(items() As UIComboBoxItem)
        mList.AddRange(items)
    End Sub

    Friend Sub Add(item As UIComboBoxItem)
        mList.Add(item)
    End Sub

    Public Sub Clear()
        mList.Clear()
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Dim copy(mList.Count - 1) As Object
        mList.CopyTo(copy, 0)
        Return copy.GetEnumerator()
    End Function
End Class

Public Class UIComboBox
    Inherits ComboBox

    Private mDataSource As Object
    Private mComboStyle As ComboStyle

    ''' <summary>Raised whenever the selection moves to another item.</summary>
    Public Event SelectedItemChanged As EventHandler

    Public Sub New()
        Items = New UIComboBoxItemCollection(MyBase.Items)
        DrawMode = DrawMode.OwnerDrawFixed
    End Sub

    Public Shadows ReadOnly Property Items As UIComboBoxItemCollection
    Public ReadOnly Property ItemsFormatStyle As New UIFormatStyle
    Public Property DropListFont As Font
    Public Property ImageHorizontalAlignment As ImageHorizontalAlignment

    Public Property ComboStyle As ComboStyle
        Get
            Return mComboStyle
        End Get
        Set(value As ComboStyle)
            mComboStyle = value
            DropDownStyle = If(value = ComboStyle.DropDownList, ComboBoxStyle.DropDownList, ComboBoxStyle.DropDown)
        End Set
    End Property

    ''' <summary>A list whose entries become the items, in order: each entry is an item's value, its text the entry as text.</summary>
    Public Shadows Property DataSource As Object
        Get
            Return mDataSource
        End Get
        Set(value As Object)
            mDataSource = value
            BeginUpdate()
            MyBase.Items.Clear()
            If value IsNot Nothing Then
                For Each entry As Object In DirectCast(value, IEnumerable)
                    Items.Add(New UIComboBoxItem With {.Text = If(entry Is Nothing OrElse IsDBNull(entry), "", entry.ToString()), .Value = entry})
                Next
            End If
            EndUpdate()
        End Set
    End Property

    ''' <summary>The selected UIComboBoxItem; set with an item, or with a value or text to look for.</summary>
    Public Shadows Property SelectedItem As Object
        Get
            Return MyBase.SelectedItem
        End Get
        Set(value As Object)
            SelectedIndex = IndexOfValue(value)
        End Set
    End Property

    ''' <summary>The selected item's value (its text when it has none); set to select the item with that value or text.</summary>
    Public Shadows Property SelectedValue As Object
        Get
            Dim item = TryCast(MyBase.SelectedItem, UIComboBoxItem)
            If item Is Nothing Then Return Nothing
            Return If(item.Value, item.Text)
        End Get
        Set(value As Object)
            SelectedIndex = IndexOfValue(value)
        End Set
    End Property

    Private Function IndexOfValue(value As Object) As Integer
        If value Is Nothing Then Return -1
        Dim item = TryCast(value, UIComboBoxItem)
        If item IsNot Nothing Then Return MyBase.Items.IndexOf(item)
        For i As Integer = 0 To Items.Count - 1
            If Items(i).Value IsNot Nothing AndAlso Object.Equals(Items(i).Value, value) Then Return i
        Next
        Dim text As String = value.ToString()
        For i As Integer = 0 To Items.Count - 1
            If String.Equals(Items(i).Text, text, StringComparison.CurrentCultureIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
        MyBase.OnSelectedIndexChanged(e)
        RaiseEvent SelectedItemChanged(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            Dim item = Items(e.Index)
            Dim textArea As Rectangle = e.Bounds
            If item.Image IsNot Nothing Then
                Dim imageLeft As Integer = If(ImageHorizontalAlignment = ImageHorizontalAlignment.Far, e.Bounds.Right - 18, e.Bounds.Left + 2)
                e.Graphics.DrawImage(item.Image, imageLeft, e.Bounds.Top + (e.Bounds.Height - 16) \ 2, 16, 16)
                If ImageHorizontalAlignment <> ImageHorizontalAlignment.Far Then textArea = New Rectangle(e.Bounds.Left + 20, e.Bounds.Top, e.Bounds.Width - 20, e.Bounds.Height)
            End If
            Dim font As Font = If((e.State And DrawItemState.ComboBoxEdit) = 0, If(DropListFont, If(ItemsFormatStyle.Font, e.Font)), e.Font)
            TextRenderer.DrawText(e.Graphics, item.Text, font, textArea, e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
        End If
        e.DrawFocusRectangle()
    End Sub

End Class
