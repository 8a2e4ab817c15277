' Stand-in for the enums of the Janus Schedule control library (Janus.Windows.Schedule): only the
' names DorvaTor uses, with values of this replacement's own choosing.

Public Enum ScheduleView
    Day = 0
    WorkWeek = 1
    Week = 2
    Month = 3
End Enum

''' <summary>Length of one time slot; the value is the number of minutes.</summary>
Public Enum Interval
    FiveMinutes = 5
    SixMinutes = 6
    TenMinutes = 10
    FifteenMinutes = 15
    ThirtyMinutes = 30
    SixtyMinutes = 60
End Enum

Public Enum AddNewMode
    Disabled
End Enum

Public Enum Appearance
    Gradient
End Enum

Public Enum BorderStyle
    Sunken
End Enum

Public Enum ClockStyle
    Border
End Enum

Public Enum ImageDrawMode
    TopRight
End Enum

''' <summary>What lies under a point of the control.</summary>
Public Enum HitTest
    None
    TimeNavigator
End Enum

Public Enum TriState
    [False] = 1
    [True] = 2
End Enum

''' <summary>Master: an appointment that holds a pattern; Occurrence: one date of it.</summary>
Public Enum RecurrenceState
    None
    Master
    Occurrence
End Enum

''' <summary>
''' DayOfMonth, RelativeMonth and RelativeYear are the same patterns as Monthly, MonthNth and YearNth
''' under the names the Outlook import uses.
''' </summary>
Public Enum RecurrenceType
    Daily
    Weekly
    Monthly
    MonthNth
    Yearly
    YearNth
    DayOfMonth = Monthly
    RelativeMonth = MonthNth
    RelativeYear = YearNth
End Enum

Public Enum DailyRecurrenceMode
    EveryNDay
    EveryWeekday
    EveryWeekendDay
End Enum

Public Enum RecurrenceEndMode
    NoEndDate
    EndByDate
End Enum

<Flags>
Public Enum ScheduleDayOfWeek
    Sunday = 1
    Monday = 2
    Tuesday = 4
    Wednesday = 8
    Thursday = 16
    Friday = 32
    Saturday = 64
End Enum
