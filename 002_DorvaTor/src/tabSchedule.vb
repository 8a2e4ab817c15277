''' <summary>
''' Hosts a Janus Schedule control as a tab page, loads its appointments from the SCHEDULE table and
''' writes the whole calendar back as one XML string after each edit. The constructor applies the
''' culture's toolbar view and work hours, loads the stored rows, jumps to today and sets the
''' done-loading flag last. Save updates the SCHEDULE table with the serialized XML, or inserts a
''' row under a fresh GUID when ScheduleHelper reports no schedule exists, and does nothing while
''' the last load has failed. Edits and removals of an appointment that carries a TaskID also update
''' or delete the linked Task and Reminder records and refresh their tabs.
''' </summary>
Public Class tabSchedule
    Inherits tabTabBase

    ''' <summary>
    ''' Culture passed to the constructor; it supplies the connection string, the work hours and the
    ''' default view.
    ''' </summary>
    Private mobjCulture As Culture
    Private mstrConnString As String
    Private Const TABSAVEMESSAGE As String = "Calendar Saved"
    Private Const TABERRORMESSAGE As String = "Error: "
    Private Const TABCALENDARLOADED As String = "Calendar updated from Web"
    ''' <summary>
    ''' Set to True only as the last step of the constructor, after appointments are loaded and the
    ''' date is set.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
    Private mobjIDs() As String
    Private mintDefaultIndex As Integer = -1
    Public mobjDict As Dictionary(Of String, SharedCalendar)
    Public mblnCalendarIsShared As Boolean = False
    ''' <summary>
    ''' Set by ShowAppointments when the reader is Nothing or loading throws, and checked first in
    ''' Save, so a calendar that did not load is not written over the stored XML.
    ''' </summary>
    Private mblnLoadFailed As Boolean = False

    ''' <summary>
    ''' Gives the base class the Janus tab page that holds this schedule.
    ''' </summary>
    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return Me.tabMain
        End Get
    End Property

    Public Sub New(ByRef argCulture As Culture)

        ' This call is required by the designer.
        InitializeComponent()

        ' With in-place adding disabled, new appointments are created through the AppointmentForm
        ' dialog opened by the double-click, toolbar and context-menu handlers.
        Me.Schedule.AddNewMode = Janus.Windows.Schedule.AddNewMode.Disabled
        Me.tabMain.ContextMenuStrip = tabRightClick
        ' Add any initialization after the InitializeComponent() call.
        mobjCulture = argCulture
        mstrConnString = argCulture.DatabaseConnString
        ' The view is set before the appointments load, so the first display already uses the
        ' culture's default view.
        SetupToolbar(mobjCulture)
        InitializeScheduleSettings()
        ShowAppointments()
        ScheduleHelper.RefreshCustomFields(Me.Schedule)
        GoToToday()
        m_blnDoneLoading = True
    End Sub

    Public Sub GoToPreviousDate()
        Me.Schedule.MovePrevious()
    End Sub

    Public Sub GoToNextDate()
        Me.Schedule.MoveNext()
    End Sub

    Public Sub GoToToday()
        ' Today.Date has no time part, so the schedule shows the current day from midnight.
        Me.Schedule.Date = Today.Date
    End Sub

    ''' <summary>
    ''' Runs from the constructor and from RefreshMe, so changed culture work hours take effect on
    ''' the next refresh.
    ''' </summary>
    Private Sub InitializeScheduleSettings()

        Me.Schedule.WorkStartTime = mobjCulture.ScheduleStartTime
        Me.Schedule.WorkEndTime = mobjCulture.ScheduleEndTime

    End Sub

    ''' <summary>
    ''' Saves the calendar XML first, then, when the appointment has a non-empty TaskID custom
    ''' field, copies its text, description and start time to the linked task and reminder.
    ''' </summary>
    Private Sub ProjectSchedule_AppointmentChanged(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentChangeEventArgs) Handles Schedule.AppointmentChanged
        Save()
        If Not IsDBNull(e.Appointment.GetValue("TaskID")) And Not e.Appointment.GetValue("TaskID") Is Nothing Then
            If Not e.Appointment.GetValue("TaskID").ToString = "" Then
                Dim objTask As New Task(DorvaTor.frmMain.objCulture)
                ' Embedded double quotes are doubled to keep the text inside its quoted literal,
                ' e.g. He said "hi" becomes He said ""hi"". The task's DueDate becomes the
                ' appointment start.
                Dim strDD As String = "SET Name = """ & Replace(e.Appointment.Text, """", """""") & """, Description = """ & Replace(e.Appointment.Description, """", """""") & """, DueDate = CDATE(""" & e.Appointment.StartTime & """), LastUpdatedDate = CDATE(""" & Now.ToString & """), LastUpdatedUser = ""USERNAME"" WHERE ID = """ & DoubleQuotes(e.Appointment.GetValue("TaskID")) & """"
                objTask.ReSave(strDD)
                objTask = Nothing

                ScheduleHelper.RefreshTasksTabs()
                Dim objReminder As New Reminder(DorvaTor.frmMain.objCulture)
                ' The reminder row is found through the ReminderID field, not TaskID. Its
                ' DisplayDate is the start minus the snooze level, e.g. a 10:00 start with a
                ' 15-minute level gives 09:45.
                strDD = "SET Title = """ & Replace(e.Appointment.Text, """", """""") & """, Description = """ & Replace(e.Appointment.Description, """", """""") & """, DisplayDate = CDATE(""" & e.Appointment.StartTime.Subtract(Reminder.GetSnoozeLevel(e.Appointment.GetValue("ReminderSnooze"))) & """) WHERE ID = """ & DoubleQuotes(e.Appointment.GetValue("ReminderID")) & """"
                objReminder.ReSave(strDD)
                objReminder = Nothing
                ScheduleHelper.RefreshRemindersTabs()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Convert.ToString turns Nothing or DBNull into an empty string before each quote is doubled,
    ''' e.g. ab"c becomes ab""c.
    ''' </summary>
    Private Shared Function DoubleQuotes(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), """", """""")
    End Function

    ''' <summary>
    ''' Returns zero for text that TimeSpan cannot parse, e.g. "01:30" gives 1 hour 30 minutes and
    ''' "abc" gives TimeSpan.Zero.
    ''' </summary>
    Private Function GetTimeSpan(ByVal TimeString As String) As TimeSpan

        Dim objTimeSpan As TimeSpan
        If TimeSpan.TryParse(TimeString, objTimeSpan) Then Return objTimeSpan
        Return TimeSpan.Zero

    End Function

    ''' <summary>
    ''' Opens a new appointment at the clicked slot's date plus time, one interval long, e.g. a
    ''' 15-minute interval clicked at 9:00 gives 9:00 to 9:15.
    ''' </summary>
    Private Sub ProjectSchedule_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Schedule.DoubleClick
        Dim objDate As DateTime = Schedule.GetDateAt()
        Dim objTime As TimeSpan = Schedule.GetTimeAt()
        Dim objInc As Integer = Me.Schedule.MinuteInterval
        Dim objTSpan As New TimeSpan(0, objInc, 0)
        CreateNewAppointment(objDate.Add(objTime), objTSpan, Nothing, True)
        ' Save runs once CreateNewAppointment returns, so whatever the dialog added is written
        ' out.
        Save()
    End Sub

    Private Sub ProjectSchedule_AppointmentDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles Schedule.AppointmentDoubleClick
        Dim app As Janus.Windows.Schedule.ScheduleAppointment = e.Appointment
        ' A recurring appointment asks whether to edit this one occurrence or the series;
        ' cancelling leaves the method before any dialog or save.
        If app.IsRecurring Then
            '   See if the user wants to edit this instance or the whole series
            Dim objDlg As New RecurrenceOptionDialog
            objDlg.ShowRecurrenceOptionDialog(app.Text, False)
            If objDlg.DialogResult <> DialogResult.OK Then Return
            ' Switching to the master appointment makes the dialog edit the whole series.
            If objDlg.ApplyToTheSeries Then app = app.MasterAppointment
        End If
        CreateNewAppointment(app.StartTime, app.Duration, app, False)
        Save()
    End Sub

    ''' <summary>
    ''' Uses the selected day range as start and length, e.g. a selection from 9:00 to 10:30 gives a
    ''' 90-minute appointment.
    ''' </summary>
    Public Sub NewAppointment()
        Dim objStartTime As DateTime = Me.Schedule.SelectedDays.Start
        Dim objDuration As TimeSpan = Me.Schedule.SelectedDays.End.Subtract(objStartTime)
        CreateNewAppointment(objStartTime, objDuration, Nothing, True)
        Save()
    End Sub

    ''' <summary>
    ''' IsNew tells the form whether to add a new appointment or edit the one passed in. The wait
    ''' cursor is shown only while the form is set up.
    ''' </summary>
    Private Sub CreateNewAppointment(ByVal appDate As DateTime, ByVal duration As TimeSpan, ByVal appointment As Janus.Windows.Schedule.ScheduleAppointment, ByVal IsNew As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Dim appDlg As New AppointmentForm
        appDlg.CreateAppointmentForm(Me.Schedule, appDate, duration, appointment, IsNew, False, False, False)
        Me.Cursor = Cursors.Default
    End Sub

    Public Overrides Sub SaveTab()
        Save()
    End Sub

    Public Overrides Sub RefreshMe()
        InitializeScheduleSettings()
        ShowAppointments()
    End Sub

    ''' <summary>
    ''' The XML goes through RemoveDblQuotes before it is placed in a double-quoted SQL literal, and
    ''' ShowAppointments applies AddDblQuotes on read, so the two must stay a matched pair.
    ''' </summary>
    Private Sub Save()

        If mblnLoadFailed Then Exit Sub
        Dim objData As New DataAccess(mstrConnString)
        Dim strSQL As String

        If ScheduleHelper.ScheduleExists Then
            'UPDATE THE RECORD
            Try
                ' The UPDATE has no WHERE clause, so every SCHEDULE row receives the same XML.
                strSQL = "UPDATE SCHEDULE SET SCHEDULE.ScheduleDataXML = """ & ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(Me.Schedule)) & """;"
                objData.blnExecuteSQL(strSQL, False)
                statusText.Visible = True
                statusText.Text = TABSAVEMESSAGE
            Catch ex As Exception
                MessageBox.Show("An error occurred while saving the Calendar data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                statusText.Visible = True
                statusText.Text = "Error: Could not save Calendar data"
            Finally
                ' The connection is closed whether the statement succeeded or raised an error.
                objData.Close()
                objData = Nothing
            End Try
        Else
            'INSERT THE RECORD
            Try
                ' Runs only when ScheduleHelper.ScheduleExists is False; the new row gets a fresh
                ' GUID as its ID.
                strSQL = "INSERT INTO SCHEDULE (ID, ScheduleDataXML) VALUES (""" & Guid.NewGuid.ToString & """, """ & ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(Me.Schedule)) & """);"
                objData.blnExecuteSQL(strSQL, False)
                statusText.Visible = True
                statusText.Text = TABSAVEMESSAGE
            Catch ex As Exception
                MessageBox.Show("An error occurred while saving the Calendar data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                statusText.Visible = True
                statusText.Text = "Error: Could not save Calendar data"
            Finally
                objData.Close()
                objData = Nothing
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Clears the status text and the failure flag, then DoEvents lets the tab repaint before the
    ''' blocking database read.
    ''' </summary>
    Private Sub ShowAppointments()

        statusText.Text = ""
        mblnLoadFailed = False
        Application.DoEvents()

        Dim objData As New DataAccess(mstrConnString)
        Dim objReader As System.Data.OleDb.OleDbDataReader

        Try
            objReader = objData.blnExecuteSQL("SELECT ScheduleDataXML FROM SCHEDULE;", False)
            ' A missing reader counts as a failed load, which keeps Save from running until a
            ' later load succeeds.
            If objReader Is Nothing Then
                mblnLoadFailed = True
                Exit Sub
            End If
            ' Every SCHEDULE row is passed to LoadAppointments in turn. A schedule added in Manage
            ' Schedules holds no XML until the calendar is next saved.
            While objReader.Read
                Me.Cursor = Cursors.WaitCursor
                ' Null or empty XML, read through DBNz, is skipped. Otherwise AddDblQuotes
                ' reverses the RemoveDblQuotes applied in Save before the text is streamed into
                ' the control.
                If DataAccess.DBNz(objReader("ScheduleDataXML")) <> "" Then Me.Schedule.LoadAppointments(ScheduleHelper.GetXMLStream(ScheduleHelper.AddDblQuotes(DataAccess.DBNz(objReader("ScheduleDataXML")))))
                Me.Cursor = Cursors.Default
            End While
        Catch ex As Exception
            ' Any error while reading also blocks Save and resets the cursor, which the loop may
            ' have left as a wait cursor.
            mblnLoadFailed = True
            Me.Cursor = Cursors.Default
            statusText.Visible = True
            statusText.Text = "Error: Could not load Calendar data"
        Finally
            objData.Close()
            objData = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Performs the same steps as NewAppointment, so a change to one should be copied to the other.
    ''' </summary>
    Private Sub ctmNewApp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmNewApp.Click
        Dim objStartTime As DateTime = Me.Schedule.SelectedDays.Start
        Dim objDuration As TimeSpan = Me.Schedule.SelectedDays.End.Subtract(objStartTime)
        CreateNewAppointment(objStartTime, objDuration, Nothing, True)
        Save()
    End Sub

    Private Sub ctmDeleteAppointment_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctmDeleteAppointment.Click
        ' Does nothing when no appointment is current. The right-click handler below sets the
        ' current appointment before this menu opens.
        If Me.Schedule.CurrentAppointment Is Nothing Then Exit Sub
        Me.Schedule.Appointments.Remove(Me.Schedule.CurrentAppointment)
        Save()
    End Sub

    ''' <summary>
    ''' A right-click picks the menu by hit test and moves the selection to the clicked spot, so the
    ''' menu items act on what is under the pointer.
    ''' </summary>
    Private Sub ProjectSchedule_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Schedule.MouseDown
        '  preset the ContextMenu.
        If e.Button = MouseButtons.Right Then
            If Me.Schedule.HitTest(e.X, e.Y) = Janus.Windows.Schedule.HitTest.TimeNavigator Then
                Me.Schedule.ContextMenu = Me.ctmTimeNavigator
            Else
                Me.Schedule.ContextMenu = Me.ctmSchedule
                ' Clearing the selection first means only the clicked appointment or slot is
                ' targeted.
                Me.Schedule.SelectedAppointments.Clear()

                ' Get the appointment under the mouse and update the context.
                ' menu accordingly.
                Dim sched As Janus.Windows.Schedule.Schedule = CType(sender, Janus.Windows.Schedule.Schedule)
                Dim app As Janus.Windows.Schedule.ScheduleAppointment = sched.GetAppointmentAt(e.X, e.Y)
                If Not app Is Nothing Then
                    sched.SelectedAppointments.Clear()
                    sched.CurrentAppointment = app
                Else
                    Dim dt As DateTime = Me.Schedule.GetDateAt(e.X, e.Y)
                    Dim ts As TimeSpan = Me.Schedule.GetTimeAt(e.X, e.Y)
                    dt = dt.Add(ts)
                    ' Always a fixed 15-minute range whatever the interval, e.g. a right-click on
                    ' 14:30 selects 14:30 to 14:45.
                    Dim rng As New Janus.Windows.Schedule.DateRange(dt, dt.AddMinutes(15))
                    Me.Schedule.SelectedDays = rng
                End If
            End If
        End If


    End Sub

    ''' <summary>
    ''' Date and Today share this handler but leave the interval check marks as they are.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fiveminutes.Click, fifteenminutes.Click, tenminutes.Click, sixminutes.Click, thirtyminutes.Click, sixtyminutes.Click, ctmDate.Click, ctmToday.Click
        ' The interval items behave as one exclusive group: all are unchecked and the clicked one
        ' is checked below. The date and today items skip this step.
        If sender IsNot ctmDate AndAlso sender IsNot ctmToday Then
            sixtyminutes.Checked = False
            thirtyminutes.Checked = False
            fifteenminutes.Checked = False
            tenminutes.Checked = False
            sixminutes.Checked = False
            fiveminutes.Checked = False
        End If

        If sender Is sixtyminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.SixtyMinutes
            sixtyminutes.Checked = True
        ElseIf sender Is thirtyminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.ThirtyMinutes
            thirtyminutes.Checked = True
        ElseIf sender Is fifteenminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.FifteenMinutes
            fifteenminutes.Checked = True
        ElseIf sender Is tenminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.TenMinutes
            tenminutes.Checked = True

        ElseIf sender Is sixminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.SixMinutes
            sixminutes.Checked = True
        ElseIf sender Is fiveminutes Then
            Me.Schedule.Interval = Janus.Windows.Schedule.Interval.FiveMinutes
            fiveminutes.Checked = True
        ElseIf sender Is ctmDate Then
            ' Opens the DateNavigator dialog for this schedule.
            Dim dln As New DateNavigator
            dln.ShowDateNavigatorForm(Me.Schedule)
        ElseIf sender Is ctmToday Then
            Me.Schedule.Date = Date.Today
        End If
    End Sub

    ''' <summary>
    ''' Tells the base class this tab has no card view; CardView and DefaultView below do nothing
    ''' here.
    ''' </summary>
    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()

    End Sub

    Public Overrides Sub DefaultView()

    End Sub

