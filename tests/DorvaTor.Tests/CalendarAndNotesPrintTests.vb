Imports System.Reflection
Imports System.Windows.Forms

'The schedule saved from a task list while the Calendar tab is open, and the Notes tab's print.
<Collection("User folder")>
Public Class CalendarAndNotesPrintTests

    <Fact>
    Public Sub AppointmentSavedFromATaskListSurvivesTheOpenCalendarsNextSave()
        Dim frm As DorvaTor.frmMain = MainWindowTests.MainWindow()
        'The Calendar tab opened from the button bar on this database (one another test left open is closed first).
        If frm.tabBaseCollection.ContainsKey("Calendar") Then frm.tabBaseCollection("Calendar").CloseTab()
        Dim bar As Janus.Windows.ButtonBar.ButtonBar = CType(frm.Controls.Find("buttonbarMain", True)(0), Janus.Windows.ButtonBar.ButtonBar)
        GetType(DorvaTor.frmMain).GetMethod("buttonbarMain_ItemClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, {bar, New Janus.Windows.ButtonBar.ItemEventArgs(bar.Groups("Tasks & Schedule").Items("Calendar"))})
        Dim objCalendar As DorvaTor.tabSchedule = CType(frm.tabBaseCollection("Calendar"), DorvaTor.tabSchedule)
        Try
            Using objCalls As New DorvaTor.tabTasks(DorvaTor.Enumerations.TaskTypeGroups.PhoneCallsToMake, "")
                TaskTabsTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(f) TaskTabsTests.SaveAppointmentAs(f, "Call Mrs Novak"), AddressOf objCalls.NewRecord)
            End Using
            TaskTabsTests.AnsweringWindow(Of DorvaTor.AppointmentForm)(Sub(f) TaskTabsTests.SaveAppointmentAs(f, "Viewing at Elm St"), AddressOf objCalendar.NewAppointment)
        Finally
            objCalendar.CloseTab()
        End Try

        Dim objStored As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objStored)
        Assert.Equal({"Call Mrs Novak", "Viewing at Elm St"}, objStored.Appointments.Cast(Of Janus.Windows.Schedule.ScheduleAppointment)().Select(Function(a) a.Text).OrderBy(Function(s) s).ToArray())
    End Sub

End Class
