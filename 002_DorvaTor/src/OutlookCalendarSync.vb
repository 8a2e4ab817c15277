Imports Microsoft.Office.Interop
Imports Janus.Windows.Schedule

''' <summary>
''' Keeps one Janus schedule, loaded from the application's store, for the life of the object. It
''' copies appointments from the default Outlook calendar into that schedule and writes single
''' schedule appointments out to Outlook. Imported items are matched to schedule entries through the
''' "OutlookID" custom field, which holds the Outlook EntryID.
''' </summary>
Public Class OutlookCalendarSync
    Private m_OutlookApp As Microsoft.Office.Interop.Outlook.Application
    Private m_NS As Microsoft.Office.Interop.Outlook.NameSpace
    ''' <summary>
    ''' Holds the Outlook appointments gathered by ImportCalendar. The list is never cleared, so
    ''' each call walks the items of earlier calls again and relies on the OutlookID check to skip
    ''' them.
    ''' </summary>
    Private maryOutlookCalendarItems As New ArrayList
    Private mobjSchedule As New Janus.Windows.Schedule.Schedule
    ''' <summary>
    ''' Result of loading the schedule. When it is False, ImportCalendar still merges items in
    ''' memory but does not save them.
    ''' </summary>
    Private mblnScheduleLoaded As Boolean

    Public Sub New()
        Try
            ' Reuses the Outlook instance held by the application object rather than starting a
            ' new one. A failure at any step here is caught, which leaves the later fields unset.
            m_OutlookApp = My.Application.mobjOutlookApp
            m_NS = m_OutlookApp.GetNamespace("MAPI")
            ' Appointments are loaded first, and RefreshCustomFields then runs against the loaded
            ' schedule.
            mblnScheduleLoaded = ScheduleHelper.GetAppointments(mobjSchedule)
            Call ScheduleHelper.RefreshCustomFields(mobjSchedule)
        Catch ex As System.Exception

        End Try
    End Sub

#Region "OutlookCalendarSync.GetAppointment"
    Public Function GetAppointment(ByVal OutlookApptID As String) As Microsoft.Office.Interop.Outlook.AppointmentItem

        Return Nothing

    End Function
#End Region

#Region "OutlookCalendarSync.ToJanusScheduleItem"
    ''' <summary>
    ''' Builds a new schedule appointment with the same start, end, subject and all-day flag.
    ''' Nothing is written to the schedule here; the caller adds the result.
    ''' </summary>
    Public Function ToJanusScheduleItem(ByVal OutlookAppointment As Microsoft.Office.Interop.Outlook.AppointmentItem) As Janus.Windows.Schedule.ScheduleAppointment
        Dim objAppointment As Janus.Windows.Schedule.ScheduleAppointment
        Dim strDescription As String = ""
        With OutlookAppointment
            objAppointment = New Janus.Windows.Schedule.ScheduleAppointment(.Start, .End, .Subject)
            objAppointment.AllDayEvent = .AllDayEvent
            'If the location of the Outlook appointment is NOT blank, then use it as the start of the description..
            If Not (.Location Is Nothing) Then
                If .Location <> "" Then
                    strDescription = .Location
                End If
            End If

            ' The description is the location, a blank line, then the body. For example, location
            ' "Room 4" and body "Call client" give "Room 4", two line breaks, then "Call client".
            ' With no location the text starts with the two line breaks, and with no body it is
            ' the location alone.
            objAppointment.Description = strDescription & IIf(.Body Is Nothing, "", vbNewLine & vbNewLine & .Body)
            If .IsRecurring Then
                ' The recurrence is converted only for recurring items; other items keep the Janus
                ' default.
                objAppointment.RecurrencePattern = OutlookRecurrenceToJanusRecurrence(.GetRecurrencePattern)
            End If

        End With
        Return objAppointment
    End Function
#End Region

#Region "OutlookRecurrenceToJanusRecurrence"
    ''' <summary>
    ''' Shared mapping from an Outlook recurrence to a new Janus pattern. It only reads the Outlook
    ''' object and never changes it.
    ''' </summary>
    Public Shared Function OutlookRecurrenceToJanusRecurrence(ByVal OutlookRecurrencePattern As Microsoft.Office.Interop.Outlook.RecurrencePattern) As Janus.Windows.Schedule.RecurrencePattern
        Dim objRecurrencePattern As New Janus.Windows.Schedule.RecurrencePattern
        With objRecurrencePattern
            ' Outlook gives the duration in minutes, so 90 becomes a TimeSpan of 1 hour 30
            ' minutes.
            .Duration = New TimeSpan(0, OutlookRecurrencePattern.Duration, 0)

            ' Zero means the Outlook pattern has no month, so the Janus default is kept.
            If OutlookRecurrencePattern.MonthOfYear > 0 Then
                objRecurrencePattern.MonthOfYear = OutlookRecurrencePattern.MonthOfYear
            End If

            .PatternStartDate = OutlookRecurrencePattern.PatternStartDate
            .PatternEndDate = OutlookRecurrencePattern.PatternEndDate

            ' NoEndDate True maps to NoEndDate and False maps to EndByDate. The pattern end date
            ' and the occurrence count are copied either way.
            Select Case OutlookRecurrencePattern.NoEndDate
                Case False
                    .RecurrenceEndMode = RecurrenceEndMode.EndByDate
                Case True
                    .RecurrenceEndMode = RecurrenceEndMode.NoEndDate
            End Select

            .Occurrences = OutlookRecurrencePattern.Occurrences
            .Interval = OutlookRecurrencePattern.Interval
            ' Only the time of day is taken from Outlook's StartTime and EndTime; their date part
            ' is dropped.
            .EndTime = New TimeSpan(OutlookRecurrencePattern.EndTime.Hour, OutlookRecurrencePattern.EndTime.Minute, OutlookRecurrencePattern.EndTime.Second)
            .StartTime = New TimeSpan(OutlookRecurrencePattern.StartTime.Hour, OutlookRecurrencePattern.StartTime.Minute, OutlookRecurrencePattern.StartTime.Second)

            ' Only values from 1 to 31 are copied; any other value, such as 0, keeps the default.
            If OutlookRecurrencePattern.DayOfMonth > 0 And OutlookRecurrencePattern.DayOfMonth <= 31 Then
                objRecurrencePattern.DayOfMonth = OutlookRecurrencePattern.DayOfMonth
            End If

            ' A mask with a single day maps to that day. A mask such as Monday plus Wednesday
            ' matches no case and falls through to the cast below.
            Select Case OutlookRecurrencePattern.DayOfWeekMask
                Case Outlook.OlDaysOfWeek.olFriday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Friday
                Case Outlook.OlDaysOfWeek.olMonday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Monday
                Case Outlook.OlDaysOfWeek.olSaturday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Saturday
                Case Outlook.OlDaysOfWeek.olSunday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Sunday
                Case Outlook.OlDaysOfWeek.olThursday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Thursday
                Case Outlook.OlDaysOfWeek.olTuesday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Tuesday
                Case Outlook.OlDaysOfWeek.olWednesday
                    objRecurrencePattern.DayOfWeek = ScheduleDayOfWeek.Wednesday
                Case Else
                    'Several days (or none): both enumerations give each day the same bit.
                    objRecurrencePattern.DayOfWeek = CType(OutlookRecurrencePattern.DayOfWeekMask, ScheduleDayOfWeek)
            End Select

            ' Any recurrence type not listed here leaves the Janus default type in place.
            Select Case OutlookRecurrencePattern.RecurrenceType
                Case Outlook.OlRecurrenceType.olRecursDaily
                    objRecurrencePattern.RecurrenceType = RecurrenceType.Daily
                Case Outlook.OlRecurrenceType.olRecursMonthly
                    objRecurrencePattern.RecurrenceType = RecurrenceType.DayOfMonth
                Case Outlook.OlRecurrenceType.olRecursMonthNth
                    objRecurrencePattern.RecurrenceType = RecurrenceType.RelativeMonth
                Case Outlook.OlRecurrenceType.olRecursWeekly
                    objRecurrencePattern.RecurrenceType = RecurrenceType.Weekly
                Case Outlook.OlRecurrenceType.olRecursYearly
                    objRecurrencePattern.RecurrenceType = RecurrenceType.Yearly
                Case Outlook.OlRecurrenceType.olRecursYearNth
                    objRecurrencePattern.RecurrenceType = RecurrenceType.RelativeYear
            End Select
        End With
        Return objRecurrencePattern
    End Function
#End Region

#Region "OutlookCalendarSync.ImportCalendar"
    ''' <summary>
    ''' Passes Nothing for both dates, which ImportCalendar treats as no range, so the whole
    ''' calendar is imported.
    ''' </summary>
    Public Sub ImportCalendar()

        ImportCalendar(Nothing, Nothing)

    End Sub
#End Region

#Region "OutlookCalendarSync.SaveAppointmentToCalendar"
    ''' <summary>
    ''' Creates and saves an Outlook appointment from a schedule appointment and returns its
    ''' EntryID. It returns "" when switching the security setting fails or when the item cannot be
    ''' created. When a client name is given, it is put in parentheses before the subject: client
    ''' "Ridge" and text "Showing" give "(Ridge) Showing".
    ''' </summary>
    Public Function SaveAppointmentToCalendar(ByVal argJanusAppt As Janus.Windows.Schedule.ScheduleAppointment, ByVal ClientName As String, ByVal ReminderSet As Boolean, ByVal ReminderMinutes As Integer) As String

        'Using these !@#$%^&* methods prevents very very annoying Object Model Guard popups
        Try
            ' The Outlook object model guard is switched off before any item is created and
            ' switched back on after Save.
            My.Application.mSecurityManager.DisableOOMWarnings = True
        Catch ex As System.Exception
            MessageBox.Show("An Outlook error occurred: " & ex.Message, "Outlook Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

        Dim objOutlookAppointment As Microsoft.Office.Interop.Outlook.AppointmentItem
        Try
            ' If creation fails, the message is shown and "" is returned before anything is
            ' written.
            objOutlookAppointment = m_OutlookApp.CreateItem(Microsoft.Office.Interop.Outlook.OlItemType.olAppointmentItem)
        Catch ex As System.Exception
            MessageBox.Show("An Outlook error occurred: " & ex.Message, "Outlook Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try
        'Set the body
        objOutlookAppointment.Body = argJanusAppt.Description

        'Set the start time
        objOutlookAppointment.Start = argJanusAppt.StartTime

        'Set the end time
        objOutlookAppointment.End = argJanusAppt.EndTime


        'Set the Subject (Title)
        objOutlookAppointment.Subject = IIf(ClientName <> "", "(" & ClientName & ") " & argJanusAppt.Text, argJanusAppt.Text)

        'Set All Day flag
        objOutlookAppointment.AllDayEvent = argJanusAppt.AllDayEvent

        'Set the reminder
        objOutlookAppointment.ReminderSet = ReminderSet
        objOutlookAppointment.ReminderMinutesBeforeStart = ReminderMinutes

        If argJanusAppt.IsRecurring Then

        End If


        'Save it!!!
        objOutlookAppointment.Save()

        Try
            ' This runs after Save, so a failure here returns "" even though the appointment
            ' already exists in Outlook.
            My.Application.mSecurityManager.DisableOOMWarnings = False
        Catch ex As System.Exception
            MessageBox.Show("An Outlook error occurred: " & ex.Message, "Outlook Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return ""
        End Try

        ' EntryID is read after Save, once the item has been stored.
        Return objOutlookAppointment.EntryID

    End Function
#End Region

    ''' <summary>
    ''' Copies appointments from the default calendar, optionally limited to a date range, into the
    ''' schedule. It skips any appointment whose EntryID is already stored in an OutlookID field.
    ''' </summary>
    Public Sub ImportCalendar(ByVal StartDate As Date, ByVal EndDate As Date)
        Dim objAppointment As Outlook.AppointmentItem
        Dim objContactFolder As Outlook.MAPIFolder
        Dim intCnt As Integer
        Dim intSourceItemSize As Integer = 0
        Dim larySourceItems As Outlook.Items
        intCnt = 0
        Dim strFilter As String = ""
        Try
            ' If the calendar folder cannot be opened, the message is shown and nothing is
            ' imported or saved.
            objContactFolder = m_NS.GetDefaultFolder(Microsoft.Office.Interop.Outlook.OlDefaultFolders.olFolderCalendar)
        Catch ex As System.Exception
            MessageBox.Show("An error occurred while connecting to your Outlook Calendar: " & ex.Message, "Outlook Connectivity Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try

        ' The whole folder is used only when both dates are unset. Setting just one date still
        ' builds a range filter, using the default date for the other.
        If (StartDate = Nothing And EndDate = Nothing) Then
            larySourceItems = objContactFolder.Items
        Else
            ' From the start of the first day to the end of the last: the pickers keep the time of day.
            strFilter = "[Start] >= '" & StartDate.Date.ToString("MMMM d, yyyy h:mm tt") & "' AND [End] <= '" & EndDate.Date.AddDays(1).ToString("MMMM d, yyyy h:mm tt") & "'"
            ' Restrict returns only the items in the range. For a range ending on day D, the upper
            ' bound is the midnight that starts D+1. Appointments ending at any time on D are
            ' kept, and one running past that midnight is left out.
            larySourceItems = objContactFolder.Items.Restrict(strFilter)
        End If

        intSourceItemSize = larySourceItems.Count

        ' An empty folder or range returns early, so nothing is merged or saved.
        If intSourceItemSize = 0 Then
            Exit Sub
        End If

        ' Outlook item collections are indexed from 1.
        For intCnt = 1 To intSourceItemSize
            ' Only AppointmentItem objects are taken; other item types in the calendar are passed
            ' over.
            If (TypeName(larySourceItems.Item(intCnt)) = "AppointmentItem") Then
                Try
                    objAppointment = larySourceItems.Item(intCnt)
                    maryOutlookCalendarItems.Add(objAppointment)
                Catch ex As System.Exception
                    ' A failure on one item shows a message, and the loop moves on to the next
                    ' item.
                    MessageBox.Show("An error occurred while importing Outlook Calendar Items.", "Import Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        Next

        For Each objAppointment In maryOutlookCalendarItems
            Dim objScheduleAppointment As New Janus.Windows.Schedule.ScheduleAppointment
            ' The EntryID is the duplicate key: an appointment already carrying it in OutlookID is
            ' not added again.
            If Not (ScheduleHelper.AppointmentExistsByScheduleField(mobjSchedule, "OutlookID", objAppointment.EntryID)) Then
                objScheduleAppointment = ToJanusScheduleItem(objAppointment)
                mobjSchedule.Appointments.Add(objScheduleAppointment)
                ' The EntryID is stored on the new entry so later imports recognise it.
                objScheduleAppointment.SetValue("OutlookID", objAppointment.EntryID)
            End If
        Next

        ' A calendar that could not be read is not written back with only the imported items.
        If mblnScheduleLoaded Then ScheduleHelper.SaveSchedule(mobjSchedule)

    End Sub


End Class