#Region "Toolbar items"

    Private Sub toolNewAppointment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNewAppointment.Click
        NewAppointment()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click
        PrintSchedule()
    End Sub

    Private Sub toolPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrev.Click
        GoToPreviousDate()
    End Sub

    Private Sub toolNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNext.Click
        GoToNextDate()
    End Sub

    Private Sub toolManageSchedules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolManageSchedules.Click
        Dim objDlg As New frmSchedule(Enumerations.DialogMode.NewRecord)
        objDlg.ShowDialog()
    End Sub

    ''' <summary>
    ''' The four view buttons act as an exclusive group: each handler checks its own button and
    ''' clears the other three.
    ''' </summary>
    Private Sub toolWorkWeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolWorkWeekView.Click
        Me.Schedule.View = Janus.Windows.Schedule.ScheduleView.WorkWeek
        toolWorkWeekView.Checked = True
        toolWeekView.Checked = False
        toolDayView.Checked = False
        toolMonthView.Checked = False
    End Sub


    Private Sub toolDayView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolDayView.Click
        Me.Schedule.View = Janus.Windows.Schedule.ScheduleView.Day
        toolDayView.Checked = True
        toolWeekView.Checked = False
        toolWorkWeekView.Checked = False
        toolMonthView.Checked = False
    End Sub

    Private Sub toolWeekView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolWeekView.Click
        Me.Schedule.View = Janus.Windows.Schedule.ScheduleView.Week
        toolWeekView.Checked = True
        toolDayView.Checked = False
        toolWorkWeekView.Checked = False
        toolMonthView.Checked = False
        ' Only the week view changes these clock settings, and no other view handler resets them,
        ' so they stay in force after switching views.
        Me.Schedule.ShowTimeAsClocks = False
        Me.Schedule.ClockStyle = Janus.Windows.Schedule.ClockStyle.Border
    End Sub

    Private Sub toolMonthView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolMonthView.Click
        Me.Schedule.View = Janus.Windows.Schedule.ScheduleView.Month
        toolMonthView.Checked = True
        toolWeekView.Checked = False
        toolWorkWeekView.Checked = False
        toolDayView.Checked = False
    End Sub

    ''' <summary>
    ''' Sets the view and check marks to match the culture's default view. A view outside the four
    ''' listed cases leaves the check marks as the designer set them.
    ''' </summary>
    Private Sub SetupToolbar(ByRef argCulture As Culture)
        Me.Schedule.View = argCulture.ScheduleToolbarSettings.DefaultView
        Select Case argCulture.ScheduleToolbarSettings.DefaultView
            Case Janus.Windows.Schedule.ScheduleView.Day
                toolDayView.Checked = True
                toolWeekView.Checked = False
                toolWorkWeekView.Checked = False
                toolMonthView.Checked = False
            Case Janus.Windows.Schedule.ScheduleView.Month
                toolMonthView.Checked = True
                toolWeekView.Checked = False
                toolWorkWeekView.Checked = False
                toolDayView.Checked = False
            Case Janus.Windows.Schedule.ScheduleView.Week
                toolWeekView.Checked = True
                toolDayView.Checked = False
                toolWorkWeekView.Checked = False
                toolMonthView.Checked = False
            Case Janus.Windows.Schedule.ScheduleView.WorkWeek
                toolWorkWeekView.Checked = True
                toolWeekView.Checked = False
                toolDayView.Checked = False
                toolMonthView.Checked = False
        End Select
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolRefresh.Click
        ' Reloads appointments without reapplying the work hours, unlike RefreshMe.
        ShowAppointments()
    End Sub

    ''' <summary>
    ''' Shows a print preview of schedulePrintDocument1, drawn with anti-aliasing.
    ''' </summary>
    Private Sub PrintSchedule()

        Dim objDlg As New PrintPreviewDialog

        objDlg.Document = Me.schedulePrintDocument1
        objDlg.UseAntiAlias = True
        objDlg.ShowDialog()

    End Sub

#End Region

    ''' <summary>
    ''' Runs before the appointment leaves the collection and never cancels the removal. A linked
    ''' task is deleted by ID, then its reminder is found in REMINDER by TASKID and deleted.
    ''' </summary>
    Private Sub Schedule_RemovingAppointment(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentCancelEventArgs) Handles Schedule.RemovingAppointment

        'delete any associated tasks or reminders
        Dim strTaskID As String = ""
        If Not IsDBNull(e.Appointment.GetValue("TaskID")) And Not e.Appointment.GetValue("TaskID") Is Nothing Then
            strTaskID = e.Appointment.GetValue("TaskID").ToString
        End If
        If strTaskID <> "" Then
            'delete task
            Dim objTask As New Task(DorvaTor.frmMain.objCulture)
            objTask.ObjectID = e.Appointment.GetValue("TaskID").ToString
            objTask.Delete()
            objTask = Nothing
            'delete reminder
            Reminder.DeleteReminder(Culture.GetTextField("REMINDER", "ID", "TASKID = """ & DoubleQuotes(strTaskID) & """", DorvaTor.frmMain.objCulture.DatabaseConnString, "", ""))
            ScheduleHelper.RefreshTasksTabs()
            ScheduleHelper.RefreshRemindersTabs()
        End If

    End Sub

    ''' <summary>
    ''' Saving after removal writes XML that no longer holds the appointment.
    ''' </summary>
    Private Sub Schedule_AppointmentRemoved(ByVal sender As Object, ByVal e As Janus.Windows.Schedule.AppointmentEventArgs) Handles Schedule.AppointmentRemoved
        Save()
    End Sub


    ''' <summary>
    ''' Writes every appointment to a vCalendar .vcs file; cancelling the file dialog exits before
    ''' anything is built.
    ''' </summary>
    Private Sub toolExportToOutlook_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolExportToOutlook.Click
        saveFile.Filter = "vCalendar Format (*.vcs)|*.vcs"
        saveFile.Title = "Export Calendar To Outlook"
        If saveFile.ShowDialog = Windows.Forms.DialogResult.Cancel Then Exit Sub

        Dim objvCal As New VCalendar
        Dim objvEvent As VCalendar.vEvent
        ' Each appointment becomes one event with its own start, end, text, description and key as
        ' UID; no recurrence data is set on the events.
        For Each objApp As Janus.Windows.Schedule.ScheduleAppointment In Me.Schedule.Appointments
            objvEvent = New VCalendar.vEvent
            objvEvent.Description = objApp.Description
            objvEvent.DTStart = objApp.StartTime
            objvEvent.DTEnd = objApp.EndTime
            objvEvent.Summary = objApp.Text
            objvEvent.UID = objApp.Key
            objvCal.Events.Add(objvEvent)
        Next
        ' Append is False, so an existing file at that path is overwritten.
        My.Computer.FileSystem.WriteAllText(saveFile.FileName, objvCal.ToString, False)
    End Sub
End Class
