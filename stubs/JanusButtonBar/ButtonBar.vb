' Stand-in for the outside Janus.Windows.ButtonBar library (ButtonBar, its groups and items, format
' styles and ItemEventArgs): a navigation bar drawn on a Control, group headers stacked from the top,
' the selected group's items listed under its header, items clicked by mouse. Written from
' DorvaTor's callers (frmMain, frmPDFViewer); only the members they use.
Imports System.ComponentModel

<Flags>
Public Enum ThemedArea
    HeaderGroups = 1
    HeaderGroupText = 2
    BorderControl = 4
    Items = 8
    ItemsText = 16
End Enum

Public Enum VisualStyle
    Office2003 = 1
End Enum

Public Enum DragMode
    Complete = 1
End Enum

Public Enum SelectionArea
    Entire = 1
End Enum

''' <summary>Items kept in order, found by position or by key (the first with that key, or Nothing).</summary>
Public MustInherit Class ButtonBarKeyedCollection(Of T As Class)
    Implements IEnumerable

    Friend ReadOnly List As New List(Of T)
    Private ReadOnly mKeyOf As Func(Of T, String)

    Friend Sub New(keyOf As Func(Of T, String))
        mKeyOf = keyOf
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As T
        Get
            Return List(index)
        End Get
    End Property

    Default Public ReadOnly Property Item(key As String) As T
        Get
            Return List.Find(Function(x) mKeyOf(x) = key)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.ToArray().GetEnumerator()
    End Function
End Class

Public Class ItemEventArgs
    Inherits EventArgs

    Public Sub New(item As ButtonBarItem)
        Me.Item = item
    End Sub

    Public ReadOnly Property Item As ButtonBarItem
End Class

Public Class ButtonBarFormatStyle
    Public Property BackColor As Color = Color.Empty
End Class

Public Class VisualStyleAreas
    Public Property ControlBorderStyle As VisualStyle
    Public Property GroupsStyle As VisualStyle
    Public Property ItemsStyle As VisualStyle
End Class

Public Class ButtonBarItem
    Private mText As String = ""
    Private mEnabled As Boolean = True
    Friend Owner As ButtonBarGroup

    Public Sub New()
    End Sub

    Public Sub New(text As String)
        mText = text
    End Sub

    Public Property Key As String = ""
    Public Property Tag As Object
    Public Property ToolTipText As String = ""
    Public Property Image As Image

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            mText = value
            Owner?.Repaint()
        End Set
    End Property

    Public Property Enabled As Boolean
        Get
            Return mEnabled
        End Get
        Set(value As Boolean)
            mEnabled = value
            Owner?.Repaint()
        End Set
    End Property

    Public ReadOnly Property Group As ButtonBarGroup
        Get
            Return Owner
        End Get
    End Property

    ''' <summary>Where the item is drawn, in the bar's client coordinates; empty while its group is closed.</summary>
    Public Property Bounds As Rectangle
        Get
            Return mBounds
        End Get
        Friend Set(value As Rectangle)
            mBounds = value
        End Set
    End Property
    Private mBounds As Rectangle
End Class

Public Class ButtonBarItemCollection
    Inherits ButtonBarKeyedCollection(Of ButtonBarItem)

    Private ReadOnly mGroup As ButtonBarGroup

    Friend Sub New(group As ButtonBarGroup)
        MyBase.New(Function(x) x.Key)
        mGroup = group
    End Sub

    Public Sub Add(item As ButtonBarItem)
        item.Owner = mGroup
        List.Add(item)
        mGroup.Repaint()
    End Sub

    Public Sub Remove(item As ButtonBarItem)
        List.Remove(item)
        mGroup.Repaint()
    End Sub
End Class

Public Class ButtonBarGroup
    Private mText As String = ""
    Friend Owner As ButtonBar

    Public Sub New()
        Items = New ButtonBarItemCollection(Me)
    End Sub

    Public Property Key As String = ""
    Public Property Image As Image
    Public Property ToolTipText As String = ""
    Public ReadOnly Property Items As ButtonBarItemCollection

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            mText = value
            Repaint()
        End Set
    End Property

    Friend Sub Repaint()
        If Owner IsNot Nothing Then Owner.Invalidate()
    End Sub
End Class

Public Class ButtonBarGroupCollection
    Inherits ButtonBarKeyedCollection(Of ButtonBarGroup)

    Private ReadOnly mBar As ButtonBar

    Friend Sub New(bar As ButtonBar)
        MyBase.New(Function(x) x.Key)
        mBar = bar
    End Sub

    Public Sub AddRange(groups() As ButtonBarGroup)
        For Each g In groups
            g.Owner = mBar
            List.Add(g)
        Next
        If mBar.SelectedGroup Is Nothing AndAlso List.Count > 0 Then mBar.SelectedGroup = List(0)
        mBar.Invalidate()
    End Sub
End Class

