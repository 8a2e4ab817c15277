Imports System.Data.OleDb
Imports System.Text
Imports Janus.Windows.Schedule

''' <summary>
''' A list of the open tasks (TASK rows) of one task type group, for every client or for one. A
''' task is edited in the appointment form through its calendar entry (the appointment whose Key
''' is the task's ID); Mark Complete moves it to the Completed Tasks list.
''' </summary>
Public Class tabTasks
    Inherits tabRecordList

    Private ReadOnly mTaskGroup As Enumerations.TaskTypeGroups
    Private ReadOnly mstrClientID As String
    Private ReadOnly mblnCompleted As Boolean

    Public Sub New(ByVal TaskGroup As Enumerations.TaskTypeGroups, ByVal clientID As String)
        Me.New(TaskGroup, clientID, False)
    End Sub

    ''' <summary>
    ''' The page key is the one ScheduleHelper.RefreshTasksTabs looks for; a client's list adds
    ''' the client's name, so that it gets a page of its own.
    ''' </summary>
    Protected Sub New(ByVal TaskGroup As Enumerations.TaskTypeGroups, ByVal clientID As String, ByVal Completed As Boolean)
        MyBase.New(Caption(TaskGroup, clientID, Completed))
        InitializeComponent()
        mTaskGroup = TaskGroup
        mstrClientID = If(clientID, "")
        mblnCompleted = Completed
        toolNew.Visible = Not Completed
        toolComplete.Visible = Not Completed
        RefreshGrid(True)
    End Sub

    Private Shared Function Caption(ByVal TaskGroup As Enumerations.TaskTypeGroups, ByVal clientID As String, ByVal Completed As Boolean) As String
        Dim strCaption As String = "Completed Tasks"
        If Not Completed Then
            Select Case TaskGroup
                Case Enumerations.TaskTypeGroups.AppointmentsAndMeetings
                    strCaption = "Appointments && Meetings"
                Case Enumerations.TaskTypeGroups.PhoneCallsToMake
                    strCaption = "Phone Calls To Make"
                Case Enumerations.TaskTypeGroups.EmailsToSend
                    strCaption = "Emails To Send"
                Case Enumerations.TaskTypeGroups.PaperworkAndMailings
                    strCaption = "Paperwork && Mailings"
                Case Else
                    strCaption = "Task List"
            End Select
        End If
        If Not String.IsNullOrEmpty(clientID) Then strCaption &= " - " & ClientName(clientID)
        Return strCaption
    End Function

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New StringBuilder
        sbSQL.Append("SELECT TASK.ID AS [ID], TASK.DueDate AS [Due Date], TASK.Name AS [Task Name], TASKTYPE.TypeName AS [Type], ")
        sbSQL.Append("CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], PRIORITY.Priority AS [Priority], TASK.Description AS [Description] ")
        sbSQL.Append("FROM ((TASK LEFT JOIN CUSTOMER ON TASK.ClientID = CUSTOMER.ID) LEFT JOIN TASKTYPE ON TASK.TypeID = TASKTYPE.ID) LEFT JOIN PRIORITY ON TASK.PriorityID = PRIORITY.ID ")
        Dim strTypeSQL As String = rptTaskList.GetTaskTypeSpecificSQL(mTaskGroup)
        sbSQL.Append(strTypeSQL)
        sbSQL.Append(If(strTypeSQL = "", "WHERE ", "AND ") & "TASK.Complete = " & If(mblnCompleted, "True", "False") & " ")
        If mstrClientID <> "" Then
            sbSQL.Append("AND TASK.ClientID = ? ")
        End If
        sbSQL.Append("ORDER BY TASK.DueDate;")

        If mstrClientID = "" Then
            ListSQL = sbSQL.ToString()
            FillGrid(gridRecords, sbSQL.ToString(), "Task")
        Else
            ' The export takes SQL alone, with no place for the client's ID.
            ListSQL = ""
            FillGrid(gridRecords, sbSQL.ToString(), "Task", mstrClientID)
        End If
    End Sub

#Region "New, edit, complete, delete"

    ''' <summary>
    ''' A new appointment in the calendar that creates a task, in this list's category.
    ''' </summary>
    Public Overrides Sub NewRecord()
        If mblnCompleted Then Exit Sub
        Dim objSchedule As Janus.Windows.Schedule.Schedule = LoadSchedule()
        If objSchedule Is Nothing Then Exit Sub
        Dim datStart As Date = Now.Date.AddHours(Now.Hour + 1)
        Dim objAppointment As New ScheduleAppointment(datStart, datStart.AddMinutes(30))
        objAppointment.SetValue("Category", CategoryOfGroup())
        Dim frm As New AppointmentForm
        frm.chkCreateTask.Checked = True
        If frm.CreateAppointmentForm(objSchedule, datStart, objAppointment.Duration, objAppointment, True) = DialogResult.OK Then
            ScheduleHelper.SaveSchedule(objSchedule)
        End If
        RefreshTaskLists()
    End Sub

    ''' <summary>
    ''' Opens the appointment form on the task's calendar entry. A task that has none (made by
    ''' RealRemind, say) gets one at its due date, carrying its name, client and category.
    ''' </summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Dim strID As String = colIDs(0)

        Dim objSchedule As Janus.Windows.Schedule.Schedule = LoadSchedule()
        If objSchedule Is Nothing Then Exit Sub
        Dim objAppointment As ScheduleAppointment
        If objSchedule.Appointments.Contains(strID) Then
            objAppointment = objSchedule.Appointments(strID)
        Else
            Dim objRow As DataRow = TaskRow(strID)
            If objRow Is Nothing Then Exit Sub
            Dim datDue As Date = If(IsDBNull(objRow("DueDate")), Now, CDate(objRow("DueDate")))
            objAppointment = New ScheduleAppointment(datDue, datDue.AddMinutes(30))
            objAppointment.Key = strID
            objAppointment.Text = DataAccess.DBNz(objRow("Name"))
            objAppointment.Description = DataAccess.DBNz(objRow("Description"))
            objAppointment.SetValue("TaskID", strID)
            objAppointment.SetValue("ClientID", DataAccess.DBNz(objRow("ClientID")))
            objAppointment.SetValue("Category", ScheduleHelper.GetScheduleCategory(DataAccess.DBNz(objRow("TypeName"))))
        End If

        Dim frm As New AppointmentForm
        If frm.CreateAppointmentForm(objSchedule, objAppointment.StartTime, objAppointment.Duration, objAppointment, False) = DialogResult.OK Then
            ScheduleHelper.SaveSchedule(objSchedule)
        End If
        RefreshTaskLists()
    End Sub

    ''' <summary>
    ''' Marks the selected tasks complete (their calendar entries are struck out), which moves
    ''' them from the open lists to Completed Tasks.
    ''' </summary>
    Public Sub CompleteTasks()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        For Each strID As String In colIDs
            ExecuteCommand("UPDATE TASK SET Complete = True, LastUpdatedDate = ? WHERE ID = ?", Now, strID)
            ScheduleHelper.MarkAppointmentComplete(strID)
        Next
        RefreshTaskLists()
    End Sub

    ''' <summary>
    ''' Deletes the selected tasks with their reminders and calendar entries.
    ''' </summary>
    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected task(s), with their reminders and calendar entries") Then Exit Sub

        Dim objSchedule As Janus.Windows.Schedule.Schedule = LoadSchedule()
        For Each strID As String In colIDs
            Dim objTask As New Task(frmMain.objCulture)
            objTask.ObjectID = strID
            objTask.Delete()
            ExecuteCommand("DELETE FROM REMINDER WHERE TaskID = ?", strID)
            If objSchedule IsNot Nothing Then ScheduleHelper.DeleteAppointmentByID(objSchedule, strID)
        Next
        If objSchedule IsNot Nothing AndAlso ScheduleHelper.ScheduleExists() Then ScheduleHelper.SaveSchedule(objSchedule)
        RefreshTaskLists()
        ScheduleHelper.RefreshRemindersTabs()
    End Sub

#End Region

    ''' <summary>
    ''' This list and every other open task list, the completed one and the dashboard.
    ''' </summary>
    Private Sub RefreshTaskLists()
        RefreshGrid()
        For Each objTab As tabTabBase In frmMain.tabBaseCollection.Values
            If objTab IsNot Me AndAlso (TypeOf objTab Is tabTasks OrElse TypeOf objTab Is tabDashboard) Then objTab.RefreshMe()
        Next
    End Sub

    Private Shared Function LoadSchedule() As Janus.Windows.Schedule.Schedule
        Dim objSchedule As New Janus.Windows.Schedule.Schedule
        ' Nothing when the stored calendar could not be read, so it is not written back emptied.
        If ScheduleHelper.ScheduleExists() AndAlso Not ScheduleHelper.GetAppointments(objSchedule) Then Return Nothing
        Return objSchedule
    End Function

    Private Shared Function TaskRow(ByVal argID As String) As DataRow
        Dim objTable As DataTable = QueryTable("SELECT TASK.*, TASKTYPE.TypeName FROM TASK LEFT JOIN TASKTYPE ON TASK.TypeID = TASKTYPE.ID WHERE TASK.ID = ?", argID)
        If objTable.Rows.Count = 0 Then Return Nothing
        Return objTable.Rows(0)
    End Function

    Private Shared Sub ExecuteCommand(ByVal argSQL As String, ByVal ParamArray argValues() As Object)
        Using cn As New OleDbConnection(frmMain.objCulture.DatabaseConnString)
            cn.Open()
            Dim objCommand As New OleDbCommand(argSQL, cn)
            For Each objValue As Object In argValues
                objCommand.Parameters.AddWithValue("?", objValue)
            Next
            objCommand.ExecuteNonQuery()
        End Using
    End Sub

    Private Function CategoryOfGroup() As Enumerations.AppointmentCategories
        Select Case mTaskGroup
            Case Enumerations.TaskTypeGroups.AppointmentsAndMeetings
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case Enumerations.TaskTypeGroups.PhoneCallsToMake
                Return Enumerations.AppointmentCategories.PhoneCallsToMake
            Case Enumerations.TaskTypeGroups.EmailsToSend
                Return Enumerations.AppointmentCategories.EmailsToSend
            Case Enumerations.TaskTypeGroups.PaperworkAndMailings
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case Else
                Return Enumerations.AppointmentCategories.None
        End Select
    End Function

    Private Sub toolComplete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolComplete.Click
        CompleteTasks()
    End Sub

End Class
