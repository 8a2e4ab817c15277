' Stand-in for the TimeLine control of the Janus TimeLine control library (Janus.Windows.TimeLine):
' only the members DorvaTor uses. It keeps TimeLineItems, saves and loads them as XML (in ASCII,
' other characters as character references), and draws them as bars along the days from
' FirstDate, each day spanning the working hours. A click on the date header drops down a calendar
' to pick FirstDate; the mouse wheel moves it by a day.
Imports System.ComponentModel
Imports System.Globalization
Imports System.IO
Imports System.Xml

Public Class TimeLineItem
    Public Sub New(ByVal startTime As Date, ByVal endTime As Date, ByVal text As String)
        Me.StartTime = startTime
        Me.EndTime = endTime
        Me.Text = text
    End Sub

    Public Property StartTime As Date
    Public Property EndTime As Date
    Public Property Text As String
End Class

Public Class TimeLine
    Inherits Control
    Implements ISupportInitialize

    Private Const DayWidth As Integer = 160
    Private Const HeaderHeight As Integer = 20
    Private Const LaneHeight As Integer = 22
    Private Shared ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture

    Private mFirstDate As Date = Date.Today

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        AddHandler DropDownCalendar.DateSelected, Sub(sender, e)
                                                    FirstDate = e.Start
                                                    Controls.Remove(DropDownCalendar)
                                                End Sub
    End Sub

    Public ReadOnly Property Items As New List(Of TimeLineItem)
    Public ReadOnly Property DropDownCalendar As New MonthCalendar With {.MaxSelectionCount = 1}
    Public Property ForceDropOnIntervals As Boolean
    Public Property WorkStartTime As TimeSpan = TimeSpan.FromHours(8)
    Public Property WorkEndTime As TimeSpan = TimeSpan.FromHours(17)

    Public Property FirstDate As Date
        Get
            Return mFirstDate
        End Get
        Set(ByVal value As Date)
            mFirstDate = value.Date
            Invalidate()
        End Set
    End Property

    Public Sub SaveItems(ByVal stream As Stream)
        Dim root As New XElement("TimeLine")
        For Each item As TimeLineItem In Items
            root.Add(New XElement("Item", New XAttribute("Start", item.StartTime.ToString("o", Inv)), New XAttribute("End", item.EndTime.ToString("o", Inv)), New XElement("Text", item.Text)))
        Next
        Dim settings As New XmlWriterSettings With {.Encoding = System.Text.Encoding.ASCII, .Indent = True, .NewLineHandling = NewLineHandling.Entitize, .CloseOutput = False}
        Using writer As XmlWriter = XmlWriter.Create(stream, settings)
            root.WriteTo(writer)
        End Using
    End Sub

    ''' <summary>Replaces the items held with those saved in the stream.</summary>
    Public Sub LoadItems(ByVal stream As Stream)
        Dim root As XElement = XDocument.Load(stream).Root
        Items.Clear()
        For Each x As XElement In root.Elements("Item")
            Items.Add(New TimeLineItem(Date.Parse(x.@Start, Inv, DateTimeStyles.RoundtripKind), Date.Parse(x.@End, Inv, DateTimeStyles.RoundtripKind), x.<Text>.Value))
        Next
        Invalidate()
    End Sub

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ''' <summary>The x position of a moment: whole days from FirstDate, then its share of the working hours.</summary>
    Private Function TimeToX(ByVal time As Date) As Integer
        Dim work As Double = Math.Max(1, (WorkEndTime - WorkStartTime).TotalMinutes)
        Dim share As Double = Math.Max(0, Math.Min(1, (time.TimeOfDay - WorkStartTime).TotalMinutes / work))
        Return CInt(((time.Date - mFirstDate).Days + share) * DayWidth)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        g.Clear(BackColor)
        Dim days As Integer = ClientSize.Width \ DayWidth + 1
        For i As Integer = 0 To days - 1
            Dim x As Integer = i * DayWidth
            g.FillRectangle(SystemBrushes.Control, x, 0, DayWidth, HeaderHeight)
            g.DrawLine(Pens.Gray, x, 0, x, ClientSize.Height)
            g.DrawString(mFirstDate.AddDays(i).ToString("ddd d MMM yyyy"), Font, SystemBrushes.ControlText, x + 2, 3)
        Next
        Dim laneEnds As New List(Of Integer)
        For Each item As TimeLineItem In Items.OrderBy(Function(it) it.StartTime)
            Dim left As Integer = TimeToX(item.StartTime)
            Dim right As Integer = Math.Max(left + 6, TimeToX(item.EndTime))
            If right < 0 OrElse left > ClientSize.Width Then Continue For
            Dim lane As Integer = laneEnds.FindIndex(Function(x) x <= left)
            If lane < 0 Then lane = laneEnds.Count : laneEnds.Add(right) Else laneEnds(lane) = right
            Dim bar As New Rectangle(left, HeaderHeight + 4 + lane * LaneHeight, right - left, LaneHeight - 4)
            g.FillRectangle(Brushes.LightSteelBlue, bar)
            g.DrawRectangle(Pens.SteelBlue, bar)
            g.DrawString(item.Text, Font, SystemBrushes.ControlText, New RectangleF(bar.Left + 2, bar.Top + 2, Math.Max(DayWidth, bar.Width), bar.Height))
        Next
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Y < HeaderHeight AndAlso Not Controls.Contains(DropDownCalendar) Then
            DropDownCalendar.SetDate(mFirstDate)
            DropDownCalendar.Location = New Point(Math.Max(0, Math.Min(e.X, ClientSize.Width - DropDownCalendar.Width)), HeaderHeight)
            Controls.Add(DropDownCalendar)
        End If
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        FirstDate = mFirstDate.AddDays(-Math.Sign(e.Delta))
    End Sub
End Class
