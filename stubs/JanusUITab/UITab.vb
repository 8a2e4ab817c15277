' Stand-in for the outside Janus.Windows.UI.Tab library (UITab, UITabPage, their collection, format
' styles and TabEventArgs): a tab strip drawn on a Control, one page shown below it, pages with
' key, text, image, tab colour and a close button. Written from DorvaTor's callers; only the
' members they use.
Imports System.ComponentModel

Public Class TabEventArgs
    Inherits EventArgs

    Public Sub New(page As UITabPage)
        Me.Page = page
    End Sub

    ''' <summary>The page concerned; Nothing in SelectedTabChanged when no page is left.</summary>
    Public ReadOnly Property Page As UITabPage
End Class

''' <summary>A colour setting that repaints whatever shows it when it changes.</summary>
Public Class UIFormatStyle
    Private mBackColor As Color = Color.Empty
    Friend Changed As Action

    Public Property BackColor As Color
        Get
            Return mBackColor
        End Get
        Set(value As Color)
            mBackColor = value
            If Changed IsNot Nothing Then Changed()
        End Set
    End Property
End Class

Public Class UITabPageStateStyles
    ''' <summary>The style of the page's tab in the strip (its BackColor colours the tab).</summary>
    Public ReadOnly Property FormatStyle As New UIFormatStyle
End Class

Public Class UITabPage
    Inherits Panel

    Private mImage As Image

    Public Sub New()
        PanelFormatStyle.Changed = Sub() If Not PanelFormatStyle.BackColor.IsEmpty Then BackColor = PanelFormatStyle.BackColor
        StateStyles.FormatStyle.Changed = AddressOf RepaintStrip
    End Sub

    Public Property Key As String = ""
    Public Property ToolTipText As String = ""
    Public ReadOnly Property PanelFormatStyle As New UIFormatStyle
    Public ReadOnly Property StateStyles As New UITabPageStateStyles

    Public Property Image As Image
        Get
            Return mImage
        End Get
        Set(value As Image)
            mImage = value
            RepaintStrip()
        End Set
    End Property

    ''' <summary>The UITab that holds the page, or Nothing.</summary>
    Public ReadOnly Property TabControl As UITab
        Get
            Return TryCast(Parent, UITab)
        End Get
    End Property

    ''' <summary>Position in the owner's TabPages, -1 when the page is in none.</summary>
    Public ReadOnly Property Index As Integer
        Get
            If TabControl Is Nothing Then Return -1
            Return TabControl.TabPages.IndexOf(Me)
        End Get
    End Property

    Private Sub RepaintStrip()
        If TabControl IsNot Nothing Then TabControl.Invalidate()
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        RepaintStrip()
    End Sub
End Class

Public Class UITabPageCollection
    Implements IEnumerable

    Private ReadOnly mOwner As UITab
    Friend ReadOnly List As New List(Of UITabPage)

    Friend Sub New(owner As UITab)
        mOwner = owner
    End Sub

    Default Public ReadOnly Property Item(index As Integer) As UITabPage
        Get
            Return List(index)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    Friend Function IndexOf(page As UITabPage) As Integer
        Return List.IndexOf(page)
    End Function

    Public Sub Add(page As UITabPage)
        If List.Contains(page) Then Exit Sub
        List.Add(page)
        If page.Parent IsNot mOwner Then mOwner.Controls.Add(page)
        mOwner.PageAdded(page)
    End Sub

    Public Sub AddRange(pages() As UITabPage)
        For Each page In pages
            Add(page)
        Next
    End Sub

    Public Sub Remove(page As UITabPage)
        If List.Contains(page) Then mOwner.Controls.Remove(page)
    End Sub

    Public Sub RemoveAt(index As Integer)
        Remove(List(index))
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return List.ToArray().GetEnumerator()
    End Function
End Class

Public Class UITab
    Inherits Control
    Implements ISupportInitialize

    Private Const CloseBoxSize As Integer = 12
    Private mSelected As UITabPage
    Private ReadOnly mTips As New ToolTip
    Private mTipPage As UITabPage

    Public Event SelectedTabChanged As EventHandler(Of TabEventArgs)
    ''' <summary>Raised when a tab's close box is clicked, while the page is still in TabPages;
    ''' the handler removes it.</summary>
    Public Event TabClosed As EventHandler(Of TabEventArgs)

    Public Sub New()
        TabPages = New UITabPageCollection(Me)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    Public ReadOnly Property TabPages As UITabPageCollection

    Public Property SelectedTab As UITabPage
        Get
            Return mSelected
        End Get
        Set(value As UITabPage)
            If value Is mSelected OrElse (value IsNot Nothing AndAlso Not TabPages.List.Contains(value)) Then Exit Property
            mSelected = value
            PerformLayout()
            Invalidate()
            RaiseEvent SelectedTabChanged(Me, New TabEventArgs(value))
        End Set
    End Property

    Private ReadOnly Property StripHeight As Integer
        Get
            Return Math.Max(Font.Height, 16) + 8
        End Get
    End Property

    Friend Sub PageAdded(page As UITabPage)
        page.Visible = False
        If mSelected Is Nothing Then SelectedTab = page Else PerformLayout()
        Invalidate()
    End Sub

    Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
        MyBase.OnControlAdded(e)
        ' The designer adds pages through Controls as well as through TabPages.
        Dim page = TryCast(e.Control, UITabPage)
        If page IsNot Nothing AndAlso Not TabPages.List.Contains(page) Then TabPages.Add(page)
    End Sub

    Protected Overrides Sub OnControlRemoved(e As ControlEventArgs)
        MyBase.OnControlRemoved(e)
        Dim page = TryCast(e.Control, UITabPage)
        Dim index As Integer = TabPages.List.IndexOf(page)
        If index < 0 Then Exit Sub
        TabPages.List.RemoveAt(index)
        If page Is mSelected Then
            mSelected = Nothing
            SelectedTab = If(TabPages.Count > 0, TabPages(Math.Min(index, TabPages.Count - 1)), Nothing)
            If mSelected Is Nothing Then RaiseEvent SelectedTabChanged(Me, New TabEventArgs(Nothing))
        End If
        Invalidate()
    End Sub

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim area As New Rectangle(1, StripHeight, Math.Max(0, Width - 2), Math.Max(0, Height - StripHeight - 1))
        For Each page In TabPages.List
            If page Is mSelected Then
                page.Bounds = area
                page.Visible = True
            Else
                page.Visible = False
            End If
        Next
    End Sub

    Protected Overrides Sub OnFontChanged(e As EventArgs)
        MyBase.OnFontChanged(e)
        PerformLayout()
    End Sub

    ''' <summary>Close boxes are shown only when someone handles TabClosed.</summary>
    Private ReadOnly Property ShowsCloseBoxes As Boolean
        Get
            Return TabClosedEvent IsNot Nothing
        End Get
    End Property

    ''' <summary>The rectangle of each page's tab in the strip, in TabPages order.</summary>
    Private Function TabRectangles() As List(Of Rectangle)
        Dim result As New List(Of Rectangle)
        Dim x As Integer = 2
        For Each page In TabPages.List
            Dim w As Integer = TextRenderer.MeasureText(If(page.Text, ""), Font).Width + 12
            If page.Image IsNot Nothing Then w += 20
            If ShowsCloseBoxes Then w += CloseBoxSize + 6
            result.Add(New Rectangle(x, 2, w, StripHeight - 2))
            x += w + 1
        Next
        Return result
    End Function

    Private Function CloseBox(tab As Rectangle) As Rectangle
        Return New Rectangle(tab.Right - CloseBoxSize - 5, tab.Top + (tab.Height - CloseBoxSize) \ 2, CloseBoxSize, CloseBoxSize)
    End Function

    Private Function PageAt(p As Point) As UITabPage
        Dim rects = TabRectangles()
        For i As Integer = 0 To rects.Count - 1
            If rects(i).Contains(p) Then Return TabPages.List(i)
        Next
        Return Nothing
    End Function

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        Dim page = PageAt(e.Location)
        If page Is Nothing Then Exit Sub
        Dim tab = TabRectangles()(TabPages.IndexOf(page))
        If e.Button = MouseButtons.Left AndAlso ShowsCloseBoxes AndAlso CloseBox(tab).Contains(e.Location) Then
            RaiseEvent TabClosed(Me, New TabEventArgs(page))
            Exit Sub
        End If
        SelectedTab = page
        If e.Button = MouseButtons.Right AndAlso page.ContextMenuStrip IsNot Nothing Then page.ContextMenuStrip.Show(Me, e.Location)
    End Sub

    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim page = PageAt(e.Location)
        If page IsNot mTipPage Then
            mTipPage = page
            mTips.SetToolTip(Me, If(page Is Nothing, "", page.ToolTipText))
        End If
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.Clear(If(Parent IsNot Nothing, Parent.BackColor, SystemColors.Control))
        g.DrawLine(SystemPens.ControlDark, 0, StripHeight, Width, StripHeight)
        Dim rects = TabRectangles()
        For i As Integer = 0 To rects.Count - 1
            Dim page = TabPages.List(i)
            Dim r = rects(i)
            Dim colour As Color = page.StateStyles.FormatStyle.BackColor
            If colour.IsEmpty Then colour = SystemColors.Control
            If page Is mSelected Then
                r = New Rectangle(r.X, r.Y - 1, r.Width, r.Height + 2)
                colour = ControlPaint.Light(colour)
            End If
            Using b As New SolidBrush(colour)
                g.FillRectangle(b, r)
            End Using
            g.DrawRectangle(SystemPens.ControlDark, r.X, r.Y, r.Width, r.Height)
            Dim x As Integer = r.X + 6
            If page.Image IsNot Nothing Then
                g.DrawImage(page.Image, x, r.Y + (r.Height - 16) \ 2, 16, 16)
                x += 20
            End If
            TextRenderer.DrawText(g, page.Text, Font, New Point(x, r.Y + (r.Height - Font.Height) \ 2), ForeColor)
            If ShowsCloseBoxes Then
                Dim c = CloseBox(rects(i))
                g.DrawLine(SystemPens.ControlText, c.Left + 2, c.Top + 2, c.Right - 2, c.Bottom - 2)
                g.DrawLine(SystemPens.ControlText, c.Left + 2, c.Bottom - 2, c.Right - 2, c.Top + 2)
            End If
        Next
    End Sub

    Private Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Private Sub EndInit() Implements ISupportInitialize.EndInit
        PerformLayout()
    End Sub

End Class
