' Stand-in for the outside Janus.Windows.ExplorerBar library (ExplorerBar, its groups and items,
' format styles and ItemEventArgs): a task pane drawn on a Control, each group a header band with
' its items listed under it; link items are clicked, text items show their text. Written from the
' list managers' code; only the members it uses.
Imports System.ComponentModel

Public Enum TriState
    [True] = 1
End Enum

Public Enum Alignment
    Near = 1
    Center = 2
    Far = 3
End Enum

''' <summary>What an item is. An item left at its default is a clickable link; any other kind shows its text.</summary>
Public Enum ItemType
    Control = 1
    ControlContainer = 2
    ItemControl = 3
    ContentText = 4
    Text = 5
End Enum

''' <summary>Items kept in order, found by position or by key (the first with that key, or Nothing).</summary>
Public MustInherit Class ExplorerBarKeyedCollection(Of T As Class)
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

    Public Sub New(item As ExplorerBarItem)
        Me.Item = item
    End Sub

    Public ReadOnly Property Item As ExplorerBarItem
End Class

Public Class ExplorerBarFormatStyle
    Public Property Font As Font
    Public Property ForeColor As Color = Color.Empty
    Public Property FontUnderline As TriState
End Class

Public Class ExplorerBarItem
    Private mText As String = ""
    Private mVisible As Boolean = True
    Friend Owner As ExplorerBarGroup

    Public Property Key As String = ""
    Public Property Icon As Icon
    Public Property ToolTipText As String = ""
    Public Property ItemType As ItemType
    Public Property Height As Integer
    Public Property TextAlignment As Alignment
    Public ReadOnly Property FormatStyle As New ExplorerBarFormatStyle

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(value As String)
            mText = value
            Owner?.Repaint()
        End Set
    End Property

    Public Property Visible As Boolean
        Get
            Return mVisible
        End Get
        Set(value As Boolean)
            mVisible = value
            Owner?.Repaint()
        End Set
    End Property

    Friend ReadOnly Property IsLink As Boolean
        Get
            Return ItemType = 0
        End Get
    End Property
End Class

Public Class ExplorerBarItemCollection
    Inherits ExplorerBarKeyedCollection(Of ExplorerBarItem)

    Private ReadOnly mGroup As ExplorerBarGroup

    Friend Sub New(group As ExplorerBarGroup)
        MyBase.New(Function(x) x.Key)
        mGroup = group
    End Sub

    Public Sub AddRange(items() As ExplorerBarItem)
        For Each i In items
            i.Owner = mGroup
            List.Add(i)
        Next
        mGroup.Repaint()
    End Sub
End Class

Public Class ExplorerBarGroup
    Friend Owner As ExplorerBar

    Public Sub New()
        Items = New ExplorerBarItemCollection(Me)
    End Sub

    Public Property Key As String = ""
    Public Property Text As String = ""
    Public Property Icon As Icon
    Public ReadOnly Property Items As ExplorerBarItemCollection

    Friend Sub Repaint()
        If Owner IsNot Nothing Then Owner.Invalidate()
    End Sub
End Class

Public Class ExplorerBarGroupCollection
    Inherits ExplorerBarKeyedCollection(Of ExplorerBarGroup)

    Private ReadOnly mBar As ExplorerBar

    Friend Sub New(bar As ExplorerBar)
        MyBase.New(Function(x) x.Key)
        mBar = bar
    End Sub

    Public Sub AddRange(groups() As ExplorerBarGroup)
        For Each g In groups
            g.Owner = mBar
            List.Add(g)
        Next
        mBar.Invalidate()
    End Sub
End Class

