' Stand-in for the Schedule calendar control of the Janus Schedule control library
' (Janus.Windows.Schedule): only the members DorvaTor uses. It holds appointments (also as a hidden
' store that is never shown), saves and loads them as XML, draws the days of its View around Date,
' and lets the user select slots and move or resize appointments with the mouse.
Imports System.ComponentModel
Imports System.IO

Public Class Schedule
    Inherits Control
    Implements ISupportInitialize

    Private Const RulerWidth As Integer = 50
    Private Const HeaderHeight As Integer = 20
    Private Const AllDayHeight As Integer = 18
    Private Const RowHeight As Integer = 20

    Private mDate As Date = Date.Today
    Private mView As ScheduleView = ScheduleView.Day
    Private mInterval As Global.Janus.Windows.Schedule.Interval = Global.Janus.Windows.Schedule.Interval.ThirtyMinutes
    Private mFirstVisibleTime As TimeSpan = TimeSpan.FromHours(8)
    Private mCurrent As ScheduleAppointment

    ' Mouse drag of an appointment: what is dragged, whether its end (resize) or all of it moves,
    ' where the button went down, and the target times while the drag lasts.
    Private mDragAppointment As ScheduleAppointment
    Private mDragResize As Boolean
    Private mDragOrigin As Point
    Private mDragOffset As TimeSpan
    Private mDragging As Boolean
    Private mDragStart As Date
    Private mDragEnd As Date

    Public Event AppointmentChanged As EventHandler(Of AppointmentChangeEventArgs)
    Public Event AppointmentDoubleClick As EventHandler(Of AppointmentEventArgs)
    Public Event AppointmentRemoved As EventHandler(Of AppointmentEventArgs)
    Public Event RemovingAppointment As EventHandler(Of AppointmentCancelEventArgs)

    Public Sub New()
        Appointments = New ScheduleAppointmentCollection(Me)
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
        SelectedDays = DefaultSelection(mDate)
    End Sub

    Public ReadOnly Property Appointments As ScheduleAppointmentCollection
    Public ReadOnly Property Fields As New ScheduleFieldCollection
    Public ReadOnly Property SelectedAppointments As New List(Of ScheduleAppointment)
    Public ReadOnly Property Dates As New List(Of Date)
    Public ReadOnly Property HourBackgroundStyle As New ScheduleFormatStyle
    Public ReadOnly Property WorkingHourBackgroundStyle As New ScheduleFormatStyle
    Public Property SelectedDays As DateRange
    Public Property WorkStartTime As TimeSpan = TimeSpan.FromHours(8)
    Public Property WorkEndTime As TimeSpan = TimeSpan.FromHours(17)
    Public Property AddNewMode As AddNewMode
    Public Property BackgroundImageDrawMode As ImageDrawMode
    Public Property BorderStyle As Global.Janus.Windows.Schedule.BorderStyle
    Public Property ClockStyle As Global.Janus.Windows.Schedule.ClockStyle
    Public Property DayNavigationButtons As Boolean
    Public Property HeaderAppearance As Appearance
    Public Property ImageList As ImageList
    Public Property ShowTimeAsClocks As Boolean

    ''' <summary>The day the view is built around. Setting it selects its first working slot.</summary>
    Public Property [Date] As Date
        Get
            Return mDate
        End Get
        Set(ByVal value As Date)
            mDate = value.Date
            SelectedDays = DefaultSelection(mDate)
            Invalidate()
        End Set
    End Property

    Public Property View As ScheduleView
        Get
            Return mView
        End Get
        Set(ByVal value As ScheduleView)
            mView = value
            Invalidate()
        End Set
    End Property

    Public Property Interval As Global.Janus.Windows.Schedule.Interval
        Get
            Return mInterval
        End Get
        Set(ByVal value As Global.Janus.Windows.Schedule.Interval)
            mInterval = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Minutes of one time slot.</summary>
    Public ReadOnly Property MinuteInterval As Integer
        Get
            Return CInt(mInterval)
        End Get
    End Property

    ''' <summary>The time of day at the top of the day views.</summary>
    Public Property FirstVisibleTime As TimeSpan
        Get
            Return mFirstVisibleTime
        End Get
        Set(ByVal value As TimeSpan)
            If value < TimeSpan.Zero Then value = TimeSpan.Zero
            If value >= TimeSpan.FromDays(1) Then value = TimeSpan.FromDays(1).Subtract(TimeSpan.FromMinutes(MinuteInterval))
            mFirstVisibleTime = value
            Invalidate()
        End Set
    End Property

    Public Property CurrentAppointment As ScheduleAppointment
        Get
            Return mCurrent
        End Get
        Set(ByVal value As ScheduleAppointment)
            mCurrent = value
            Invalidate()
        End Set
    End Property

    Public Sub SaveAppointments(ByVal stream As Stream)
        ScheduleXml.Save(Me, stream)
    End Sub

    ''' <summary>Replaces the appointments held with those saved in the stream.</summary>
    Public Sub LoadAppointments(ByVal stream As Stream)
        ScheduleXml.Load(Me, stream)
    End Sub

    ''' <summary>Appointments and occurrences of recurring ones that overlap the range, by start time.</summary>
    Public Function GetAppointmentsFromRange(ByVal range As DateRange) As ScheduleAppointment()
        Dim result As New List(Of ScheduleAppointment)
        For Each a As ScheduleAppointment In Appointments
            If a.RecurrencePattern IsNot Nothing Then
                For Each start As Date In a.RecurrencePattern.GetOccurrenceStarts(range.Start, range.End)
                    result.Add(a.CreateOccurrence(start))
                Next
            ElseIf a.StartTime < range.End AndAlso (a.EndTime > range.Start OrElse (a.EndTime = a.StartTime AndAlso a.StartTime >= range.Start)) Then
                result.Add(a)
            End If
        Next
        Return result.OrderBy(Function(a) a.StartTime).ToArray()
    End Function

    Public Sub MoveNext()
        Me.Date = ShiftedDate(1)
    End Sub

    Public Sub MovePrevious()
        Me.Date = ShiftedDate(-1)
    End Sub

    Private Function ShiftedDate(ByVal direction As Integer) As Date
        Select Case mView
            Case ScheduleView.Day : Return mDate.AddDays(direction)
            Case ScheduleView.Month : Return mDate.AddMonths(direction)
            Case Else : Return mDate.AddDays(7 * direction)
        End Select
    End Function

    Public Function HitTest(ByVal x As Integer, ByVal y As Integer) As Global.Janus.Windows.Schedule.HitTest
        If mView <> ScheduleView.Month AndAlso x < RulerWidth AndAlso y >= HeaderHeight + AllDayHeight Then Return Global.Janus.Windows.Schedule.HitTest.TimeNavigator
        Return Global.Janus.Windows.Schedule.HitTest.None
    End Function

    Public Function GetAppointmentAt(ByVal x As Integer, ByVal y As Integer) As ScheduleAppointment
        For Each block As KeyValuePair(Of Rectangle, ScheduleAppointment) In Layout(ClientRectangle, Font, mFirstVisibleTime, RowHeight).AsEnumerable().Reverse()
            If block.Key.Contains(x, y) Then Return block.Value
        Next
        Return Nothing
    End Function

    ''' <summary>The day under the mouse pointer.</summary>
    Public Function GetDateAt() As Date
        Dim p As Point = PointToClient(MousePosition)
        Return GetDateAt(p.X, p.Y)
    End Function

    Public Function GetDateAt(ByVal x As Integer, ByVal y As Integer) As Date
        Dim days As List(Of Date) = VisibleDays()
        Dim r As Rectangle = ClientRectangle
        If mView = ScheduleView.Month Then
            Dim col As Integer = Clamp(x * 7 \ Math.Max(1, r.Width), 0, 6)
            Dim row As Integer = Clamp((y - HeaderHeight) * 6 \ Math.Max(1, r.Height - HeaderHeight), 0, 5)
            Return days(row * 7 + col)
        End If
        Dim colWidth As Integer = Math.Max(1, (r.Width - RulerWidth) \ days.Count)
        Return days(Clamp((x - RulerWidth) \ colWidth, 0, days.Count - 1))
    End Function

    ''' <summary>The time of day of the slot under the mouse pointer.</summary>
    Public Function GetTimeAt() As TimeSpan
        Dim p As Point = PointToClient(MousePosition)
        Return GetTimeAt(p.X, p.Y)
    End Function

    Public Function GetTimeAt(ByVal x As Integer, ByVal y As Integer) As TimeSpan
        If mView = ScheduleView.Month Then Return WorkStartTime
        Dim slot As Integer = Math.Max(0, (y - HeaderHeight - AllDayHeight) \ RowHeight)
        Dim time As TimeSpan = mFirstVisibleTime.Add(TimeSpan.FromMinutes(slot * MinuteInterval))
        If time >= TimeSpan.FromDays(1) Then time = TimeSpan.FromDays(1).Subtract(TimeSpan.FromMinutes(MinuteInterval))
        Return time
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    Friend Sub OnRemovingAppointment(ByVal e As AppointmentCancelEventArgs)
        RaiseEvent RemovingAppointment(Me, e)
    End Sub

    Friend Sub OnAppointmentRemoved(ByVal e As AppointmentEventArgs)
        RaiseEvent AppointmentRemoved(Me, e)
    End Sub

    Private Function DefaultSelection(ByVal day As Date) As DateRange
        Dim start As Date = day.Add(WorkStartTime)
        Return New DateRange(start, start.AddMinutes(MinuteInterval))
    End Function

    ''' <summary>The days the view shows: the Date, its Monday-to-Friday or Monday-to-Sunday week, or six weeks around its month.</summary>
    Friend Function VisibleDays() As List(Of Date)
        Dim monday As Date = mDate.AddDays(-((CInt(mDate.DayOfWeek) + 6) Mod 7))
        Dim first As Date = mDate
        Dim count As Integer = 1
        Select Case mView
            Case ScheduleView.WorkWeek : first = monday : count = 5
            Case ScheduleView.Week : first = monday : count = 7
            Case ScheduleView.Month
                Dim firstOfMonth As New Date(mDate.Year, mDate.Month, 1)
                first = firstOfMonth.AddDays(-((CInt(firstOfMonth.DayOfWeek) + 6) Mod 7))
                count = 42
        End Select
        Return Enumerable.Range(0, count).Select(Function(i) first.AddDays(i)).ToList()
    End Function

    Private Shared Function Clamp(ByVal value As Integer, ByVal low As Integer, ByVal high As Integer) As Integer
        Return Math.Max(low, Math.Min(high, value))
    End Function

#Region "Layout and drawing"

    ''' <summary>Where each visible appointment is drawn inside bounds, the day views starting at firstTime.</summary>
    Friend Function Layout(ByVal bounds As Rectangle, ByVal font As Font, ByVal firstTime As TimeSpan, ByVal rowHeight As Integer) As List(Of KeyValuePair(Of Rectangle, ScheduleAppointment))
        Dim blocks As New List(Of KeyValuePair(Of Rectangle, ScheduleAppointment))
        Dim days As List(Of Date) = VisibleDays()
        If mView = ScheduleView.Month Then
            Dim cellWidth As Integer = bounds.Width \ 7
            Dim cellHeight As Integer = (bounds.Height - HeaderHeight) \ 6
            Dim lineHeight As Integer = font.Height + 2
            For i As Integer = 0 To days.Count - 1
                Dim cellTop As Integer = bounds.Top + HeaderHeight + (i \ 7) * cellHeight
                Dim line As Integer = 1
                For Each a As ScheduleAppointment In GetAppointmentsFromRange(New DateRange(days(i), days(i).AddDays(1)))
                    If (line + 1) * lineHeight > cellHeight Then Exit For
                    blocks.Add(New KeyValuePair(Of Rectangle, ScheduleAppointment)(New Rectangle(bounds.Left + (i Mod 7) * cellWidth + 2, cellTop + line * lineHeight, cellWidth - 4, lineHeight - 1), a))
                    line += 1
                Next
            Next
            Return blocks
        End If
        Dim colWidth As Integer = Math.Max(1, (bounds.Width - RulerWidth) \ days.Count)
        Dim gridTop As Integer = bounds.Top + HeaderHeight + AllDayHeight
        For i As Integer = 0 To days.Count - 1
            Dim left As Integer = bounds.Left + RulerWidth + i * colWidth
            Dim dayAppointments As ScheduleAppointment() = GetAppointmentsFromRange(New DateRange(days(i), days(i).AddDays(1)))
            Dim allDay As ScheduleAppointment() = dayAppointments.Where(Function(a) a.AllDayEvent).ToArray()
            For k As Integer = 0 To allDay.Length - 1
                Dim w As Integer = colWidth \ allDay.Length
                blocks.Add(New KeyValuePair(Of Rectangle, ScheduleAppointment)(New Rectangle(left + k * w + 1, bounds.Top + HeaderHeight + 1, w - 2, AllDayHeight - 2), allDay(k)))
            Next
            ' Overlapping appointments share the column: each goes into the first lane free at its start.
            Dim timed As ScheduleAppointment() = dayAppointments.Where(Function(a) Not a.AllDayEvent).ToArray()
            Dim laneEnds As New List(Of Date)
            Dim lanes(timed.Length - 1) As Integer
            For k As Integer = 0 To timed.Length - 1
                Dim lane As Integer = laneEnds.FindIndex(Function(e) e <= timed(k).StartTime)
                If lane < 0 Then lane = laneEnds.Count : laneEnds.Add(timed(k).EndTime) Else laneEnds(lane) = timed(k).EndTime
                lanes(k) = lane
            Next
            For k As Integer = 0 To timed.Length - 1
                Dim top As Integer = TimeToY(days(i), timed(k).StartTime, gridTop, firstTime, rowHeight)
                Dim bottom As Integer = Math.Max(top + 4, TimeToY(days(i), timed(k).EndTime, gridTop, firstTime, rowHeight))
                If bottom <= gridTop OrElse top >= bounds.Bottom Then Continue For
                top = Math.Max(top, gridTop)
                Dim w As Integer = colWidth \ laneEnds.Count
                blocks.Add(New KeyValuePair(Of Rectangle, ScheduleAppointment)(New Rectangle(left + lanes(k) * w + 2, top, w - 4, Math.Min(bottom, bounds.Bottom) - top), timed(k)))
            Next
        Next
        Return blocks
    End Function

    Private Function TimeToY(ByVal day As Date, ByVal time As Date, ByVal gridTop As Integer, ByVal firstTime As TimeSpan, ByVal rowHeight As Integer) As Integer
        If time > day.AddDays(1) Then time = day.AddDays(1)
        If time < day Then time = day
        Return gridTop + CInt((time - day.Add(firstTime)).TotalMinutes * rowHeight / MinuteInterval)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Render(e.Graphics, ClientRectangle, Font, mFirstVisibleTime, RowHeight, True)
    End Sub

    ''' <summary>Draws the view into bounds; the printed document uses it too, without the selection.</summary>
    Friend Sub Render(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal font As Font, ByVal firstTime As TimeSpan, ByVal rowHeight As Integer, ByVal showSelection As Boolean)
        Dim outside As Region = g.Clip
        g.SetClip(bounds, Drawing2D.CombineMode.Intersect)
        g.FillRectangle(SystemBrushes.Window, bounds)
        Dim days As List(Of Date) = VisibleDays()
        Using linePen As New Pen(Color.LightGray), headerFont As New Font(font, FontStyle.Bold)
            If mView = ScheduleView.Month Then
                Dim cellWidth As Integer = bounds.Width \ 7
                Dim cellHeight As Integer = (bounds.Height - HeaderHeight) \ 6
                For i As Integer = 0 To 6
                    g.DrawString(days(i).ToString("dddd"), headerFont, SystemBrushes.ControlText, bounds.Left + i * cellWidth + 2, bounds.Top + 2)
                Next
                For i As Integer = 0 To days.Count - 1
                    Dim cell As New Rectangle(bounds.Left + (i Mod 7) * cellWidth, bounds.Top + HeaderHeight + (i \ 7) * cellHeight, cellWidth, cellHeight)
                    If days(i).Month <> mDate.Month Then g.FillRectangle(SystemBrushes.Control, cell)
                    g.DrawRectangle(linePen, cell)
                    g.DrawString(days(i).Day.ToString(), If(days(i) = Date.Today, headerFont, font), SystemBrushes.ControlText, cell.Left + 2, cell.Top + 1)
                Next
            Else
                Dim colWidth As Integer = Math.Max(1, (bounds.Width - RulerWidth) \ days.Count)
                Dim gridTop As Integer = bounds.Top + HeaderHeight + AllDayHeight
                Dim slots As Integer = Math.Max(0, (bounds.Bottom - gridTop) \ rowHeight + 1)
                Dim selection As DateRange = If(showSelection, SelectedDays, Nothing)
                For s As Integer = 0 To slots - 1
                    Dim time As TimeSpan = firstTime.Add(TimeSpan.FromMinutes(s * MinuteInterval))
                    If time >= TimeSpan.FromDays(1) Then Exit For
                    Dim y As Integer = gridTop + s * rowHeight
                    For i As Integer = 0 To days.Count - 1
                        Dim slot As New Rectangle(bounds.Left + RulerWidth + i * colWidth, y, colWidth, rowHeight)
                        Dim slotStart As Date = days(i).Add(time)
                        Dim style As ScheduleFormatStyle = If(time >= WorkStartTime AndAlso time < WorkEndTime, WorkingHourBackgroundStyle, HourBackgroundStyle)
                        If selection IsNot Nothing AndAlso slotStart < selection.End AndAlso slotStart.AddMinutes(MinuteInterval) > selection.Start Then
                            g.FillRectangle(SystemBrushes.Highlight, slot)
                        ElseIf Not style.BackColor.IsEmpty Then
                            Using b As New SolidBrush(Mix(style.BackColor, SystemColors.Window, style.Blend))
                                g.FillRectangle(b, slot)
                            End Using
                        End If
                        g.DrawLine(linePen, slot.Left, y, slot.Right, y)
                    Next
                    If time.Minutes = 0 OrElse rowHeight >= font.Height Then
                        g.DrawString(Date.Today.Add(time).ToString("HH:mm"), font, SystemBrushes.ControlText, bounds.Left + 2, y)
                    End If
                Next
                For i As Integer = 0 To days.Count - 1
                    Dim x As Integer = bounds.Left + RulerWidth + i * colWidth
                    g.DrawLine(Pens.Gray, x, bounds.Top, x, bounds.Bottom)
                    g.DrawString(days(i).ToString("ddd d MMM"), If(days(i) = Date.Today, headerFont, font), SystemBrushes.ControlText, x + 2, bounds.Top + 3)
                Next
                g.DrawLine(Pens.Gray, bounds.Left, gridTop, bounds.Right, gridTop)
                If showSelection AndAlso mDragging Then
                    Dim i As Integer = days.IndexOf(mDragStart.Date)
                    If i >= 0 Then
                        Dim top As Integer = TimeToY(days(i), mDragStart, gridTop, firstTime, rowHeight)
                        Dim bottom As Integer = TimeToY(days(i), mDragEnd, gridTop, firstTime, rowHeight)
                        g.DrawRectangle(Pens.Black, bounds.Left + RulerWidth + i * colWidth + 1, top, colWidth - 3, Math.Max(4, bottom - top))
                    End If
                End If
            End If
        End Using
        For Each block As KeyValuePair(Of Rectangle, ScheduleAppointment) In Layout(bounds, font, firstTime, rowHeight)
            DrawAppointment(g, block.Key, block.Value, font, showSelection AndAlso IsCurrent(block.Value))
        Next
        g.Clip = outside
    End Sub

    Private Function IsCurrent(ByVal a As ScheduleAppointment) As Boolean
        If mCurrent Is Nothing OrElse a Is mCurrent Then Return a Is mCurrent
        Return a.MasterAppointment IsNot Nothing AndAlso a.MasterAppointment Is mCurrent.MasterAppointment AndAlso a.StartTime = mCurrent.StartTime
    End Function

    Private Sub DrawAppointment(ByVal g As Graphics, ByVal r As Rectangle, ByVal a As ScheduleAppointment, ByVal font As Font, ByVal selected As Boolean)
        Dim style As ScheduleFormatStyle = a.FormatStyle
        Using back As New SolidBrush(If(style.BackColor.IsEmpty, SystemColors.Window, style.BackColor)),
              fore As New SolidBrush(If(style.ForeColor.IsEmpty, SystemColors.ControlText, style.ForeColor)),
              border As New Pen(If(a.BorderColor.IsEmpty, Color.Blue, a.BorderColor), If(selected, 3, 1)),
              textFont As New Font(font, style.GetFontStyle())
            g.FillRectangle(back, r)
            g.DrawRectangle(border, r)
            Dim text As String = a.Prefix & a.Text
            If mView = ScheduleView.Month AndAlso Not a.AllDayEvent Then text = a.StartTime.ToString("HH:mm") & " " & text
            Dim textArea As RectangleF = New RectangleF(r.Left + 3, r.Top + 1, r.Width - 4, r.Height - 1)
            If ImageList IsNot Nothing AndAlso a.ImageIndex2 >= 0 AndAlso a.ImageIndex2 < ImageList.Images.Count Then
                g.DrawImage(ImageList.Images(a.ImageIndex2), r.Right - ImageList.ImageSize.Width - 1, r.Top + 1)
                textArea.Width -= ImageList.ImageSize.Width
            End If
            Using format As New StringFormat With {.Trimming = StringTrimming.EllipsisCharacter}
                If mView = ScheduleView.Month OrElse a.AllDayEvent Then format.FormatFlags = StringFormatFlags.NoWrap
                g.DrawString(text, textFont, fore, textArea, format)
            End Using
        End Using
    End Sub

    Private Shared Function Mix(ByVal c As Color, ByVal other As Color, ByVal blend As Single) As Color
        Dim f As Single = If(blend <= 0, 1.0F, 1.0F - blend)
        Return Color.FromArgb(CInt(c.R * f + other.R * (1 - f)), CInt(c.G * f + other.G * (1 - f)), CInt(c.B * f + other.B * (1 - f)))
    End Function

#End Region

#Region "Mouse"

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        Focus()
        If e.Button = MouseButtons.Left Then
            Dim a As ScheduleAppointment = GetAppointmentAt(e.X, e.Y)
            If a IsNot Nothing Then
                CurrentAppointment = a
                SelectedAppointments.Clear()
                SelectedAppointments.Add(a)
                If a.RecurrenceState <> RecurrenceState.Occurrence AndAlso mView <> ScheduleView.Month AndAlso Not a.AllDayEvent Then
                    Dim block As Rectangle = Layout(ClientRectangle, Font, mFirstVisibleTime, RowHeight).First(Function(b) b.Value Is a).Key
                    mDragAppointment = a
                    mDragResize = e.Y >= block.Bottom - 5
                    mDragOrigin = e.Location
                    mDragOffset = GetDateAt(e.X, e.Y).Add(GetTimeAt(e.X, e.Y)) - a.StartTime
                End If
            Else
                CurrentAppointment = Nothing
                SelectedAppointments.Clear()
                Dim slot As Date = GetDateAt(e.X, e.Y).Add(GetTimeAt(e.X, e.Y))
                SelectedDays = New DateRange(slot, slot.AddMinutes(MinuteInterval))
                Invalidate()
            End If
        End If
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If mDragAppointment Is Nothing Then Return
        If Not mDragging AndAlso Math.Abs(e.Y - mDragOrigin.Y) + Math.Abs(e.X - mDragOrigin.X) < 5 Then Return
        mDragging = True
        Dim pointed As Date = GetDateAt(e.X, e.Y).Add(GetTimeAt(e.X, e.Y))
        If mDragResize Then
            mDragStart = mDragAppointment.StartTime
            mDragEnd = pointed.AddMinutes(MinuteInterval)
            If mDragEnd <= mDragStart Then mDragEnd = mDragStart.AddMinutes(MinuteInterval)
        Else
            mDragStart = pointed - mDragOffset
            mDragStart = mDragStart.Date.AddMinutes(Math.Round(mDragStart.TimeOfDay.TotalMinutes / MinuteInterval) * MinuteInterval)
            mDragEnd = mDragStart.Add(mDragAppointment.Duration)
        End If
        Invalidate()
    End Sub

    ''' <summary>A finished drag moves or resizes the appointment, then raises AppointmentChanged.</summary>
    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        Dim a As ScheduleAppointment = mDragAppointment
        Dim moved As Boolean = mDragging
        mDragAppointment = Nothing
        mDragging = False
        If moved Then
            a.Move(mDragStart, mDragEnd)
            RaiseEvent AppointmentChanged(Me, New AppointmentChangeEventArgs(a))
        End If
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>On an appointment this raises AppointmentDoubleClick instead of DoubleClick.</summary>
    Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
        Dim p As Point = PointToClient(MousePosition)
        Dim a As ScheduleAppointment = GetAppointmentAt(p.X, p.Y)
        If a IsNot Nothing Then
            RaiseEvent AppointmentDoubleClick(Me, New AppointmentEventArgs(a))
        Else
            MyBase.OnDoubleClick(e)
        End If
    End Sub

    Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
        MyBase.OnMouseWheel(e)
        FirstVisibleTime = mFirstVisibleTime.Add(TimeSpan.FromMinutes(-Math.Sign(e.Delta) * 3 * MinuteInterval))
    End Sub

#End Region

End Class
