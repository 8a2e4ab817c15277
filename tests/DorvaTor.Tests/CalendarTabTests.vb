Imports System.IO
Imports System.Linq
Imports System.Reflection
Imports System.Windows.Forms
Imports Janus.Windows.Schedule

'The calendar tab (tabSchedule), the appointment window it opens (AppointmentForm) and the calendar
'toolbar (toolbarSchedule), on the main window's Culture and a fresh copy of the database.
<Collection("User folder")>
Public Class CalendarTabTests

    Private Const Members As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
    Private ReadOnly mstrConn As String = BaseDialogTests.MainWindowDatabase()
    Private ReadOnly mobjCulture As New DorvaTor.Culture() With {.DatabaseConnString = mstrConn}

    'A control or component of a form's designer.
    Private Shared Function Part(Of T)(ByVal owner As Object, ByVal name As String) As T
        Return CType(owner.GetType().GetProperty(name, Members).GetValue(owner), T)
    End Function

    Private Shared Function Appointment(ByVal start As Date, ByVal text As String, ByVal clientID As String, ByVal taskID As String) As ScheduleAppointment
        Dim objApp As New ScheduleAppointment(start, start.AddHours(1), text) With {.Key = taskID, .Description = text & " notes"}
        objApp.SetValue("ClientID", clientID)
        objApp.SetValue("TaskID", taskID)
        Return objApp
    End Function

    'Two of today's appointments saved to SCHEDULE by ScheduleHelper, as the imports and RealRemind save them.
    Private Shared Sub SaveTwoAppointments()
        Dim objStore As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.RefreshCustomFields(objStore)
        objStore.Appointments.Add(Appointment(Today.AddHours(9), "Viewing at Elm St", "c1", "t1"))
        objStore.Appointments.Add(Appointment(Today.AddHours(14), "Call the bank", "c2", "t2"))
        GetType(DorvaTor.ScheduleHelper).GetMethod("SaveSchedule", BindingFlags.Static Or BindingFlags.NonPublic).Invoke(Nothing, {objStore})
    End Sub

    <Fact>
    Public Sub SavedScheduleShowsItsTwoAppointmentsWithTheirClientAndTask()
        SaveTwoAppointments()
        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            Dim objSchedule As Janus.Windows.Schedule.Schedule = Part(Of Janus.Windows.Schedule.Schedule)(objTab, "Schedule")
            Assert.Equal(Today, objSchedule.Date)
            Dim objShown As ScheduleAppointment() = objSchedule.GetAppointmentsFromRange(New DateRange(Today, Today.AddDays(1)))
            Assert.Equal({"Viewing at Elm St c1 t1", "Call the bank c2 t2"}, objShown.Select(Function(a) a.Text & " " & a.GetValue("ClientID") & " " & a.GetValue("TaskID")).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub UnreadableCalendarIsNotOverwrittenAndAScheduleWithNoCalendarDoesNotBlockTheSavedOne()
        SaveTwoAppointments()
        Dim strXML As String = DorvaTor.Culture.GetTextField("SCHEDULE", "ScheduleDataXML", "ID IS NOT NULL", mstrConn)
        Dim strCut As String = strXML.Remove(strXML.Length \ 2)
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        objData.blnExecuteSQL("UPDATE SCHEDULE SET ScheduleDataXML = """ & strCut & """")
        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            objTab.SaveTab()
        End Using
        Assert.Equal(strCut, DorvaTor.Culture.GetTextField("SCHEDULE", "ScheduleDataXML", "ID IS NOT NULL", mstrConn))

        'A schedule added in Manage Schedules holds no XML, and is read before the saved one.
        objData.blnExecuteSQL("INSERT INTO SCHEDULE (ID, ScheduleDataXML) VALUES (""s2"", """ & strXML & """)")
        objData.blnExecuteSQL("UPDATE SCHEDULE SET ScheduleDataXML = NULL WHERE ID <> ""s2""")
        objData.Close()
        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            Assert.Equal({"Viewing at Elm St", "Call the bank"}, Part(Of Janus.Windows.Schedule.Schedule)(objTab, "Schedule").Appointments.Cast(Of ScheduleAppointment)().Select(Function(a) a.Text).ToArray())
        End Using
    End Sub

    <Fact>
    Public Sub ExportWritesBothAppointmentsAsVCalendarEvents()
        SaveTwoAppointments()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "calendar-" & Guid.NewGuid.ToString("N") & ".vcs")
        Using objTab As New DorvaTor.tabSchedule(mobjCulture), objTimer As New Timer With {.Interval = 100}
            'The user types the file name into the save dialog and presses Save.
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Text = "Export Calendar To Outlook").ToList()
                                              objTimer.Stop()
                                              objForm.Controls.OfType(Of ComboBox)().First(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = strFile
                                              objForm.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
                                          Next
                                      End Sub
            objTimer.Start()
            Part(Of ToolStripMenuItem)(objTab, "toolExportToOutlook").PerformClick()
        End Using

        Dim strText As String = File.ReadAllText(strFile)
        File.Delete(strFile)
        Dim strStart As String = Today.AddHours(14).ToUniversalTime().ToString("yyyyMMdd\THHmmss\Z")
        Assert.StartsWith("BEGIN:VCALENDAR" & vbCrLf & "PRODID:-//DorvaTor//Calendar//EN" & vbCrLf & "VERSION:1.0" & vbCrLf & "BEGIN:VEVENT" & vbCrLf & "UID:t1" & vbCrLf, strText)
        Assert.Contains("BEGIN:VEVENT" & vbCrLf & "UID:t2" & vbCrLf & "DTSTART:" & strStart & vbCrLf & "DTEND:" & Today.AddHours(15).ToUniversalTime().ToString("yyyyMMdd\THHmmss\Z") & vbCrLf &
                        "SUMMARY;ENCODING=QUOTED-PRINTABLE:Call the bank" & vbCrLf & "DESCRIPTION;ENCODING=QUOTED-PRINTABLE:Call the bank notes" & vbCrLf & "END:VEVENT" & vbCrLf & "END:VCALENDAR" & vbCrLf, strText)
        Assert.Equal(2, strText.Split({"BEGIN:VEVENT"}, StringSplitOptions.None).Length - 1)
    End Sub

    'New Appointment on the tab: the user fills in the appointment window and presses Save and Close.
    Private Shared Sub EnterNewAppointment(ByVal objTab As DorvaTor.tabSchedule, ByVal fill As Action(Of DorvaTor.AppointmentForm))
        Using objTimer As New Timer With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As DorvaTor.AppointmentForm In Application.OpenForms.OfType(Of DorvaTor.AppointmentForm)().ToList()
                                              objTimer.Stop()
                                              fill(objForm)
                                              Dim objBar As ToolBar = Part(Of ToolBar)(objForm, "toolBar1")
                                              Dim objSave As ToolBarButton = objBar.Buttons.Cast(Of ToolBarButton)().First(Function(b) b.Text = "Save and Close")
                                              GetType(ToolBar).GetMethod("OnButtonClick", Members).Invoke(objBar, {New ToolBarButtonClickEventArgs(objSave)})
                                          Next
                                      End Sub
            objTimer.Start()
            objTab.NewAppointment()
        End Using
    End Sub

    'Add to Outlook puts the appointment into Outlook's calendar under its client's name, and turns
    'Outlook's guard prompts back on afterwards.
    <Fact>
    Public Sub AppointmentAddedToOutlookCarriesItsClientsName()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "calendar-outlook-" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", strFolder)
        Try
            Dim objData As New DorvaTor.DataAccess(mstrConn)
            objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName, ActiveFlag) VALUES (""c9"", ""Ann"", ""Lee"", True)")
            objData.Close()
            Using objTab As New DorvaTor.tabSchedule(mobjCulture)
                EnterNewAppointment(objTab, Sub(objForm)
                                                Part(Of TextBox)(objForm, "txtSubject").Text = "Viewing"
                                                Part(Of ComboBox)(objForm, "cboClient").SelectedItem = "Lee, Ann"
                                                Part(Of CheckBox)(objForm, "chkAddToOutlook").Checked = True
                                            End Sub)
            End Using

            Assert.Contains("<Subject>(Lee, Ann) Viewing</Subject>", File.ReadAllText(Directory.GetFiles(Path.Combine(strFolder, "Outlook", "Personal Folders", "Calendar")).Single()))
            Dim objApplication As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Application", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
            Assert.False(objApplication.mSecurityManager.DisableOOMWarnings)
        Finally
            Environment.SetEnvironmentVariable("OFFICE_STANDIN_DIR", Nothing)
            If Directory.Exists(strFolder) Then Directory.Delete(strFolder, True)
        End Try
    End Sub

    <Fact>
    Public Sub NewAllDayAppointmentHidesTheTimesAndIsSavedAtMidnightOfItsDay()
        Dim blnTimesShown As Boolean = True
        Dim strCaption As String = ""
        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            EnterNewAppointment(objTab, Sub(objForm)
                                            Part(Of TextBox)(objForm, "txtSubject").Text = "Open house"
                                            Part(Of CheckBox)(objForm, "chkAllDayEvent").Checked = True
                                            blnTimesShown = Part(Of Control)(objForm, "jsccStartTime").Visible Or Part(Of Control)(objForm, "jsccEndTime").Visible
                                            strCaption = objForm.Text
                                        End Sub)
        End Using

        Assert.False(blnTimesShown)
        Assert.Equal("Open house - Event", strCaption)
        Dim objStored As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objStored)
        Dim objApp As ScheduleAppointment = Assert.Single(objStored.Appointments)
        Assert.True(objApp.AllDayEvent)
        Assert.Equal({Today, Today}, {objApp.StartTime, objApp.EndTime})
    End Sub

    <Fact>
    Public Sub NewAppointmentSavesItsTaskAndReminderAndDraggingItMovesBoth()
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        objData.blnExecuteSQL("INSERT INTO CUSTOMER (ID, FirstName, LastName) VALUES (""c1"", ""Ann"", ""Lee"")")
        objData.Close()
        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            EnterNewAppointment(objTab, Sub(objForm)
                                            Part(Of TextBox)(objForm, "txtSubject").Text = "Viewing"
                                            Part(Of ComboBox)(objForm, "cboClient").SelectedItem = "Lee, Ann"
                                            Part(Of CheckBox)(objForm, "chkCreateTask").Checked = True
                                            Part(Of CheckBox)(objForm, "chkReminder").Checked = True
                                        End Sub)
            Dim objSchedule As Janus.Windows.Schedule.Schedule = Part(Of Janus.Windows.Schedule.Schedule)(objTab, "Schedule")
            Dim objApp As ScheduleAppointment = Assert.Single(objSchedule.Appointments)
            Dim strTask As String = "ID = """ & objApp.GetValue("TaskID") & """ AND ClientID = ""c1"" AND Name = ""Viewing"""
            Dim strReminder As String = "ID = """ & objApp.GetValue("ReminderID") & """ AND TaskID = """ & objApp.GetValue("TaskID") & """"
            Assert.Equal("(Lee, Ann) ", objApp.Prefix)
            Assert.Equal(objApp.StartTime, CDate(DorvaTor.Culture.GetTextField("TASK", "DueDate", strTask, mstrConn)))
            Assert.Equal(objApp.StartTime.AddMinutes(-15), CDate(DorvaTor.Culture.GetTextField("REMINDER", "DisplayDate", strReminder, mstrConn)))

            'The user drags the appointment two hours later on the calendar.
            Dim x As Integer = objSchedule.Width \ 2
            Dim yFrom As Integer = Enumerable.Range(0, objSchedule.Height).First(Function(y) objSchedule.GetAppointmentAt(x, y) Is objApp)
            Dim yTo As Integer = Enumerable.Range(yFrom, objSchedule.Height).First(Function(y) objSchedule.GetTimeAt(x, y) = objSchedule.GetTimeAt(x, yFrom).Add(TimeSpan.FromHours(2)))
            Dim objStart As Date = objApp.StartTime.AddHours(2)
            For Each objStep In {New With {.Name = "OnMouseDown", .Y = yFrom}, New With {.Name = "OnMouseMove", .Y = yTo}, New With {.Name = "OnMouseUp", .Y = yTo}}
                GetType(Control).GetMethod(objStep.Name, Members).Invoke(objSchedule, {New MouseEventArgs(MouseButtons.Left, 1, x, objStep.Y, 0)})
            Next
            Assert.Equal(objStart, objApp.StartTime)
            Assert.Equal(objStart, CDate(DorvaTor.Culture.GetTextField("TASK", "DueDate", strTask, mstrConn)))
            Assert.Equal(objStart.AddMinutes(-15), CDate(DorvaTor.Culture.GetTextField("REMINDER", "DisplayDate", strReminder, mstrConn)))
        End Using
    End Sub

    <Fact>
    Public Sub DeletingAnAppointmentDeletesItsTaskAndReminderOnly()
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        For Each strID As String In {"1", "2"}
            objData.blnExecuteSQL("INSERT INTO TASK (ID, Name) VALUES (""t" & strID & """, ""Task " & strID & """)")
            objData.blnExecuteSQL("INSERT INTO REMINDER (ID, Title, TaskID) VALUES (""r" & strID & """, ""Reminder " & strID & """, ""t" & strID & """)")
        Next
        objData.Close()
        SaveTwoAppointments()

        Using objTab As New DorvaTor.tabSchedule(mobjCulture)
            Dim objSchedule As Janus.Windows.Schedule.Schedule = Part(Of Janus.Windows.Schedule.Schedule)(objTab, "Schedule")
            objSchedule.CurrentAppointment = objSchedule.Appointments("t1")
            Part(Of MenuItem)(objTab, "ctmDeleteAppointment").PerformClick()
        End Using

        Assert.Equal(0, DorvaTor.Culture.GetRecordCount("TASK", "ID = ""t1""", mstrConn))
        Assert.Equal(0, DorvaTor.Culture.GetRecordCount("REMINDER", "ID = ""r1""", mstrConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("TASK", "ID = ""t2""", mstrConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("REMINDER", "ID = ""r2""", mstrConn))
        Dim objStored As New Janus.Windows.Schedule.Schedule
        DorvaTor.ScheduleHelper.GetAppointments(objStored)
        Assert.Equal("t2", Assert.Single(objStored.Appointments).GetValue("TaskID"))
    End Sub

    'Manage Schedules... on the tab: the user fills in the schedule window and presses OK. Returns its title.
    Private Function DefineSchedule(ByVal fill As Action(Of DorvaTor.frmSchedule)) As String
        Dim strTitle As String = ""
        Using objTab As New DorvaTor.tabSchedule(mobjCulture), objTimer As New Timer With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each objForm As DorvaTor.frmSchedule In Application.OpenForms.OfType(Of DorvaTor.frmSchedule)().ToList()
                                              objTimer.Stop()
                                              strTitle = objForm.Text
                                              fill(objForm)
                                              Part(Of Button)(objForm, "OK_Button").PerformClick()
                                          Next
                                      End Sub
            objTimer.Start()
            Part(Of ToolStripButton)(objTab, "toolManageSchedules").PerformClick()
        End Using
        Return strTitle
    End Function

    <Fact>
    Public Sub ManageSchedulesDefinesANewDefaultScheduleAndClearsTheOldDefault()
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        objData.blnExecuteSQL("INSERT INTO SCHEDULE (ID, Descr, IsDefault) VALUES (""s1"", ""Old"", True)")
        objData.Close()

        'With no employees on the project, the schedule gets a name of its own.
        Assert.Equal("Add New Schedule", DefineSchedule(Sub(objForm)
                                                            Part(Of TextBox)(objForm, "txtCustomName").Text = "Office"
                                                            Part(Of DateTimePicker)(objForm, "dtmStartTime").Value = Today.AddHours(9)
                                                            Part(Of DateTimePicker)(objForm, "dtmEndTime").Value = Today.AddHours(17.5)
                                                            Part(Of CheckBox)(objForm, "chkIsDefault").Checked = True
                                                        End Sub))

        Dim strNew As String = "Descr = ""Office"" AND IsDefault = True AND IsEmployeeBased = False"
        Assert.Equal(Today.AddHours(9), CDate(DorvaTor.Culture.GetTextField("SCHEDULE", "WorkDayStartTime", strNew, mstrConn)))
        Assert.Equal(Today.AddHours(17.5), CDate(DorvaTor.Culture.GetTextField("SCHEDULE", "WorkDayEndTime", strNew, mstrConn)))
        Assert.Equal(0, DorvaTor.Culture.GetRecordCount("SCHEDULE", "ID = ""s1"" AND IsDefault = True", mstrConn))
    End Sub

    <Fact>
    Public Sub EmployeeScheduleSavesTheIDOfTheEmployeeChosenByName()
        Dim objData As New DorvaTor.DataAccess(mstrConn)
        objData.blnExecuteSQL("INSERT INTO EMPLOYEES_ON_PROJECT (ID, FullName) VALUES (""e1"", ""Zoe Park""), (""e2"", ""Adam Hill"")")
        objData.Close()

        DefineSchedule(Sub(objForm) Part(Of ComboBox)(objForm, "cboEmployees").SelectedItem = "Zoe Park")

        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("SCHEDULE", "EmployeeID = ""e1"" AND Descr = """" AND IsEmployeeBased = True AND IsDefault = False", mstrConn))
        Assert.Equal(1, DorvaTor.Culture.GetRecordCount("SCHEDULE", "ID IS NOT NULL", mstrConn))
    End Sub

    'Cancel closes the modal dialog whatever its fields hold, as on Windows, though the empty name fails its check.
    <Fact>
    Public Sub AddNewScheduleWithTheNameEmptyClosesOnCancel()
        Dim intTicks As Integer = 0
        Using objForm As New DorvaTor.frmSchedule(DorvaTor.Enumerations.DialogMode.NewRecord), objTimer As New Timer With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          intTicks += 1
                                          If intTicks = 1 Then Part(Of Button)(objForm, "Cancel_Button").PerformClick()
                                          If intTicks = 10 Then
                                              'Still open: a name lets it close, so the test ends.
                                              objTimer.Stop()
                                              Part(Of TextBox)(objForm, "txtCustomName").Text = "Left open"
                                              objForm.Close()
                                          End If
                                      End Sub
            objTimer.Start()
            Assert.Equal(DialogResult.Cancel, objForm.ShowDialog())
            objTimer.Stop()
        End Using
        Assert.True(intTicks < 10, "The dialog stayed open after Cancel")
        Assert.Equal(0, DorvaTor.Culture.GetRecordCount("SCHEDULE", "ID IS NOT NULL", mstrConn))
    End Sub

    <Fact>
    Public Sub ToolbarPreviousAndNextMoveTheCalendarTabsDate()
        Dim objForms As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        Dim objMain As DorvaTor.frmMain = objForms.GetType().GetProperty("frmMain").GetValue(objForms)
        Dim objPanel As ToolStripPanel = Part(Of ToolStripContainer)(objMain, "mainToolbar").TopToolStripPanel
        Using objTab As New DorvaTor.tabSchedule(mobjCulture), objToolbar As New DorvaTor.toolbarSchedule()
            Dim objStrip As ToolStrip = Part(Of ToolStrip)(objToolbar, "toolbarObject")
            Dim objSchedule As Janus.Windows.Schedule.Schedule = Part(Of Janus.Windows.Schedule.Schedule)(objTab, "Schedule")
            'The Calendar tab is the current one, and the toolbar is docked at the top of the main window.
            objMain.CurrentTab = objTab
            objPanel.Controls.Add(objStrip)
            Try
                'Its window is made as the main window's is: that is when the toolbar finds the main window.
                Assert.NotEqual(IntPtr.Zero, objStrip.Handle)
                Part(Of ToolStripButton)(objToolbar, "toolWeekView").PerformClick()
                Assert.Equal(ScheduleView.Week, objSchedule.View)
                Part(Of ToolStripButton)(objToolbar, "toolPrev").PerformClick()
                Assert.Equal(Today.AddDays(-7), objSchedule.Date)
                Part(Of ToolStripButton)(objToolbar, "toolDayView").PerformClick()
                Part(Of ToolStripButton)(objToolbar, "toolNext").PerformClick()
                Part(Of ToolStripButton)(objToolbar, "toolNext").PerformClick()
                Assert.Equal(Today.AddDays(-5), objSchedule.Date)
            Finally
                objPanel.Controls.Remove(objStrip)
                objMain.CurrentTab = Nothing
            End Try
        End Using
    End Sub

End Class
