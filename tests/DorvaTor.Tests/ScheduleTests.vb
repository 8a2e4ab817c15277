Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.Schedule

'The calendar jobs that keep appointments in SCHEDULE without a window: RealRemind's schedule items
'and the Outlook calendar import's recurring meetings, read back the way the calendar tab reads them; and the timeline tab.
<Collection("User folder")>
Public Class ScheduleTests
    Implements IDisposable

    Private ReadOnly mstrConn As String = BaseDialogTests.MainWindowDatabase()
    Private ReadOnly mstrOutlook As String = Path.Combine(Path.GetTempPath(), "outlook-calendar-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", mstrOutlook)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
        If Directory.Exists(mstrOutlook) Then Directory.Delete(mstrOutlook, True)
    End Sub

    Private Shared Function StoredAppointments() As Janus.Windows.Schedule.Schedule
        Dim objSchedule As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objSchedule)
        Return objSchedule
    End Function

    <Fact>
    Public Sub RealRemindReplacesItsScheduleItemAndKeepsThoseOfTypesLeftOut()
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")")
        objData.blnExecuteSQL("INSERT INTO CUSTOMER_HOME (ID, CustomerID, HomeListingDate) VALUES (""h1"", ""c1"", CDATE(""2026-05-04""))")
        objData.blnExecuteSQL("INSERT INTO MASTERCLIENTTASKS (ID, Name, RealRemindTypeID, TypeID, Description, PriorityID, SeverityID, IncludeReminder, IncludeScheduleItem) " &
                              "VALUES (""m1"", ""Put up the sign"", ""a6394ca3-f89a-4de9-82dd-dcdf8e0d8926"", """", ""Listing"", """", """", True, True)")
        objData.Close()

        DorvaTor.RealRemind.RunRealRemind("c1", mstrConn, True, False, False, False)
        Dim objApp As ScheduleAppointment = Assert.Single(StoredAppointments().Appointments)
        Assert.Equal("c1|Listing Date", objApp.Tag)
        Assert.Equal(#5/4/2026#, objApp.StartTime)
        Assert.Equal("Put up the sign", objApp.Description)

        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("TASK", "ClientID=""c1"" AND MasterTaskID=""m1""", mstrConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("REMINDER", "ClientID=""c1"" AND MasterTaskID=""m1""", mstrConn))

        ' A second run erases the earlier task, reminder and item before it adds the new ones.
        DorvaTor.RealRemind.RunRealRemind("c1", mstrConn, True, False, False, False)
        Assert.Single(StoredAppointments().Appointments)
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("TASK", "ClientID=""c1""", mstrConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("REMINDER", "ClientID=""c1""", mstrConn))

        ' A run that leaves the listing type out does not touch its item.
        DorvaTor.RealRemind.RunRealRemind("c1", mstrConn, False, False, True, False)
        Assert.Equal("c1|Listing Date", Assert.Single(StoredAppointments().Appointments).Tag)
    End Sub

    <Fact>
    Public Sub ImportedWeeklyOutlookMeetingOccursOnEachOfItsDaysUntilItsEnd()
        Dim strCalendar As String = Path.Combine(mstrOutlook, "Outlook", "Personal Folders", "Calendar")
        Directory.CreateDirectory(strCalendar)
        File.WriteAllText(Path.Combine(strCalendar, "e2.xml"), "<AppointmentItem><Subject>Team meeting</Subject><Start>2026-03-02T13:00:00</Start><End>2026-03-02T14:00:00</End><RecurrencePattern>" &
                          "<RecurrenceType>olRecursWeekly</RecurrenceType><DayOfWeekMask>olMonday</DayOfWeekMask><Interval>1</Interval><PatternStartDate>2026-03-02T00:00:00</PatternStartDate>" &
                          "<PatternEndDate>2026-03-23T00:00:00</PatternEndDate><NoEndDate>false</NoEndDate><Occurrences>4</Occurrences><StartTime>2026-03-02T13:00:00</StartTime><EndTime>2026-03-02T14:00:00</EndTime><Duration>60</Duration></RecurrencePattern></AppointmentItem>")

        Call New DorvaTor.OutlookCalendarSync().ImportCalendar()

        Dim objOccurrences As ScheduleAppointment() = StoredAppointments().GetAppointmentsFromRange(New DateRange(#3/1/2026#, #4/30/2026#))
        Assert.Equal({#3/2/2026 1:00:00 PM#, #3/9/2026 1:00:00 PM#, #3/16/2026 1:00:00 PM#, #3/23/2026 1:00:00 PM#}, objOccurrences.Select(Function(a) a.StartTime).ToArray())
        Assert.All(objOccurrences, Sub(a) Assert.Equal(RecurrenceState.Occurrence, a.RecurrenceState))
    End Sub

    <Fact>
    Public Sub TimelineEntryIsSavedAndShownAgain()
        Dim objCulture As New DorvaTor.Culture() With {.DatabaseConnString = mstrConn}
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        Using objTab As New DorvaTor.tabTimeline(objCulture), objTimer As New Timer With {.Interval = 100}
            ' The user types the entry into the new-entry window with an end before the start and
            ' presses OK (refused, the window stays), then sets the end right and presses OK again.
            Dim intTries As Integer = 0
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As DorvaTor.NewItemForm In Application.OpenForms.OfType(Of DorvaTor.NewItemForm)().ToList()
                                              objTimer.Stop()
                                              objForm.Controls(0).Controls.OfType(Of TextBox)().First().Text = "Listing photos"
                                              Dim dtpStartEnd = objForm.Controls(0).Controls.OfType(Of DateTimePicker)().ToArray()
                                              intTries += 1
                                              dtpStartEnd(1).Value = dtpStartEnd(0).Value.AddMinutes(If(intTries = 1, -60, 5))
                                              objForm.AcceptButton.PerformClick()
                                              objTimer.Start()
                                          Next
                                      End Sub
            objTimer.Start()
            Assert.Equal(1, DatabaseTests.AnsweringMessageBoxes(Sub() CType(GetType(DorvaTor.tabTimeline).GetProperty("toolNewAppointment", flags).GetValue(objTab), ToolStripButton).PerformClick(), "OK"))
            objTab.SaveTab()
        End Using
        Using objTab As New DorvaTor.tabTimeline(objCulture)
            Dim objItems = CType(GetType(DorvaTor.tabTimeline).GetProperty("Timeline1", flags).GetValue(objTab), Janus.Windows.TimeLine.TimeLine).Items
            Assert.Equal("Listing photos", Assert.Single(objItems).Text)
            Assert.Equal({Today, Today.AddMinutes(5)}, {objItems(0).StartTime, objItems(0).EndTime})
        End Using
    End Sub

End Class
