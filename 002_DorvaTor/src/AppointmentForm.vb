' Modal editor for one Janus schedule appointment that also keeps an optional linked task,
' reminder and Outlook entry in step with it. CreateAppointmentForm records the caller's options,
' then assigns the Appointment property, whose setter fills every control from the appointment and
' its stored custom values (ClientID, Category, TaskID, ReminderID, OutlookID) before the dialog
' is shown. While the form is open, the picker handlers keep start, end and mDuration consistent,
' SetWarningText reports past dates and calendar conflicts, and nearly every edit sets
' mHasChanged. SaveAppointment writes the controls back, inserts or updates the task and reminder
' through SQL value strings, adds a new appointment to the schedule and stores the link IDs in the
' appointment. Order matters: mInitialized must be False while the setter writes the pickers, and
' mHasChanged is cleared only after loading, so Closing prompts only for real edits.
Imports System.ComponentModel
Imports System.Globalization
Imports Janus.Windows.Schedule

Public Class AppointmentForm

    Public Sub New()
        InitializeComponent()
        ' The all-day handler is attached here rather than by a Handles clause, and it runs for
        ' every change of the check box, including the one the Appointment setter makes while
        ' loading.
        AddHandler chkAllDayEvent.CheckedChanged, AddressOf chkAllDayEvent_CheckedChanged
    End Sub