Public Class ExplorerBar
    Inherits Control
    Implements ISupportInitialize

    Private Const HeaderHeight As Integer = 25
    Private Const Gap As Integer = 10
    Private mHover As ExplorerBarItem
    Private ReadOnly mTips As New ToolTip

    Public Event ItemClick As EventHandler(Of ItemEventArgs)

    Public Sub New()
        Groups = New ExplorerBarGroupCollection(Me)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        BackColor = Color.FromArgb(214, 223, 247)
    End Sub

    Public ReadOnly Property Groups As ExplorerBarGroupCollection
    Public ReadOnly Property HoverItemFormatStyle As New ExplorerBarFormatStyle

    Private Function ItemFont(i As ExplorerBarItem) As Font
        Return If(i.FormatStyle.Font, Font)
    End Function

    Private Function ItemHeight(g As Graphics, i As ExplorerBarItem, width As Integer) As Integer
        If i.Height > 0 Then Return i.Height
        If i.IsLink Then Return Math.Max(20, Font.Height + 6)
        Return TextRenderer.MeasureText(g, i.Text, ItemFont(i), New Size(width, 0), TextFormatFlags.WordBreak).Height + 6
    End Function

    ''' <summary>Group header bands and visible item rectangles, top to bottom.</summary>
    Private Function Arrange(g As Graphics) As List(Of KeyValuePair(Of Object, Rectangle))
        Dim result As New List(Of KeyValuePair(Of Object, Rectangle))
        Dim w As Integer = Math.Max(0, Width - 2 * Gap)
        Dim y As Integer = Gap
        For Each grp In Groups.List
            result.Add(New KeyValuePair(Of Object, Rectangle)(grp, New Rectangle(Gap, y, w, HeaderHeight)))
            y += HeaderHeight + 4
            For Each i In grp.Items.List
                If Not i.Visible Then Continue For
                Dim h As Integer = ItemHeight(g, i, w - 28)
                result.Add(New KeyValuePair(Of Object, Rectangle)(i, New Rectangle(Gap, y, w, h)))
                y += h
            Next
            y += Gap
        Next
        Return result
    End Function

    Private Function LinkAt(p As Point) As ExplorerBarItem
        Using g As Graphics = CreateGraphics()
            For Each part In Arrange(g)
                Dim i = TryCast(part.Key, ExplorerBarItem)
                If i IsNot Nothing AndAlso i.IsLink AndAlso part.Value.Contains(p) Then Return i
            Next
        End Using
        Return Nothing
    End Function

    Protected Overrides Sub OnMouseClick(e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        Dim i = LinkAt(e.Location)
        If e.Button = MouseButtons.Left AndAlso i IsNot Nothing Then RaiseEvent ItemClick(Me, New ItemEventArgs(i))
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim i = LinkAt(e.Location)
        If i IsNot mHover Then
            mHover = i
            Cursor = If(i Is Nothing, Cursors.Default, Cursors.Hand)
            mTips.SetToolTip(Me, If(i Is Nothing, "", i.ToolTipText))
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
        For Each part In Arrange(g)
            Dim r = part.Value
            Dim grp = TryCast(part.Key, ExplorerBarGroup)
            If grp IsNot Nothing Then
                Using b As New Drawing2D.LinearGradientBrush(r, Color.White, Color.FromArgb(199, 211, 247), Drawing2D.LinearGradientMode.Horizontal)
                    g.FillRectangle(b, r)
                End Using
                Dim x As Integer = r.X + 6
                If grp.Icon IsNot Nothing Then
                    g.DrawIcon(grp.Icon, New Rectangle(x, r.Y + (r.Height - 16) \ 2, 16, 16))
                    x += 20
                End If
                Using bold As New Font(Font, FontStyle.Bold)
                    TextRenderer.DrawText(g, grp.Text, bold, New Rectangle(x, r.Y, r.Right - x, r.Height), Color.FromArgb(33, 93, 198), TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
                End Using
                Continue For
            End If
            Dim i = DirectCast(part.Key, ExplorerBarItem)
            Using b As New SolidBrush(Color.FromArgb(239, 243, 255))
                g.FillRectangle(b, r)
            End Using
            Dim tx As Integer = r.X + 6
            If i.Icon IsNot Nothing Then
                g.DrawIcon(i.Icon, New Rectangle(tx, r.Y + 2, 16, 16))
                tx += 22
            End If
            Dim itemFont As Font = Me.ItemFont(i)
            Dim colour As Color = If(i.FormatStyle.ForeColor.IsEmpty, If(i.IsLink, Color.FromArgb(33, 93, 198), ForeColor), i.FormatStyle.ForeColor)
            Dim hover As Boolean = i Is mHover
            If hover Then
                If HoverItemFormatStyle.Font IsNot Nothing Then itemFont = HoverItemFormatStyle.Font
                If Not HoverItemFormatStyle.ForeColor.IsEmpty Then colour = HoverItemFormatStyle.ForeColor
            End If
            Dim flags As TextFormatFlags = TextFormatFlags.WordBreak Or TextFormatFlags.NoPrefix
            If i.IsLink Then flags = TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
            Select Case i.TextAlignment
                Case Alignment.Center : flags = flags Or TextFormatFlags.HorizontalCenter
                Case Alignment.Far : flags = flags Or TextFormatFlags.Right
            End Select
            Dim underline As Boolean = hover AndAlso HoverItemFormatStyle.FontUnderline = TriState.True
            Using shown As New Font(itemFont, If(underline, itemFont.Style Or FontStyle.Underline, itemFont.Style))
                TextRenderer.DrawText(g, i.Text, shown, New Rectangle(tx, r.Y + 2, r.Right - tx - 4, r.Height - 4), colour, flags)
            End Using
        Next
    End Sub

    Private Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Private Sub EndInit() Implements ISupportInitialize.EndInit
        Invalidate()
    End Sub

End Class
