''' <summary>
''' Settings of the schedule's toolbar: the view the calendar opens in (saved as its number in
''' SCHEDULESETTINGS.ScheduleDefaultView).
''' </summary>
Public Class ToolbarSettings
    Public Property DefaultView As Janus.Windows.Schedule.ScheduleView
End Class