#Region " Member Variables "

    ''' <summary>
    ''' Dirty flag set by nearly every control handler; the Closing handler offers to save while it
    ''' is True, and loading, saving and deleting clear it.
    ''' </summary>
    Private mHasChanged As Boolean = False
    ''' <summary>
    ''' Span between start and end. Moving the start keeps it and moving the end recomputes it, so a
    ''' one-hour slot moved from 9:00 to 14:00 still ends at 15:00.
    ''' </summary>
    Private mDuration As TimeSpan
    ''' <summary>
    ''' These four font flags and the three colours below hold the appearance read from an
    ''' appointment without a category (the colours also follow colour picks); SetCategoryValues
    ''' writes them back to the controls whenever None is chosen, so returning to None restores
    ''' them.
    ''' </summary>
    Private mFontItalic As Boolean = False
    Private mFontUnderline As Boolean = False
    Private mFontStrikeout As Boolean = False
    Private mFontBold As Boolean = False
    Private mBkgColor As System.Drawing.Color = System.Drawing.SystemColors.Window
    Private mFrgColor As System.Drawing.Color = System.Drawing.SystemColors.ControlText
    Private mBorderColor As System.Drawing.Color = Color.Blue
    Private mCategoryTag As Enumerations.AppointmentCategories = Enumerations.AppointmentCategories.None
    ''' <summary>
    ''' Stays -1 until SetCategoryValues assigns the helper's image index for the chosen category;
    ''' SaveAppointment copies it to ImageIndex2.
    ''' </summary>
    Private mImageIndex As Integer = -1
    Private mSchedule As Janus.Windows.Schedule.Schedule
    ''' <summary>
    ''' False while the Appointment setter writes the date and time pickers, so their ValueChanged
    ''' handlers skip the end and duration recomputation that a user edit triggers.
    ''' </summary>
    Private mInitialized As Boolean = False
    Private mIsNew As Boolean = False
    ''' <summary>
    ''' Client IDs kept in the same order as the items of cboClient: the combo's SelectedIndex picks
    ''' the matching ID here, so both must always be refilled together by InitListUI.
    ''' </summary>
    Private mobjClientIDs As New ArrayList()
    ''' <summary>
    ''' IDs of the linked task, reminder and Outlook entry, where empty means none. They are read
    ''' from and written back to the appointment's custom values, and an empty task ID makes
    ''' SaveAppointment insert a task rather than update one.
    ''' </summary>
    Private mstrTaskID As String = ""
    Private mstrReminderID As String = ""
    Private mstrOutlookID As String = ""
    Private mblnAppointmentIsShared As Boolean = False
    Private mblnIsReadOnly As Boolean = False
    Private mblnMustSynchronize As Boolean = False
    ''' <summary>
    ''' Backing field of the Appointment property; assign through the property when the controls
    ''' must be refilled.
    ''' </summary>
    Private mAppointment As ScheduleAppointment

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Creates the Appointment Presentation form.
    ''' </summary>
    ''' <param name="argSchedule"></param>
    ''' <param name="startDate"></param>
    ''' <param name="duration"></param>
    ''' <param name="app"></param>
    Public Function CreateAppointmentForm(ByRef argSchedule As Janus.Windows.Schedule.Schedule, ByVal startDate As Date, ByVal duration As System.TimeSpan, ByRef app As ScheduleAppointment, ByVal IsNew As Boolean, Optional ByVal IsSharedAppt As Boolean = False, Optional ByVal IsReadOnly As Boolean = False, Optional ByVal MustSynchronize As Boolean = False) As System.Windows.Forms.DialogResult

        ' Task, reminder and Outlook options are offered only when creating; for an existing
        ' appointment the task and reminder are updated from the stored IDs instead.
        mIsNew = IsNew
        chkReminder.Visible = IsNew
        chkCreateTask.Visible = IsNew
        cboReminderOptions.Visible = IsNew
        chkAddToOutlook.Visible = IsNew
        ' A shared appointment can get neither a new task nor a reminder.
        If IsSharedAppt = True Then
            chkCreateTask.Checked = False
            chkCreateTask.Enabled = False
            chkReminder.Enabled = False
            chkReminder.Checked = False
        End If
        mblnAppointmentIsShared = IsSharedAppt
        mblnIsReadOnly = IsReadOnly
        mblnMustSynchronize = MustSynchronize

        mSchedule = argSchedule

        ' With no appointment passed in, a new one spans startDate to startDate plus duration,
        ' e.g. 9:00 plus 30 minutes ends at 9:30; it joins the schedule only when saved.
        If app Is Nothing Then
            Appointment = New ScheduleAppointment(startDate, _
                startDate.Add(duration))
        Else
            Appointment = app
        End If
        ' Filling the controls in the setter fires their change handlers, which set the flag, so
        ' it is cleared only after loading; clearing it earlier would make an untouched form ask
        ' to save on close.
        mHasChanged = False
        ' SetReadOnly re-enables the task and reminder check boxes whenever the form is editable,
        ' which is why the shared restriction is applied again after it.
        SetReadOnly(mblnIsReadOnly)
        ' A read-only form never checks whether the stored client still exists.
        If Not mblnIsReadOnly Then InitializeClientCombo()
        If mblnAppointmentIsShared = True Then
            chkCreateTask.Enabled = False
            chkReminder.Enabled = False
        End If

        ' Blocks until the dialog closes; the result is OK after a save or a delete, otherwise the
        ' dialog's default result for a plain close.
        Me.ShowDialog()
        Return Me.DialogResult

    End Function

    ''' <summary>
    ''' Text boxes and pickers become read-only while the other controls are disabled, so text can
    ''' still be selected and scrolled in a read-only form.
    ''' </summary>
    Private Sub SetReadOnly(ByVal ReadOnlyNess As Boolean)

        Me.txtDescriptionRich.ReadOnly = ReadOnlyNess
        Me.txtSubject.ReadOnly = ReadOnlyNess
        Me.cboClient.Enabled = Not (ReadOnlyNess)

        Me.jsccEndDate.ReadOnly = ReadOnlyNess
        Me.jsccEndTime.ReadOnly = ReadOnlyNess

        Me.jsccStartDate.ReadOnly = ReadOnlyNess
        Me.jsccStartTime.ReadOnly = ReadOnlyNess

        Me.chkCreateTask.Enabled = Not (ReadOnlyNess)
        Me.chkReminder.Enabled = Not (ReadOnlyNess)
        Me.cboReminderOptions.Enabled = Not (ReadOnlyNess)

        Me.btnNewClient.Enabled = Not (ReadOnlyNess)

        Me.grbAppearance.Enabled = Not (ReadOnlyNess)
        Me.grbCategories.Enabled = Not (ReadOnlyNess)
        Me.chkAllDayEvent.Enabled = Not (ReadOnlyNess)
        Me.toolBar1.Enabled = Not (ReadOnlyNess)

    End Sub

    ''' <summary>
    ''' For a shared appointment, the client combo stays usable only when RecordExists reports the
    ''' stored ClientID; otherwise it is disabled.
    ''' </summary>
    Private Sub InitializeClientCombo()
        If mblnAppointmentIsShared = True Then
            Dim objClient As New Client(frmMain.objCulture)
            cboClient.Enabled = objClient.RecordExists(mAppointment.GetValue("ClientID"))

            objClient = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Setting the property reloads every control from the appointment. Assigning the same instance
    ''' again is ignored, so a reload needs a different object, such as the master after a
    ''' recurrence edit.
    ''' </summary>
    Private Property Appointment() As ScheduleAppointment
        Get
            Return mAppointment
        End Get
        Set(ByVal Value As ScheduleAppointment)
            If mAppointment Is Value Then
                Return
            End If

            mAppointment = Value
            ' The client list is refilled before the client is selected by name below, so the
            ' looked-up name has to be among the refreshed items.
            PopulateClientCombo()
            If Not mAppointment Is Nothing Then
                mDuration = mAppointment.Duration
                txtDescriptionRich.Text = mAppointment.Description
                txtSubject.Text = mAppointment.Text
                ' A missing, DBNull or empty ClientID selects the blank entry; any other ID is
                ' turned into a 'LastName, FirstName' name, the same shape the combo items are
                ' built with, so SelectedItem can match it.
                If Not mAppointment.GetValue("ClientID") Is Nothing Then
                    If Not IsDBNull(mAppointment.GetValue("ClientID")) Then
                        If mAppointment.GetValue("ClientID") = "" Then cboClient.SelectedItem = "" Else cboClient.SelectedItem = Culture.GetTextField("CUSTOMER", "LastName & ', ' & FirstName As ClientName", "ID=""" & SqlText(CStr(mAppointment.GetValue("ClientID"))) & """", frmMain.objCulture.DatabaseConnString, "ClientName", "").ToString()
                    Else
                        cboClient.SelectedItem = ""
                    End If
                Else
                    cboClient.SelectedItem = ""
                End If
                ' With no category the appointment's own styles are kept: empty colours fall back
                ' to window defaults and TriState font flags collapse to booleans. With a
                ' category, checking its radio button lets Categories_Changed apply that
                ' category's fixed look.
                If mAppointment.GetValue("Category") Is Nothing OrElse IsDBNull(mAppointment.GetValue("Category")) OrElse mAppointment.GetValue("Category") = Enumerations.AppointmentCategories.None Then
                    If mAppointment.FormatStyle.BackColor.IsEmpty Then
                        mBkgColor = System.Drawing.SystemColors.Window
                    Else
                        mBkgColor = mAppointment.FormatStyle.BackColor
                    End If

                    If mAppointment.FormatStyle.ForeColor.IsEmpty Then
                        mFrgColor = System.Drawing.SystemColors.ControlText
                    Else
                        mFrgColor = mAppointment.FormatStyle.ForeColor
                    End If
                    mBorderColor = mAppointment.BorderColor
                    mFontBold = TransformTriStateValues(mAppointment.FormatStyle.FontBold)
                    mFontUnderline = TransformTriStateValues(mAppointment.FormatStyle.FontUnderline)
                    mFontStrikeout = TransformTriStateValues(mAppointment.FormatStyle.FontStrikeout)
                    mFontItalic = TransformTriStateValues(mAppointment.FormatStyle.FontItalic)
                    ' Pushes the values just read into the swatches and check boxes and records
                    ' None as the category.
                    SetCategoryValues(Enumerations.AppointmentCategories.None)
                Else
                    SetCheckedRadioButton(mAppointment.GetValue("Category"))
                End If

                ' Each stored link ID may be absent or DBNull; both read as empty, which later
                ' means no linked record.
                If mAppointment.GetValue("TaskID") Is Nothing OrElse IsDBNull(mAppointment.GetValue("TaskID")) Then
                    mstrTaskID = ""
                Else
                    mstrTaskID = CStr(mAppointment.GetValue("TaskID"))
                End If

                If mAppointment.GetValue("ReminderID") Is Nothing OrElse IsDBNull(mAppointment.GetValue("ReminderID")) Then
                    mstrReminderID = ""
                Else
                    mstrReminderID = CStr(mAppointment.GetValue("ReminderID"))
                End If

                If mAppointment.GetValue("OutlookID") Is Nothing OrElse IsDBNull(mAppointment.GetValue("OutlookID")) Then
                    mstrOutlookID = ""
                Else
                    mstrOutlookID = CStr(mAppointment.GetValue("OutlookID"))
                End If

                ' Setting these check boxes fires their handlers; the all-day one also hides or
                ' shows the time pickers.
                chkReminder.Checked = mAppointment.Reminder.Enabled
                chkAllDayEvent.Checked = mAppointment.AllDayEvent

                ' The time panel and reminder list are set before the pickers, since
                ' PopulateReminderCombo needs the appointment's reminder interval and the panel
                ' choice depends only on the recurrence state.
                SetTimePanel()
                PopulateReminderCombo()

                ' The guard stops the picker handlers treating these assignments as edits. Here a
                ' 23:00 start with a 90-minute duration gives an end date on the next day and an
                ' end time of 0:30.
                mInitialized = False
                Dim date1 As Date = mAppointment.StartTime
                jsccStartDate.Value = date1.Date
                jsccEndDate.Value = date1.Add(mDuration).Date
                jsccStartTime.Value = date1
                jsccEndTime.Value = date1.Add(mDuration)
                ' Runs only after all four pickers are filled, because it reads the complete start
                ' and end back from them.
                SetWarningText()
                mInitialized = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' TriState.True maps to True; every other value maps to False.
    ''' </summary>
    Private Function TransformTriStateValues(ByVal state As Janus.Windows.Schedule.TriState) As Boolean
        If state = Janus.Windows.Schedule.TriState.True Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Reverse direction, used when saving: a check box only ever yields TriState.True or
    ''' TriState.False.
    ''' </summary>
    Private Function TransformTriStateValues(ByVal Value As Boolean) As Janus.Windows.Schedule.TriState
        If Value Then
            Return Janus.Windows.Schedule.TriState.True
        Else
            Return Janus.Windows.Schedule.TriState.False
        End If
    End Function

    ''' <summary>
    ''' Runs the CUSTOMER query into cboClient and fills mobjClientIDs in the same order, replacing
    ''' the previous contents of both.
    ''' </summary>
    Private Sub PopulateClientCombo()
        Dim objBusinessObj As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)
        'populate combobox and create mirror arraylist of client IDs for referencing

        objBusinessObj.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName", cboClient, mobjClientIDs, frmMain.objCulture.DatabaseConnString, True)

        objBusinessObj = Nothing

    End Sub

    ''' <summary>
    ''' Inserts a reminder from a literal column list. Its display date is the start time minus the
    ''' span GetSnoozeLevel gives for the combo text, e.g. a 10:00 start less 15 minutes shows at
    ''' 9:45. Only a successful save records the new ID in mstrReminderID; the reminder tabs are
    ''' refreshed either way.
    ''' </summary>
    Private Sub SaveReminder(ByVal TaskID As String)
        Dim objReminder As New Reminder(frmMain.objCulture)
        ' Every text value passes through SqlText so embedded double quotes survive inside the
        ' double-quoted literals; the Boolean literals are concatenated as True and False.
        If objReminder.Save("""" & SqlText(Me.txtSubject.Text) & """, """ & SqlText(Me.txtDescriptionRich.Text) & """, """ & SqlText(mobjClientIDs(cboClient.SelectedIndex).ToString()) & """, CDATE(""" & jsccStartTime.Value.Subtract(Reminder.GetSnoozeLevel(cboReminderOptions.Text)) & """), " & True & ", " & False & ", " & False & ", """", """ & SqlText(TaskID) & """") = False Then
            objReminder = Nothing
        Else
            mstrReminderID = objReminder.ObjectID
        End If
        ScheduleHelper.RefreshRemindersTabs()
    End Sub

    ''' <summary>
    ''' Updates the reminder row named by ReminderID with the same title, description, client and
    ''' display-date rule as SaveReminder; the result only decides whether the object is dropped,
    ''' and the tabs are refreshed regardless.
    ''' </summary>
    Private Sub ReSaveReminder(ByVal ReminderID As String)
        Dim objReminder As New Reminder(frmMain.objCulture)
        If objReminder.ReSave("SET Title = """ & SqlText(Me.txtSubject.Text) & """, Description = """ & SqlText(Me.txtDescriptionRich.Text) & """, ClientID = """ & SqlText(mobjClientIDs(cboClient.SelectedIndex).ToString()) & """, DisplayDate = CDATE(""" & jsccStartTime.Value.Subtract(Reminder.GetSnoozeLevel(cboReminderOptions.Text)) & """) WHERE ID = """ & SqlText(ReminderID) & """") = False Then
            objReminder = Nothing
        End If
        ScheduleHelper.RefreshRemindersTabs()
    End Sub

    ''' <summary>
    ''' An empty TaskID inserts a new task and any other value updates that task. The category is
    ''' first turned into a TASKTYPE ID by looking up its type name, and None gives an empty type.
    ''' </summary>
    Private Sub SaveTask(Optional ByVal TaskID As String = "")
        Dim objTask As New Task(frmMain.objCulture)
        Dim strCategoryTypeID As String = ""
        Select Case mCategoryTag
            Case Enumerations.AppointmentCategories.Administrative
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Administrative'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Appointment'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.EmailsToSend
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Email To'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.None
                strCategoryTypeID = ""
            Case Enumerations.AppointmentCategories.Other
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Other'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.PaperworkMailings
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Paperwork To'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.Personal
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Personal'", frmMain.objCulture.DatabaseConnString, "", "")
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                strCategoryTypeID = Culture.GetTextField("TASKTYPE", "ID", "TypeName = 'Call To'", frmMain.objCulture.DatabaseConnString, "", "")
        End Select

        If TaskID = "" Then
            'insert
            objTask.Save("""" & SqlText(Me.txtSubject.Text) & """,""" & SqlText(mobjClientIDs(cboClient.SelectedIndex).ToString()) & """,""" & SqlText(Me.txtDescriptionRich.Text) & """,""" & SqlText(strCategoryTypeID) & """, CDATE(""" & jsccStartTime.Value & """), """", """", CDATE(""" & Now.ToString() & """), ""USERNAME"", CDATE(""" & Now.ToString() & """), ""USERNAME"", False, False, """"")
            ' ObjectID is read after the insert; SaveAppointment passes this ID to SaveReminder
            ' and stores it as the appointment's Key.
            mstrTaskID = objTask.ObjectID
        Else
            'update
            Dim strQuery As String = "SET Name = """ & SqlText(Me.txtSubject.Text) & """, ClientID = """ & SqlText(mobjClientIDs(cboClient.SelectedIndex).ToString()) & """, Description = """ & SqlText(Me.txtDescriptionRich.Text) & """, TypeID = """ & SqlText(strCategoryTypeID) & """, DueDate = CDATE(""" & jsccStartTime.Value & """), LastUpdatedDate = CDATE(""" & Now.ToString() & """), LastUpdatedUser = ""USERNAME"" WHERE ID = """ & SqlText(TaskID) & """"
            ' The update rewrites the descriptive fields and the last-updated pair, leaving the
            ' creation fields of the row as they were.
            objTask.ReSave(strQuery)
        End If
        ' Task tabs are refreshed after both insert and update.
        ScheduleHelper.RefreshTasksTabs()
    End Sub

    ''' <summary>
    ''' Rebuilds the eight fixed reminder spans from 0 minutes to 30 days. The appointment's
    ''' ReminderInterval is selected when it equals one of them exactly; any other interval, or no
    ''' appointment, selects index 3, which is 30 minutes.
    ''' </summary>
    Private Sub PopulateReminderCombo()
        Dim tempItem As ComboItem

        cboReminderOptions.Items.Clear()
        cboReminderOptions.DisplayMember = "Text"
        ' Three-argument TimeSpans are hours, minutes, seconds, while the four-argument ones start
        ' with days, so (1,0,0) is one hour and (1,0,0,0) one day.
        tempItem = New ComboItem("0 minutes", New TimeSpan(0, 0, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("5 minutes", New TimeSpan(0, 5, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("15 minutes", New TimeSpan(0, 15, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("30 minutes", New TimeSpan(0, 30, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("1 hour", New TimeSpan(1, 0, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("1 day", New TimeSpan(1, 0, 0, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("1 week", New TimeSpan(7, 0, 0, 0))
        cboReminderOptions.Items.Add(tempItem)
        tempItem = New ComboItem("30 days", New TimeSpan(30, 0, 0, 0))
        cboReminderOptions.Items.Add(tempItem)
        If Not mAppointment Is Nothing Then
            Dim span As New System.TimeSpan()
            ' Returns on the first match, so the fallback below applies only when no span equals
            ' the interval.
            For Each tempItem In cboReminderOptions.Items
                span = CType(tempItem.Value, TimeSpan)
                If span.Equals(mAppointment.Reminder.ReminderInterval) Then
                    cboReminderOptions.SelectedItem = tempItem
                    Return
                End If
            Next
        End If
        cboReminderOptions.SelectedIndex = 3
    End Sub

    ''' <summary>
    ''' Shows up to two lines: a recurrence summary for any recurring state other than a plain
    ''' occurrence, then either the past notice or a conflict notice, never both. The panel starts
    ''' at 35 pixels and grows by the label height minus 4 for each line added after the first, and
    ''' it is hidden when there is nothing to say.
    ''' </summary>
    Private Sub SetWarningText()
        Dim infoMessage As String = String.Empty
        pnlInfo.Height = 35
        ' An occurrence already shows its recurrence text in the time panel, so it gets no
        ' warnings at all.
        If mAppointment.RecurrenceState = RecurrenceState.Occurrence Then
            pnlInfo.Visible = False
            Return
        End If

        If mAppointment.RecurrenceState <> RecurrenceState.None Then
            infoMessage += "  " & GetRecurrenceInfoText() & vbCrLf
        End If

        ' For 10:00 to 11:00 the searched range is 10:00:01 to 10:59:59, so an appointment ending
        ' at 10:00 or starting at 11:00 lies outside it.
        Dim range As DateRange = New DateRange(GetCompleteStartDate().AddSeconds(1), GetCompleteEndDate().AddSeconds(-1))

        ' A past appointment skips the conflict lookup entirely.
        If (range.Start < Date.Now) Then
            If infoMessage.Length > 0 Then
                pnlInfo.Height += lblInfo.Height - 4
            End If
            infoMessage += "  This appointment occurs in the past"
        Else
            Dim appointments As ScheduleAppointment() = _
                mSchedule.GetAppointmentsFromRange(range)

            ' The range can return this appointment itself, or for a series its own occurrence, so a
            ' single hit counts as a conflict only when it is another appointment.
            If appointments.Length > 1 OrElse (appointments.Length = 1 AndAlso Not appointments(0) Is mAppointment AndAlso Not appointments(0).MasterAppointment Is mAppointment) Then
                ' Growth happens only when a recurrence line is already present, matching the rule
                ' above.
                If infoMessage.Length > 0 Then
                    pnlInfo.Height += lblInfo.Height - 4
                End If
                infoMessage += "  Conflicts with another appointment in your Calendar"
            End If
        End If

        If infoMessage.Length = 0 Then
            pnlInfo.Visible = False
        Else
            pnlInfo.Visible = True
            lblInfo.Text = infoMessage
        End If
    End Sub

    ''' <summary>
    ''' Joins the set day bits in Monday-to-Sunday order, e.g. Monday and Friday give 'Monday,
    ''' Friday'. The final Remove drops the trailing comma and space, so at least one day bit must
    ''' be set.
    ''' </summary>
    Private Function GetDayOfWeekText(ByVal daysOfWeek As ScheduleDayOfWeek) As String
        Dim output As String = ""

        If (daysOfWeek And ScheduleDayOfWeek.Monday) <> 0 Then
            output += "Monday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Tuesday) <> 0 Then
            output += "Tuesday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Wednesday) <> 0 Then
            output += "Wednesday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Thursday) <> 0 Then
            output += "Thursday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Friday) <> 0 Then
            output += "Friday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Saturday) <> 0 Then
            output += "Saturday, "
        End If
        If (daysOfWeek And ScheduleDayOfWeek.Sunday) <> 0 Then
            output += "Sunday, "
        End If

        output = output.Remove(output.Length - 2, 2)
        Return output
    End Function

    ''' <summary>
    ''' Builds one sentence from the pattern; e.g. weekly every 2 weeks on Monday and Wednesday
    ''' reads 'Occurs every 2 weeks on Monday, Wednesday', while an interval of 1 leaves the count
    ''' out. The effective date and time window are always appended.
    ''' </summary>
    Private Function GetRecurrenceInfoText() As String
        Dim output As String = "Occurs every "
        With Appointment.RecurrencePattern
            Select Case .RecurrenceType
                Case RecurrenceType.Daily
                    Select Case .DailyRecurrenceMode
                        Case DailyRecurrenceMode.EveryNDay
                            If .Interval = 1 Then
                                output += "day"
                            Else
                                output += .Interval & " days"
                            End If
                        Case DailyRecurrenceMode.EveryWeekday
                            output += "weekday"
                        Case DailyRecurrenceMode.EveryWeekendDay
                            output += "weekend day"
                    End Select
                Case RecurrenceType.Weekly
                    If .Interval > 1 Then
                        output += .Interval & " weeks on "
                    End If
                    output += GetDayOfWeekText(.DayOfWeek)
                Case RecurrenceType.Monthly
                    If .Interval <= 1 Then
                        output += "day " & .DayOfMonth & " of every month"
                    Else
                        output += "day " & .DayOfMonth & " of every " & .Interval & " months"
                    End If
                Case RecurrenceType.MonthNth
                    ' OccurrenceInMonth is printed as its numeric enum value, followed by the day
                    ' names.
                    output += CInt(.OccurrenceInMonth) & " " & GetDayOfWeekText(.DayOfWeek)
                    If .Interval <= 1 Then
                        output += " of every month"
                    Else
                        output += " of every " & .Interval & " months"
                    End If
                Case RecurrenceType.Yearly
                    ' Month names come from the current culture's date format.
                    output += DateTimeFormatInfo.CurrentInfo.GetMonthName(.MonthOfYear) & " " & .DayOfMonth
                Case RecurrenceType.YearNth
                    output += CInt(.OccurrenceInMonth) & " " & GetDayOfWeekText(.DayOfWeek)
                    output += " of " & DateTimeFormatInfo.CurrentInfo.GetMonthName(.MonthOfYear)
            End Select
        End With

        output += " effective " & Appointment.RecurrencePattern.PatternStartDate.ToShortDateString()

        ' The pattern's StartTime and EndTime are times of day, added to today only so they can be
        ' formatted as short clock times.
        Dim start As DateTime = Today.Add(Appointment.RecurrencePattern.StartTime)
        Dim [end] As DateTime = Today.Add(Appointment.RecurrencePattern.EndTime)
        output += " from " & start.ToShortTimeString() & " to " & [end].ToShortTimeString()

        Return output
    End Function

    ''' <summary>
    ''' An occurrence cannot be moved here, so its pickers are swapped for the read-only recurrence
    ''' summary.
    ''' </summary>
    Private Sub SetTimePanel()
        If mAppointment.RecurrenceState = RecurrenceState.Occurrence Then
            pnlAppointmentTime.Visible = False
            pnlRecurrenceInfo.Visible = True
            lblRecurrenceInfo.Text = GetRecurrenceInfoText()
        Else
            pnlAppointmentTime.Visible = True
            pnlRecurrenceInfo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Caption is the subject or 'Untitled', then 'Event' or 'Appointment', e.g. 'Review - Event'
    ''' for an all-day appointment with subject Review.
    ''' </summary>
    Private Sub SetFormText()
        If txtSubject.Text.Length > 0 Then
            Me.Text = txtSubject.Text & " - "
        Else
            Me.Text = "Untitled - "
        End If

        If chkAllDayEvent.Checked Then
            Me.Text = Me.Text & "Event"
        Else
            Me.Text = Me.Text & "Appointment"
        End If
    End Sub

#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Doubles each double quote so the value can sit inside a double-quoted SQL literal, e.g. say
    ''' "hi" becomes say ""hi"".
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, """", """""")
    End Function

    ''' <summary>
    ''' Buttons are told apart by their Text, which must match these captions exactly; any other
    ''' button saves and closes.
    ''' </summary>
    Private Sub toolBar1_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles toolBar1.ButtonClick
        If e.Button.Text = "Delete" Then
            DeleteAppointment()
        ElseIf e.Button.Text = "Recurrence" Then
            Dim frmRecurrence As RecurrenceForm = New RecurrenceForm()
            frmRecurrence.ShowRecurrenceForm(Appointment)

            If frmRecurrence.DialogResult = DialogResult.OK Then
                ' After a recurrence edit, an appointment that has a master is replaced by that
                ' master, and the setter reloads every control for the series; otherwise only the
                ' time panel and warnings need refreshing.
                If Not Appointment.MasterAppointment Is Nothing Then
                    Appointment = Appointment.MasterAppointment
                Else
                    SetTimePanel()
                    SetWarningText()
                End If
            End If

        Else
            SaveAppointment(True)
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation only when there are unsaved edits, then deletes the appointment and
    ''' any linked task.
    ''' </summary>
    Private Sub DeleteAppointment()
        If mHasChanged Then
            Dim answer As DialogResult = MessageBox.Show(Me, "The appointment has been changed. Are you sure you want to delete it?", "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)

            If answer = DialogResult.No Then
                Return
            End If
        End If

        ' The linked task row is deleted along with the appointment, and the task tabs refreshed.
        Appointment.Delete()
        If mstrTaskID <> "" Then
            Dim objTask As New Task(frmMain.objCulture)
            objTask.ObjectID = mstrTaskID
            objTask.Delete()
            ScheduleHelper.RefreshTasksTabs()
        End If
        ' Cleared so the Closing handler raised by Close does not offer to save a deleted
        ' appointment.
        mHasChanged = False
        DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies every control back into the appointment, saves the linked task and reminder, attaches
    ''' a new appointment to the schedule and stores the link IDs as custom values.
    ''' </summary>
    Private Sub SaveAppointment(ByVal closeForm As Boolean)
        ' Cleared first so the Closing event raised by Me.Close below does not ask to save again.
        mHasChanged = False

        mAppointment.Move(GetCompleteStartDate(), GetCompleteEndDate())
        mAppointment.Text = txtSubject.Text

        'this is opional. default behavior displays Description in the Text area
        mAppointment.Description = txtDescriptionRich.Text
        ' The colour labels act as swatches, so their BackColor is the chosen colour for each of
        ' the three appearance colours.
        mAppointment.FormatStyle.BackColor = lblBkgColor.BackColor
        Appointment.BorderColor = lblBorderColor.BackColor

        mAppointment.FormatStyle.ForeColor = lblFrgColor.BackColor
        mAppointment.FormatStyle.FontBold = TransformTriStateValues(chkBold.Checked)
        mAppointment.FormatStyle.FontItalic = TransformTriStateValues(chkItalic.Checked)
        mAppointment.FormatStyle.FontStrikeout = TransformTriStateValues(chkStrikeout.Checked)
        mAppointment.FormatStyle.FontUnderline = TransformTriStateValues(chkUnderline.Checked)

        mAppointment.ImageIndex2 = mImageIndex
        ' Every reminder combo item is a ComboItem whose Value is a TimeSpan, as
        ' PopulateReminderCombo builds them.
        mAppointment.Reminder.ReminderInterval = (CType(cboReminderOptions.SelectedItem, ComboItem)).Value

        mAppointment.AllDayEvent = chkAllDayEvent.Checked

        ' A category and a client give '(Category: Client) ', a client alone '(Client) ' and a
        ' category alone '(Category) '; with neither, the existing prefix is left as it was.
        If cboClient.SelectedItem.ToString() <> "" Then
            If mCategoryTag <> Enumerations.AppointmentCategories.None Then
                mAppointment.Prefix = "(" & ScheduleHelper.GetAppointmentCategoryDescription(mCategoryTag) & ": " & cboClient.SelectedItem.ToString() & ") "
            Else
                mAppointment.Prefix = "(" & cboClient.SelectedItem.ToString() & ") "
            End If
        ElseIf mCategoryTag <> Enumerations.AppointmentCategories.None Then
            mAppointment.Prefix = "(" & ScheduleHelper.GetAppointmentCategoryDescription(mCategoryTag) & ") "
        End If
        'check for create task checkbox
        ' are we saving a new task?
        If mstrTaskID = "" Then
            ' A reminder is created only when a task is created in the same save, and it receives
            ' the new task's ID.
            If chkCreateTask.Checked Then
                SaveTask()
                If chkReminder.Checked Then
                    SaveReminder(mstrTaskID)
                End If
            End If
        Else
            ' With an existing task, both the task and its reminder are updated from the stored
            ' IDs.
            SaveTask(mstrTaskID)
            ReSaveReminder(mstrReminderID)
        End If

        ' set the primary key property on the apppointment object
        mAppointment.Key = mstrTaskID
        ' The Key is the task ID, which stays empty when no task is linked.
        mAppointment.Reminder.Enabled = chkReminder.Checked

        'Indicating new appointment.
        If mAppointment.Schedule Is Nothing Then
            ' An appointment not yet attached to any schedule is new and is added here; an
            ' existing one was already changed in place.
            mSchedule.Appointments.Add(mAppointment)
        End If
        If chkAddToOutlook.Checked Then
            Dim objOutlookCalendarSync As New OutlookCalendarSync
            ' The reminder span is passed in whole minutes, e.g. '1 hour' gives 60, and the
            ' returned Outlook ID is stored below.
            mstrOutlookID = objOutlookCalendarSync.SaveAppointmentToCalendar(mAppointment, cboClient.SelectedItem.ToString(), chkReminder.Checked, CInt(CType(cboReminderOptions.SelectedItem.value, TimeSpan).TotalMinutes))
        End If
        ' The client ID is taken from the mirror list at the combo's selected index.
        mAppointment.SetValue("ClientID", mobjClientIDs(cboClient.SelectedIndex))
        mAppointment.SetValue("Category", mCategoryTag)
        mAppointment.SetValue("TaskID", mstrTaskID)
        mAppointment.SetValue("ReminderID", mstrReminderID)
        mAppointment.SetValue("OutlookID", mstrOutlookID)
        If chkReminder.Enabled = True And chkReminder.Checked = True Then
            ' The snooze text is stored only when the reminder check box is both enabled and
            ' checked; otherwise it is cleared.
            mAppointment.SetValue("ReminderSnooze", cboReminderOptions.Text)
        Else
            mAppointment.SetValue("ReminderSnooze", "")
        End If

        DialogResult = DialogResult.OK

        ' When called from the Closing handler the form is already closing, so closeForm is False
        ' there.
        If closeForm Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' With unsaved edits: Yes saves without closing a second time, Cancel keeps the form open, and
    ''' No closes and discards them.
    ''' </summary>
    Private Sub AppointmentForm_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        If mHasChanged Then
            Dim result As DialogResult = MessageBox.Show(Me, "Do you want to save changes", "Sample Schedule", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
            If result = DialogResult.Yes Then
                SaveAppointment(False)
            ElseIf result = DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the duration, so moving a 9:00 to 10:00 slot's start to 10:30 moves its end to 11:30;
    ''' that assignment raises the end-time handler in turn.
    ''' </summary>
    Private Sub jsccStartTime_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jsccStartTime.ValueChanged
        If Not mInitialized Then
            Return
        End If

        Dim completeStartDate As Date = GetCompleteStartDate()

        jsccEndTime.Value = completeStartDate.Add(mDuration)
        SetWarningText()

        mHasChanged = True
    End Sub

    ''' <summary>
    ''' Shifts the end date by the duration, then moves the start time onto the new date with the
    ''' same time of day.
    ''' </summary>
    Private Sub jsccStartDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jsccStartDate.ValueChanged
        If Not mInitialized Then
            Return
        End If

        jsccEndDate.Value = GetCompleteStartDate().Add(mDuration)
        ' This assignment raises jsccStartTime_ValueChanged, which moves the end time to match.
        jsccStartTime.Value = jsccStartDate.Value.Date.Add(jsccStartTime.Value.TimeOfDay)

        mHasChanged = True
    End Sub

    ''' <summary>
    ''' Accepts a later end date as a new duration; e.g. start Monday 9:00 and end time 10:00 with
    ''' the end date moved to Wednesday gives 49 hours.
    ''' </summary>
    Private Sub jsccEndDate_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jsccEndDate.ValueChanged
        If Not mInitialized Then
            Return
        End If

        Dim completestartdate As Date = GetCompleteStartDate()
        Dim completeEndDate As Date = GetCompleteEndDate()

        ' An end before the start is rejected by snapping both end pickers back to start plus the
        ' kept duration.
        If completeEndDate < completestartdate Then
            jsccEndTime.Value = completestartdate.Add(mDuration)
            jsccEndDate.Value = completestartdate.Add(mDuration)
        Else
            mDuration = completeEndDate.Subtract(completestartdate)

            jsccEndTime.Value = jsccEndDate.Value.Date.Add(jsccEndTime.Value.TimeOfDay)
        End If
        SetWarningText()
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' Accepts a later end time as a new duration and rejects an earlier one by restoring start
    ''' plus the kept duration.
    ''' </summary>
    Private Sub jsccEndTime_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles jsccEndTime.ValueChanged
        If Not mInitialized Then
            Return
        End If

        ' The time pickers carry the full date as well, so this comparison spans days.
        If jsccEndTime.Value < jsccStartTime.Value Then
            jsccEndTime.Value = jsccStartTime.Value.Add(mDuration)
        Else
            mDuration = jsccEndTime.Value.Subtract(jsccStartTime.Value)
        End If

        ' The end date always follows the end time, so an end past midnight moves it to the next
        ' day.
        jsccEndDate.Value = jsccEndTime.Value.Date
        SetWarningText()
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' Date part of the date picker plus the time of day from the time picker, e.g. Tuesday plus
    ''' 14:30 gives Tuesday 14:30; an all-day event starts at midnight.
    ''' </summary>
    Private Function GetCompleteStartDate() As Date
        Dim completeDate As Date = jsccStartDate.Value.Date
        If Not chkAllDayEvent.Checked Then
            completeDate = completeDate.Add(jsccStartTime.Value.TimeOfDay)
        End If

        Return completeDate
    End Function

    ''' <summary>
    ''' Same combination for the end; an all-day event ends at midnight of the end date.
    ''' </summary>
    Private Function GetCompleteEndDate() As Date
        Dim completeDate As Date = jsccEndDate.Value.Date
        If Not chkAllDayEvent.Checked Then
            completeDate = completeDate.Add(jsccEndTime.Value.TimeOfDay)
        End If

        Return completeDate
    End Function

    ''' <summary>
    ''' An all-day event runs from midnight to midnight of its dates, so the time pickers are hidden,
    ''' and the caption, the warnings and the changed flag follow the new span.
    ''' </summary>
    Private Sub chkAllDayEvent_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        jsccStartTime.Visible = Not chkAllDayEvent.Checked
        jsccEndTime.Visible = Not chkAllDayEvent.Checked
        SetFormText()
        ' On first load the setter changes this box before mInitialized is set, so only visibility
        ' and caption follow; warnings and the dirty flag wait.
        If Not mInitialized Then Return
        SetWarningText()
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' Any of these edits only marks the form as changed; their values are read when saving.
    ''' </summary>
    Private Sub value_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles chkUnderline.CheckedChanged, chkBold.CheckedChanged, chkStrikeout.CheckedChanged, chkItalic.CheckedChanged, cboReminderOptions.SelectionChangeCommitted, cboClient.SelectionChangeCommitted, txtDescriptionRich.TextChanged
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' The sender picks which swatch changes, and any sender other than the background or border
    ''' controls is taken as the foreground; a cancelled dialog changes nothing.
    ''' </summary>
    Private Sub EditColor_Click(ByVal sender As Object, ByVal e As EventArgs)
        If colorDialog1.ShowDialog() = DialogResult.OK Then
            If sender Is btnBkgColor OrElse sender Is lblBkgColor Then
                Me.lblBkgColor.BackColor = colorDialog1.Color
                mBkgColor = colorDialog1.Color
            ElseIf sender Is btnBorderColor OrElse sender Is lblBorderColor Then
                Me.lblBorderColor.BackColor = colorDialog1.Color
                mBorderColor = colorDialog1.Color
            Else
                Me.lblFrgColor.BackColor = colorDialog1.Color
                mFrgColor = colorDialog1.Color
            End If
        End If
    End Sub

    ''' <summary>
    ''' The snooze choice is editable only while a reminder is wanted.
    ''' </summary>
    Private Sub chkReminder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkReminder.CheckedChanged
        cboReminderOptions.Enabled = chkReminder.Checked
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' The caption tracks the subject as it is typed.
    ''' </summary>
    Private Sub txtSubject_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtSubject.TextChanged
        SetFormText()
        mHasChanged = True
    End Sub

    ''' <summary>
    ''' A switch raises CheckedChanged on both the old and the new radio button, and only the newly
    ''' checked one goes on. The Case strings must match the controls' names.
    ''' </summary>
    Private Sub Categories_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles rdbPaperworkMailings.CheckedChanged, rdbEmailsToSend.CheckedChanged, rdbAppointmentsMeetings.CheckedChanged, rdbNone.CheckedChanged, rdbAdministrative.CheckedChanged, rdbPhoneCallsToMake.CheckedChanged, rdbOther.CheckedChanged, rdbPersonal.CheckedChanged
        Dim rdbSender As RadioButton = CType(sender, RadioButton)

        If rdbSender.Checked = False Then Exit Sub

        Select Case rdbSender.Name
            Case "rdbNone"
                SetCategoryValues(Enumerations.AppointmentCategories.None)
            Case "rdbAdministrative"
                SetCategoryValues(Enumerations.AppointmentCategories.Administrative)
            Case "rdbAppointmentsMeetings"
                SetCategoryValues(Enumerations.AppointmentCategories.AppointmentsMeetings)
            Case "rdbEmailsToSend"
                SetCategoryValues(Enumerations.AppointmentCategories.EmailsToSend)
            Case "rdbOther"
                SetCategoryValues(Enumerations.AppointmentCategories.Other)
            Case "rdbPaperworkMailings"
                SetCategoryValues(Enumerations.AppointmentCategories.PaperworkMailings)
            Case "rdbPersonal"
                SetCategoryValues(Enumerations.AppointmentCategories.Personal)
            Case "rdbPhoneCallsToMake"
                SetCategoryValues(Enumerations.AppointmentCategories.PhoneCallsToMake)
        End Select

        mHasChanged = True
        'toggle enabled state of Appearance group
        If rdbNone.Checked = True Then
            ' Custom appearance is editable only with None; every other category imposes its own
            ' look.
            grbAppearance.Enabled = True
        Else
            grbAppearance.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Checking a button raises Categories_Changed, which applies the category through
    ''' SetCategoryValues; a value with no matching case checks nothing.
    ''' </summary>
    Private Sub SetCheckedRadioButton(ByVal category As Enumerations.AppointmentCategories)
        Select Case category
            Case Enumerations.AppointmentCategories.None
                Me.rdbNone.Checked = True
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Me.rdbAppointmentsMeetings.Checked = True
            Case Enumerations.AppointmentCategories.EmailsToSend
                Me.rdbEmailsToSend.Checked = True
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Me.rdbPaperworkMailings.Checked = True
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Me.rdbPhoneCallsToMake.Checked = True
            Case Enumerations.AppointmentCategories.Administrative
                Me.rdbAdministrative.Checked = True
            Case Enumerations.AppointmentCategories.Other
                Me.rdbOther.Checked = True
            Case Enumerations.AppointmentCategories.Personal
                Me.rdbPersonal.Checked = True
        End Select
    End Sub

    ''' <summary>
    ''' None restores the remembered custom values; every other category takes its colours from
    ''' ScheduleHelper and fixed font flags, bold for AppointmentsMeetings and italic for Personal.
    ''' Each case also sets the image index and mCategoryTag, which later drive the prefix, the task
    ''' type and the stored Category.
    ''' </summary>
    Private Sub SetCategoryValues(ByVal category As Enumerations.AppointmentCategories)
        Select Case category
            Case Enumerations.AppointmentCategories.None
                Me.lblBkgColor.BackColor = mBkgColor
                Me.lblFrgColor.BackColor = mFrgColor
                Me.lblBorderColor.BackColor = mBorderColor

                Me.chkItalic.Checked = mFontItalic
                Me.chkBold.Checked = mFontBold
                Me.chkStrikeout.Checked = mFontStrikeout
                Me.chkUnderline.Checked = mFontUnderline

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.None)
                mCategoryTag = Enumerations.AppointmentCategories.None
            Case Enumerations.AppointmentCategories.Administrative
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.Administrative)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.Administrative)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.Administrative)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.Administrative)
                mCategoryTag = Enumerations.AppointmentCategories.Administrative
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.AppointmentsMeetings)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.AppointmentsMeetings)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.AppointmentsMeetings)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = True
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.AppointmentsMeetings)
                mCategoryTag = Enumerations.AppointmentCategories.AppointmentsMeetings
            Case Enumerations.AppointmentCategories.EmailsToSend
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.EmailsToSend)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.EmailsToSend)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.EmailsToSend)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.EmailsToSend)
                mCategoryTag = Enumerations.AppointmentCategories.EmailsToSend
            Case Enumerations.AppointmentCategories.Other
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.Other)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.Other)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.Other)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.Other)
                mCategoryTag = Enumerations.AppointmentCategories.Other
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.PaperworkMailings)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.PaperworkMailings)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.PaperworkMailings)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.PaperworkMailings)
                mCategoryTag = Enumerations.AppointmentCategories.PaperworkMailings
            Case Enumerations.AppointmentCategories.Personal
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.Personal)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.Personal)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.Personal)

                Me.chkItalic.Checked = True
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.Personal)
                mCategoryTag = Enumerations.AppointmentCategories.Personal
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Me.lblBkgColor.BackColor = ScheduleHelper.GetBackgroundColor(Enumerations.AppointmentCategories.PhoneCallsToMake)
                Me.lblFrgColor.BackColor = ScheduleHelper.GetForegroundColor(Enumerations.AppointmentCategories.PhoneCallsToMake)
                Me.lblBorderColor.BackColor = ScheduleHelper.GetBorderColor(Enumerations.AppointmentCategories.PhoneCallsToMake)

                Me.chkItalic.Checked = False
                Me.chkBold.Checked = False
                Me.chkStrikeout.Checked = False
                Me.chkUnderline.Checked = False

                mImageIndex = ScheduleHelper.GetAppointmentImageIndex(Enumerations.AppointmentCategories.PhoneCallsToMake)
                mCategoryTag = Enumerations.AppointmentCategories.PhoneCallsToMake
        End Select
    End Sub

    ''' <summary>
    ''' A new appointment opens with the cursor in the subject.
    ''' </summary>
    Private Sub AppointmentForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If mIsNew Then txtSubject.Select()
    End Sub

    ''' <summary>
    ''' After the modal client form closes, the CUSTOMER query is run again so a client added there
    ''' appears; the combo and its ID mirror list are refilled together.
    ''' </summary>
    Private Sub btnNewClient_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewClient.Click
        Dim frmClient As frmClientsV2 = New frmClientsV2(Nothing, 0, Nothing, Nothing, False)

        frmClient.ShowDialog()   'was .Show() "modeless"
        frmClient.Dispose()
        Dim objBusinessObj As New BusinessObject(frmMain.objCulture, "TASK", frmMain.objCulture.DatabaseConnString)
        'populate combobox and create mirror arraylist of client IDs for referencing
        objBusinessObj.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName", cboClient, mobjClientIDs, frmMain.objCulture.DatabaseConnString, True)
        ' Any selection made before the refill has to be chosen again from the new list.
        objBusinessObj = Nothing
    End Sub

    ''' <summary>
    ''' A reminder depends on a task, so it is enabled only with one and unchecked when the task
    ''' option is cleared.
    ''' </summary>
    Private Sub chkCreateTask_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkCreateTask.CheckedChanged

        chkReminder.Enabled = chkCreateTask.Checked

        If chkCreateTask.Checked = False Then chkReminder.Checked = False

        mHasChanged = True
    End Sub

#End Region

End Class