Public Class ButtonBar
    Inherits Control
    Implements ISupportInitialize

    Private Const HeaderHeight As Integer = 26
    Private Const ItemHeight As Integer = 24
    Private mSelectedGroup As ButtonBarGroup
    Private mHover As ButtonBarItem
    Private ReadOnly mTips As New ToolTip

    Public Event ItemClick As EventHandler(Of ItemEventArgs)

    Public Sub New()
        Groups = New ButtonBarGroupCollection(Me)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public ReadOnly Property Groups As ButtonBarGroupCollection
    Public ReadOnly Property HoverItemFormatStyle As New ButtonBarFormatStyle
    Public ReadOnly Property SelectedItemFormatStyle As New ButtonBarFormatStyle
    Public ReadOnly Property VisualStyleAreas As New VisualStyleAreas
    Public Property BlendColor As Color
    Public Property DragMode As DragMode
    Public Property SelectionArea As SelectionArea
    Public Property SmallImageList As ImageList
    Public Property ThemedAreas As ThemedArea

    ''' <summary>The group whose items are shown.</summary>
    Public Property SelectedGroup As ButtonBarGroup
        Get
            Return mSelectedGroup
        End Get
        Set(value As ButtonBarGroup)
            mSelectedGroup = value
            Invalidate()
        End Set
    End Property

    ''' <summary>The item last pressed with any mouse button.</summary>
    Public Property SelectedItem As ButtonBarItem

    ''' <summary>Lays out headers and items: headers from the top, the selected group's items under its header.</summary>
    Private Function ArrangeItems() As List(Of KeyValuePair(Of ButtonBarGroup, Rectangle))
        Dim headers As New List(Of KeyValuePair(Of ButtonBarGroup, Rectangle))
        Dim y As Integer = 0
        For Each g In Groups.List
            headers.Add(New KeyValuePair(Of ButtonBarGroup, Rectangle)(g, New Rectangle(0, y, Width, HeaderHeight)))
            y += HeaderHeight
            For Each i In g.Items.List
                If g Is mSelectedGroup Then
                    i.Bounds = New Rectangle(0, y, Width, ItemHeight)
                    y += ItemHeight
                Else
                    i.Bounds = Rectangle.Empty
                End If
            Next
        Next
        Return headers
    End Function

    Private Function ItemAt(p As Point) As ButtonBarItem
        ArrangeItems()
        If mSelectedGroup Is Nothing Then Return Nothing
        Return mSelectedGroup.Items.List.Find(Function(i) i.Bounds.Contains(p))
    End Function

    ''' <summary>The item under the pointer when the button went down, found before a header opens its group.</summary>
    Private mPressed As ButtonBarItem

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        mPressed = ItemAt(e.Location)
        For Each h In ArrangeItems()
            If h.Value.Contains(e.Location) Then
                SelectedGroup = h.Key
                Exit For
            End If
        Next
        If mPressed IsNot Nothing AndAlso mPressed.Enabled Then
            SelectedItem = mPressed
            Invalidate()
        End If
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>Only a click that went down on the item opens it; a header click only opens its group.</summary>
    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim item = ItemAt(e.Location)
        If e.Button = MouseButtons.Left AndAlso item IsNot Nothing AndAlso item Is mPressed AndAlso item.Enabled Then RaiseEvent ItemClick(Me, New ItemEventArgs(item))
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim item = ItemAt(e.Location)
        If item IsNot mHover Then
            mHover = item
            mTips.SetToolTip(Me, If(item Is Nothing, "", item.ToolTipText))
            Invalidate()
        End If
    End Sub

    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        MyBase.OnMouseLeave(e)
        mHover = Nothing
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.Clear(BackColor)
        Using bold As New Font(Font, FontStyle.Bold)
            For Each h In ArrangeItems()
                Dim r = h.Value
                Using b As New Drawing2D.LinearGradientBrush(r, ControlPaint.LightLight(SystemColors.ControlDark), SystemColors.ControlDark, Drawing2D.LinearGradientMode.Vertical)
                    g.FillRectangle(b, r)
                End Using
                g.DrawLine(SystemPens.ControlDarkDark, r.Left, r.Bottom - 1, r.Right, r.Bottom - 1)
                Dim x As Integer = 6
                If h.Key.Image IsNot Nothing Then
                    g.DrawImage(h.Key.Image, x, r.Y + (r.Height - 16) \ 2, 16, 16)
                    x += 20
                End If
                TextRenderer.DrawText(g, h.Key.Text, bold, New Rectangle(x, r.Y, r.Width - x, r.Height), ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                If h.Key IsNot mSelectedGroup Then Continue For
                For Each i In h.Key.Items.List
                    Dim back As Color = Color.Empty
                    If i Is SelectedItem Then back = SelectedItemFormatStyle.BackColor
                    If i Is mHover AndAlso i.Enabled Then back = HoverItemFormatStyle.BackColor
                    If Not back.IsEmpty Then
                        Using b As New SolidBrush(back)
                            g.FillRectangle(b, i.Bounds)
                        End Using
                    End If
                    Dim ix As Integer = 12
                    If i.Image IsNot Nothing Then
                        If i.Enabled Then
                            g.DrawImage(i.Image, ix, i.Bounds.Y + (ItemHeight - 16) \ 2, 16, 16)
                        Else
                            ControlPaint.DrawImageDisabled(g, New Bitmap(i.Image, 16, 16), ix, i.Bounds.Y + (ItemHeight - 16) \ 2, BackColor)
                        End If
                    End If
                    ix += 22
                    TextRenderer.DrawText(g, i.Text, Font, New Rectangle(ix, i.Bounds.Y, Width - ix, ItemHeight), If(i.Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix)
                Next
            Next
        End Using
    End Sub

    Private Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Private Sub EndInit() Implements ISupportInitialize.EndInit
        Invalidate()
    End Sub

End Class
