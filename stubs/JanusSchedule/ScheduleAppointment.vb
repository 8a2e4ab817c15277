' Stand-in for the appointment model of the Janus Schedule control library (Janus.Windows.Schedule):
' appointments, their collection, custom fields, format style, reminder, recurrence pattern, date
' range and event arguments. Only the members DorvaTor uses; it works without a window.

Public Class DateRange
    Public Sub New(ByVal start As Date, ByVal [end] As Date)
        Me.Start = start
        Me.End = [end]
    End Sub

    Public Property Start As Date
    Public Property [End] As Date
End Class

Public Class AppointmentEventArgs
    Inherits EventArgs

    Public Sub New(ByVal appointment As ScheduleAppointment)
        Me.Appointment = appointment
    End Sub

    Public ReadOnly Property Appointment As ScheduleAppointment
End Class

Public Class AppointmentChangeEventArgs
    Inherits AppointmentEventArgs

    Public Sub New(ByVal appointment As ScheduleAppointment)
        MyBase.New(appointment)
    End Sub
End Class

Public Class AppointmentCancelEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Public Sub New(ByVal appointment As ScheduleAppointment)
        Me.Appointment = appointment
    End Sub

    Public ReadOnly Property Appointment As ScheduleAppointment
End Class

''' <summary>A custom field whose values appointments keep through GetValue/SetValue.</summary>
Public Class ScheduleField
    Public Sub New(ByVal key As String)
        Me.Key = key
    End Sub

    Public ReadOnly Property Key As String
    Public Property TypeCode As TypeCode = TypeCode.String
End Class

Public Class ScheduleFieldCollection
    Inherits System.Collections.ObjectModel.KeyedCollection(Of String, ScheduleField)

    Public Sub New()
        MyBase.New(StringComparer.OrdinalIgnoreCase)
    End Sub

    Protected Overrides Function GetKeyForItem(ByVal item As ScheduleField) As String
        Return item.Key
    End Function
End Class

Public Class ScheduleFormatStyle
    Public Property BackColor As Color = Color.Empty
    Public Property ForeColor As Color = Color.Empty
    Public Property Blend As Single
    Public Property FontBold As TriState
    Public Property FontItalic As TriState
    Public Property FontUnderline As TriState
    Public Property FontStrikeout As TriState

    Friend Function GetFontStyle() As FontStyle
        Dim style As FontStyle = FontStyle.Regular
        If FontBold = TriState.True Then style = style Or FontStyle.Bold
        If FontItalic = TriState.True Then style = style Or FontStyle.Italic
        If FontUnderline = TriState.True Then style = style Or FontStyle.Underline
        If FontStrikeout = TriState.True Then style = style Or FontStyle.Strikeout
        Return style
    End Function
End Class

Public Class AppointmentReminder
    Public Property Enabled As Boolean
    Public Property ReminderInterval As TimeSpan = TimeSpan.FromMinutes(15)
End Class

''' <summary>
''' How a master appointment repeats. StartTime/EndTime are times of day; the dates come from the
''' pattern type, from PatternStartDate up to PatternEndDate (EndByDate) or without end.
''' </summary>
Public Class RecurrencePattern
    Private mDuration As TimeSpan

    Public Property RecurrenceType As RecurrenceType
    Public Property DailyRecurrenceMode As DailyRecurrenceMode
    Public Property Interval As Integer = 1
    Public Property DayOfWeek As ScheduleDayOfWeek
    Public Property DayOfMonth As Integer = 1
    Public Property MonthOfYear As Integer = 1
    ''' <summary>1 to 4 for the first to fourth such day of the month; 5 for the last.</summary>
    Public Property OccurrenceInMonth As Integer = 1
    Public Property PatternStartDate As Date = Date.Today
    Public Property PatternEndDate As Date = Date.Today
    Public Property RecurrenceEndMode As RecurrenceEndMode
    Public Property Occurrences As Integer
    Public Property StartTime As TimeSpan
    Public Property EndTime As TimeSpan

    ''' <summary>Set explicitly, or else the span from StartTime to EndTime (over midnight if needed).</summary>
    Public Property Duration As TimeSpan
        Get
            If mDuration > TimeSpan.Zero Then Return mDuration
            Dim span As TimeSpan = EndTime - StartTime
            If span < TimeSpan.Zero Then span = span.Add(TimeSpan.FromDays(1))
            Return span
        End Get
        Set(ByVal value As TimeSpan)
            mDuration = value
        End Set
    End Property

    ''' <summary>Start dates of the occurrences that overlap [fromDate, toDate).</summary>
    Friend Function GetOccurrenceStarts(ByVal fromDate As Date, ByVal toDate As Date) As List(Of Date)
        Dim result As New List(Of Date)
        Dim first As Date = PatternStartDate.Date
        Dim last As Date = toDate
        If RecurrenceEndMode = RecurrenceEndMode.EndByDate AndAlso PatternEndDate.Date.AddDays(1) < last Then last = PatternEndDate.Date.AddDays(1)
        Dim count As Integer = 0
        Dim d As Date = first
        While d < last
            If Matches(d) Then
                count += 1
                If RecurrenceEndMode = RecurrenceEndMode.EndByDate AndAlso Occurrences > 0 AndAlso count > Occurrences Then Exit While
                Dim start As Date = d.Add(StartTime)
                If start < toDate AndAlso start.Add(Duration) > fromDate Then result.Add(start)
            End If
            d = d.AddDays(1)
        End While
        Return result
    End Function

    Private Function Matches(ByVal d As Date) As Boolean
        Dim first As Date = PatternStartDate.Date
        Dim every As Integer = Math.Max(1, Interval)
        Dim months As Integer = (d.Year - first.Year) * 12 + d.Month - first.Month
        Select Case RecurrenceType
            Case RecurrenceType.Daily
                Dim weekend As Boolean = d.DayOfWeek = System.DayOfWeek.Saturday OrElse d.DayOfWeek = System.DayOfWeek.Sunday
                Select Case DailyRecurrenceMode
                    Case DailyRecurrenceMode.EveryWeekday : Return Not weekend
                    Case DailyRecurrenceMode.EveryWeekendDay : Return weekend
                    Case Else : Return (d - first).Days Mod every = 0
                End Select
            Case RecurrenceType.Weekly
                Dim weekOfFirst As Date = first.AddDays(-CInt(first.DayOfWeek))
                Return ((d - weekOfFirst).Days \ 7) Mod every = 0 AndAlso IsPatternDay(d)
            Case RecurrenceType.Monthly
                Return months Mod every = 0 AndAlso d.Day = DayOfMonth
            Case RecurrenceType.MonthNth
                Return months Mod every = 0 AndAlso IsPatternDay(d) AndAlso IsNthInMonth(d)
            Case RecurrenceType.Yearly
                Return d.Month = MonthOfYear AndAlso d.Day = DayOfMonth
            Case RecurrenceType.YearNth
                Return d.Month = MonthOfYear AndAlso IsPatternDay(d) AndAlso IsNthInMonth(d)
        End Select
        Return False
    End Function

    Private Function IsPatternDay(ByVal d As Date) As Boolean
        Dim days As ScheduleDayOfWeek = DayOfWeek
        If days = 0 Then days = CType(1 << CInt(PatternStartDate.DayOfWeek), ScheduleDayOfWeek)
        Return (days And CType(1 << CInt(d.DayOfWeek), ScheduleDayOfWeek)) <> 0
    End Function

    Private Function IsNthInMonth(ByVal d As Date) As Boolean
        If OccurrenceInMonth >= 5 Then Return d.AddDays(7).Month <> d.Month
        Return (d.Day - 1) \ 7 + 1 = OccurrenceInMonth
    End Function
End Class

Public Class ScheduleAppointment
    Private mStart As Date
    Private mEnd As Date
    Private mText As String = ""
    Private mPrefix As String = ""
    Private mPattern As RecurrencePattern
    Private mMaster As ScheduleAppointment
    Private mValues As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

    Public Sub New()
        Me.New(Date.Today, Date.Today)
    End Sub

    Public Sub New(ByVal startTime As Date, ByVal endTime As Date)
        Me.New(startTime, endTime, "")
    End Sub

    Public Sub New(ByVal startTime As Date, ByVal endTime As Date, ByVal text As String)
        mStart = startTime
        mEnd = endTime
        mText = text
    End Sub

    ''' <summary>Identifies the appointment in its collection; a new one gets a unique key.</summary>
    Public Property Key As String = Guid.NewGuid().ToString()
    Public Property Description As String = ""
    Public Property Tag As Object
    Public Property AllDayEvent As Boolean
    Public Property BorderColor As Color = Color.Empty
    Public Property ImageIndex2 As Integer = -1
    Public ReadOnly Property FormatStyle As New ScheduleFormatStyle
    Public ReadOnly Property Reminder As New AppointmentReminder

    ''' <summary>The schedule that holds the appointment; Nothing until it is added.</summary>
    Public Property Schedule As Schedule
        Get
            If mMaster IsNot Nothing Then Return mMaster.Schedule
            Return mSchedule
        End Get
        Friend Set(ByVal value As Schedule)
            mSchedule = value
        End Set
    End Property
    Private mSchedule As Schedule

    Public Property Text As String
        Get
            Return mText
        End Get
        Set(ByVal value As String)
            mText = value
            Changed()
        End Set
    End Property

    ''' <summary>Shown before Text.</summary>
    Public Property Prefix As String
        Get
            Return mPrefix
        End Get
        Set(ByVal value As String)
            mPrefix = value
            Changed()
        End Set
    End Property

    Public ReadOnly Property StartTime As Date
        Get
            Return mStart
        End Get
    End Property

    Public ReadOnly Property EndTime As Date
        Get
            Return mEnd
        End Get
    End Property

    Public ReadOnly Property Duration As TimeSpan
        Get
            Return mEnd - mStart
        End Get
    End Property

    ''' <summary>On a master, the occurrences take the new times of day and length too.</summary>
    Public Sub Move(ByVal startTime As Date, ByVal endTime As Date)
        mStart = startTime
        mEnd = endTime
        If mPattern IsNot Nothing Then
            mPattern.StartTime = startTime.TimeOfDay
            mPattern.EndTime = endTime.TimeOfDay
            mPattern.Duration = endTime - startTime
        End If
        Changed()
    End Sub

    ''' <summary>Setting a pattern makes this appointment the master of its occurrences; an occurrence hands it to its master.</summary>
    Public Property RecurrencePattern As RecurrencePattern
        Get
            If mMaster IsNot Nothing Then Return mMaster.RecurrencePattern
            Return mPattern
        End Get
        Set(ByVal value As RecurrencePattern)
            If mMaster IsNot Nothing Then
                mMaster.RecurrencePattern = value
                Return
            End If
            mPattern = value
            Changed()
        End Set
    End Property

    Public ReadOnly Property IsRecurring As Boolean
        Get
            Return RecurrencePattern IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property RecurrenceState As RecurrenceState
        Get
            If mMaster IsNot Nothing Then Return RecurrenceState.Occurrence
            If mPattern IsNot Nothing Then Return RecurrenceState.Master
            Return RecurrenceState.None
        End Get
    End Property

    ''' <summary>For an occurrence, the appointment that holds the pattern; otherwise Nothing.</summary>
    Public ReadOnly Property MasterAppointment As ScheduleAppointment
        Get
            Return mMaster
        End Get
    End Property

    ''' <summary>The value of a custom field, or Nothing when none was set.</summary>
    Public Function GetValue(ByVal field As String) As Object
        Dim value As Object = Nothing
        mValues.TryGetValue(field, value)
        Return value
    End Function

    Public Sub SetValue(ByVal field As String, ByVal value As Object)
        mValues(field) = value
    End Sub

    ''' <summary>Removes the appointment from its schedule, raising the schedule's removal events.</summary>
    Public Sub Delete()
        If Schedule IsNot Nothing Then Schedule.Appointments.Remove(Me)
    End Sub

    Friend ReadOnly Property Values As Dictionary(Of String, Object)
        Get
            Return mValues
        End Get
    End Property

    ''' <summary>An occurrence of this master starting at the given time; it shares the master's look and values.</summary>
    Friend Function CreateOccurrence(ByVal start As Date) As ScheduleAppointment
        Dim occurrence As New ScheduleAppointment(start, start.Add(mPattern.Duration), mText)
        occurrence.mMaster = Me
        occurrence.Key = Key
        occurrence.mPrefix = mPrefix
        occurrence.Description = Description
        occurrence.Tag = Tag
        occurrence.AllDayEvent = AllDayEvent
        occurrence.BorderColor = BorderColor
        occurrence.ImageIndex2 = ImageIndex2
        occurrence._FormatStyle = FormatStyle
        occurrence._Reminder = Reminder
        occurrence.mValues = mValues
        Return occurrence
    End Function

    Private Sub Changed()
        If Schedule IsNot Nothing Then Schedule.Invalidate()
    End Sub
End Class

''' <summary>The appointments of a schedule, by position and by Key.</summary>
Public Class ScheduleAppointmentCollection
    Implements IEnumerable(Of ScheduleAppointment)

    Private ReadOnly mOwner As Schedule
    Private ReadOnly mItems As New List(Of ScheduleAppointment)

    Friend Sub New(ByVal owner As Schedule)
        mOwner = owner
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal index As Integer) As ScheduleAppointment
        Get
            Return mItems(index)
        End Get
    End Property

    ''' <summary>The first appointment with this Key, or Nothing.</summary>
    Default Public ReadOnly Property Item(ByVal key As String) As ScheduleAppointment
        Get
            Return mItems.Find(Function(a) a.Key = key)
        End Get
    End Property

    Public Sub Add(ByVal appointment As ScheduleAppointment)
        If appointment.Schedule IsNot Nothing Then appointment.Schedule.Appointments.mItems.Remove(appointment)
        mItems.Add(appointment)
        appointment.Schedule = mOwner
        mOwner.Invalidate()
    End Sub

    ''' <summary>Raises RemovingAppointment (which may cancel), removes, then raises AppointmentRemoved.</summary>
    Public Sub Remove(ByVal appointment As ScheduleAppointment)
        If Not mItems.Contains(appointment) Then Return
        Dim e As New AppointmentCancelEventArgs(appointment)
        mOwner.OnRemovingAppointment(e)
        If e.Cancel Then Return
        mItems.Remove(appointment)
        appointment.Schedule = Nothing
        If mOwner.CurrentAppointment Is appointment Then mOwner.CurrentAppointment = Nothing
        mOwner.OnAppointmentRemoved(New AppointmentEventArgs(appointment))
        mOwner.Invalidate()
    End Sub

    Public Function Contains(ByVal appointment As ScheduleAppointment) As Boolean
        Return mItems.Contains(appointment)
    End Function

    Public Function Contains(ByVal key As String) As Boolean
        Return Item(key) IsNot Nothing
    End Function

    ''' <summary>Empties the collection without raising removal events.</summary>
    Public Sub Clear()
        For Each appointment As ScheduleAppointment In mItems
            appointment.Schedule = Nothing
        Next
        mItems.Clear()
        mOwner.CurrentAppointment = Nothing
        mOwner.Invalidate()
    End Sub

    Public Function GetEnumerator() As IEnumerator(Of ScheduleAppointment) Implements IEnumerable(Of ScheduleAppointment).GetEnumerator
        Return mItems.ToList().GetEnumerator()
    End Function

    Private Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return GetEnumerator()
    End Function
End Class
