' Rebuilds a client's auto-created follow-up tasks, reminders and calendar appointments from the
' MASTERCLIENTTASKS templates, grouped under four date-based types: listing, sale, possession and
' purchase. The shared RunRealRemind overloads narrow step by step: one form walks every CUSTOMER
' ID, one turns on all four types, and the six-flag form first deletes earlier auto-created rows
' and appointments for the chosen types, then calls Enable once per type. Enable takes each
' template's due date from the client's home or buyer record, saves a task, and can add a reminder
' one day earlier and a calendar appointment. Appointments are stored as XML in SCHEDULE. Each
' erase or create loads every row into a Janus Schedule, edits it, and writes the whole set back.
' The appointment Tag "ClientID|TypeName" is the only link between creating an appointment and
' erasing it later.
#Region " IMPORTS STATEMENTS "
Imports System.Data.OleDb
Imports DorvaTor.DataOperations
#End Region

Public Class RealRemind

    ''' <summary>
    ''' Connection string used by Enable and GetTaskDueDate. CreateReminder, CreateScheduleItem and
    ''' the erase routine connect through frmMain.objCulture.DatabaseConnString instead.
    ''' </summary>
    Private m_strDataConnString As String = ""

#Region " REGION: NEW_INSTANCE "
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()
        m_strDataConnString = argDataConnString
    End Sub

#End Region

#Region "Overloaded Methods to RunRealRemind"
    ''' <summary>
    ''' Runs the full rebuild for every customer. The CUSTOMER reader stays open while each client
    ''' is processed on its own connections. The Finally block closes the reader and connection even
    ''' if one client's run throws, which stops the loop.
    ''' </summary>
    Public Shared Sub RunRealRemind(ByVal argDataConnString As String)
        Dim objDA As New DataAccess(argDataConnString)
        Dim rs As OleDbDataReader
        rs = objDA.blnExecuteSQL("SELECT ID FROM CUSTOMER", False)

        Try
            While rs.Read
                ' The ID field is passed to a String parameter, so Visual Basic converts it
                ' implicitly.
                Call RunRealRemind(rs("ID"), argDataConnString)
            End While
        Finally
            rs.Close()
            rs = Nothing
            objDA.Close()
            objDA = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Default entry point: all four date types are turned on.
    ''' </summary>
    Public Shared Sub RunRealRemind(ByVal ClientID As String, ByVal argDataConnString As String)
        Call RunRealRemind(ClientID, argDataConnString, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Deleting before creating lets this run again without piling up duplicate auto-created items.
    ''' Only the types switched on here are cleared and recreated.
    ''' </summary>
    Public Shared Sub RunRealRemind(ByVal ClientID As String, ByVal argDataConnString As String, ByVal EnableListingDateTasks As Boolean, ByVal EnablePossessionDateTasks As Boolean, ByVal EnableSaleDateTasks As Boolean, ByVal EnabledPurchaseDateTasks As Boolean)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim RealRemindTypeIDs As String = ""

        Dim objRealRemind As New RealRemind(argDataConnString)

        'First retrieve all earlier auto-created tasks for this client
        'and erase them before creating new ones:
        If EnableListingDateTasks Then RealRemindTypeIDs = RealRemindTypeIDs + "'Listing Date',"
        ' Each enabled type adds a quoted name and a comma. With listing and sale on, the result
        ' is "'Listing Date','Date of Sale',", ready for the IN list after trimming.
        If EnableSaleDateTasks Then RealRemindTypeIDs = RealRemindTypeIDs + "'Date of Sale',"
        If EnablePossessionDateTasks Then RealRemindTypeIDs = RealRemindTypeIDs + "'Possession Date',"
        If EnabledPurchaseDateTasks Then RealRemindTypeIDs = RealRemindTypeIDs + "'Date of Purchase',"

        Dim objDeleteDA As New DataAccess(argDataConnString)

        ' With every flag off, all auto-created tasks and reminders for the client are removed,
        ' whatever their type. The erase call below then relies on its optional flags defaulting
        ' to False, so no appointment Tag matches.
        If RealRemindTypeIDs = "" Then
            ' The client ID becomes a double-quoted Jet string literal, with any embedded double
            ' quote doubled.
            objDeleteDA.blnExecuteSQL("DELETE * FROM TASK WHERE ClientID = """ + Replace(ClientID, """", """""") + """ AND IsAutoCreated = True", False)
            objDeleteDA.blnExecuteSQL("DELETE * FROM REMINDER WHERE ClientID = """ + Replace(ClientID, """", """""") + """ AND IsAutoCreated = True", False)
            Call EraseAutoCreatedScheduleAppointments(ClientID)
        Else
            ' Trimming the trailing comma turns "'Listing Date','Date of Sale'," into "'Listing
            ' Date','Date of Sale'" for the IN clause.
            RealRemindTypeIDs = RealRemindTypeIDs.Trim(","c) 'Remove any extraneous commas still present in the string
            ' Goes through the template to its type name, so only auto-created tasks whose
            ' MasterTaskID points to a template of a selected type are deleted. Auto-created tasks
            ' of other types stay.
            objDeleteDA.blnExecuteSQL("DELETE TASK.*, TASK.IsAutoCreated, REALREMINDTYPE.Name " + _
                                                       "FROM REALREMINDTYPE INNER JOIN (TASK INNER JOIN MASTERCLIENTTASKS ON TASK.MasterTaskID = MASTERCLIENTTASKS.ID) ON REALREMINDTYPE.ID = MASTERCLIENTTASKS.RealRemindTypeID " + _
                                                       "WHERE TASK.ClientID = """ + Replace(ClientID, """", """""") + """ AND TASK.IsAutoCreated=True AND REALREMINDTYPE.Name In (" + RealRemindTypeIDs + ")", False)
            ' Reminders are filtered the same way as tasks, through their MasterTaskID template.
            objDeleteDA.blnExecuteSQL("DELETE REMINDER.*, REMINDER.IsAutoCreated, REALREMINDTYPE.Name " + _
                                                       "FROM REALREMINDTYPE INNER JOIN (REMINDER INNER JOIN MASTERCLIENTTASKS ON REMINDER.MasterTaskID = MASTERCLIENTTASKS.ID) ON REALREMINDTYPE.ID = MASTERCLIENTTASKS.RealRemindTypeID " + _
                                                       "WHERE REMINDER.ClientID = """ + Replace(ClientID, """", """""") + """ AND REMINDER.IsAutoCreated=True AND REALREMINDTYPE.Name In (" + RealRemindTypeIDs + ")", False)
            ' Passing the flags limits appointment removal to Tags ending in the selected type
            ' names.
            Call EraseAutoCreatedScheduleAppointments(ClientID, EnableListingDateTasks, EnablePossessionDateTasks, EnableSaleDateTasks, EnabledPurchaseDateTasks)
        End If

        objDeleteDA.Close()
        objDeleteDA = Nothing

        'Then go create new tasks for this client based on the current realremind settings
        If EnableListingDateTasks Then objRealRemind.Enable(ClientID, Culture.GetTextField("REALREMINDTYPE", "ID", "NAME = ""Listing Date""", argDataConnString, "", ""))
        If EnablePossessionDateTasks Then objRealRemind.Enable(ClientID, Culture.GetTextField("REALREMINDTYPE", "ID", "NAME = ""Possession Date""", argDataConnString, "", ""))
        If EnableSaleDateTasks Then objRealRemind.Enable(ClientID, Culture.GetTextField("REALREMINDTYPE", "ID", "NAME = ""Date of Sale""", argDataConnString, "", ""))
        If EnabledPurchaseDateTasks Then objRealRemind.Enable(ClientID, Culture.GetTextField("REALREMINDTYPE", "ID", "NAME = ""Date of Purchase""", argDataConnString, "", ""))

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        objRealRemind = Nothing
        ' The schedule was written above; the open Calendar tab reloads it before its next save.
        frmMain.RefreshTab("Calendar")
    End Sub

#End Region

    ''' <summary>
    ''' Creates one task per template of the given type, dated from this client's record. It returns
    ''' early when MASTERCLIENTTASKS has no rows.
    ''' </summary>
    Public Sub Enable(ByVal ClientID As String, ByVal RealRemindTypeID As String)
        If Culture.GetRecordCount("MASTERCLIENTTASKS", "1=1", m_strDataConnString) <= 0 Then
            'There is no Task Master Table yet, let's just leave and leave RealRemind disabled:
            Exit Sub
        End If

        Dim objDA As New DataAccess(m_strDataConnString)
        Dim rs As OleDbDataReader
        ' One Task object is reused for every template. Only its ObjectID is reset per row.
        Dim objNewTask As New Task(frmMain.objCulture)
        Dim NewTaskDueDate As Date
        Dim NewTaskDescr As String
        Dim NewTaskName As String
        Dim NewTaskMasterID As String
        Dim NewTaskTypeID As String
        Dim NewTaskPriorityID As String
        Dim NewTaskSeverityID As String
        Dim IncludeReminder As Boolean

        ' Loads the templates whose RealRemindTypeID matches. The reader stays open across the
        ' save calls inside the loop.
        rs = objDA.blnExecuteSQL("SELECT * FROM MASTERCLIENTTASKS WHERE RealRemindTypeID = """ + Replace(RealRemindTypeID, """", """""") + """", False)
        Do While rs.Read
            ' A fresh GUID per row gives each saved task its own ID. CreateReminder also reuses
            ' this ID as the reminder's TaskID.
            objNewTask.ObjectID = System.Guid.NewGuid.ToString()
            NewTaskName = rs("Name")
            NewTaskTypeID = rs("TypeID")
            NewTaskDescr = rs("Description")
            ' The row's RealRemindTypeID equals the argument, so every template of one type gets
            ' the same due date.
            NewTaskDueDate = GetTaskDueDate(rs("RealRemindTypeID"), ClientID)
            NewTaskPriorityID = rs("PriorityID")
            NewTaskSeverityID = rs("SeverityID")
            NewTaskMasterID = rs("ID")
            ' Values are passed as one positional literal list. Dates are put into text inside
            ' CDATE(...) so the database parses them. Now() is used for both timestamp slots, and
            ' the text REALREMIND appears in the two slots beside them.
            objNewTask.Save("""" + Replace(NewTaskName, """", """""") + """,""" + Replace(ClientID, """", """""") + """,""" + Replace(NewTaskDescr, """", """""") + """,""" + NewTaskTypeID + """,CDATE(""" + NewTaskDueDate + """), """ + NewTaskPriorityID + """,""" + NewTaskSeverityID + """, CDATE(""" + Now() + """), ""REALREMIND"", CDATE(""" + Now() + """), ""REALREMIND"", False, True, """ + NewTaskMasterID + """")

            IncludeReminder = rs("IncludeReminder")
            If IncludeReminder Then
                ' The reminder is dated one day before the task. A due date D gives a display date
                ' of D minus one day.
                Call CreateReminder(ClientID, NewTaskName, NewTaskDescr, NewTaskDueDate.AddDays(-1), NewTaskMasterID, objNewTask.ObjectID)
            End If
            ' The type's name is passed as the descriptor, so the appointment Tag becomes, for
            ' example, "ClientID|Listing Date", which is exactly what the erase routine matches.
            If rs("IncludeScheduleItem") Then
                Call CreateScheduleItem(ClientID, NewTaskName, NewTaskDescr, NewTaskDueDate, NewTaskMasterID, Culture.GetTextField("REALREMINDTYPE", "Name", "ID=""" & rs("RealRemindTypeID") & """", frmMain.objCulture.DatabaseConnString, "", ""))
            End If
        Loop
        ' The reader and connection are closed only after the loop. An exception thrown inside the
        ' loop skips these lines.
        rs.Close()
        rs = Nothing
        objDA.Close()
        objDA = Nothing
    End Sub

    ''' <summary>
    ''' The values follow Reminder's ColumnList order. PlaySound is True, Displayed is False and
    ''' IsAutoCreated is True, so the new reminder counts as unshown and is deleted by a later
    ''' rebuild.
    ''' </summary>
    Private Sub CreateReminder(ByVal ClientID As String, ByVal ReminderName As String, _
                                    ByVal Description As String, ByVal DisplayDate As Date, _
                                    ByVal MasterClientTaskID As String, ByVal TaskID As String)
        Dim objTmpReminder As New Reminder(frmMain.objCulture)
        ' ToShortDateString drops the time, so the reminder becomes due at the start of the day
        ' before the task. That is when DisplayReminders' DisplayDate <= Now() test first includes
        ' it.
        objTmpReminder.Save("""" + Replace(ReminderName, """", """""") + """, """ + Replace(Description, """", """""") + """, """ + Replace(ClientID, """", """""") + """, CDATE(""" + DisplayDate.ToShortDateString + """), True, False, True, """ + MasterClientTaskID + """, """ + TaskID + """")
    End Sub

    ''' <summary>
    ''' Removes a client's auto-created appointments whose Tag ends in one of the enabled type
    ''' names. It loads every SCHEDULE row, deletes the matches, and writes the combined appointment
    ''' set back.
    ''' </summary>
    Private Shared Sub EraseAutoCreatedScheduleAppointments(ByVal ClientID As String, Optional ByVal EnableListingDateTasks As Boolean = False, Optional ByVal EnablePossessionDateTasks As Boolean = False, Optional ByVal EnableSaleDateTasks As Boolean = False, Optional ByVal EnabledPurchaseDateTasks As Boolean = False)
        Dim schDropList As New Janus.Windows.Schedule.Schedule

        'Load the Schedule appointments from the data file:
        Dim objDARecords As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim readerScheduleRecords As OleDbDataReader
        Try
            readerScheduleRecords = objDARecords.blnExecuteSQL("SELECT ScheduleDataXML FROM SCHEDULE;", False)

            If Not readerScheduleRecords Is Nothing Then
                While readerScheduleRecords.Read()
                    ' Empty or null XML rows are skipped. Stored text goes through AddDblQuotes
                    ' before it is parsed, paired with the RemoveDblQuotes applied when it is
                    ' written.
                    If DataAccess.DBNz(readerScheduleRecords("ScheduleDataXML")) <> "" Then schDropList.LoadAppointments(ScheduleHelper.GetXMLStream(ScheduleHelper.AddDblQuotes((DataAccess.DBNz(readerScheduleRecords("ScheduleDataXML"))))))
                End While
            Else
                ' A null reader or a read exception ends the routine before anything is written
                ' back.
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        Finally
            objDARecords.Close()
            objDARecords = Nothing
        End Try

        'Create a list of Schedule Appointments to be deleted by traversing the entire collection and
        'checking for any with a matching ClientID-TaskDescriptor combination in the Tag property
        Dim alDeleteAppointmentKeys As New ArrayList
        Dim schedAppointmentKey As String
        ' Keys are collected first and deleted in a second loop, because deleting while indexing
        ' by position would shift later appointments and skip some.
        For l As Integer = 0 To schDropList.Appointments.Count - 1
            ' The match is an exact string comparison against "ClientID|Listing Date", the format
            ' CreateScheduleItem writes.
            If EnableListingDateTasks AndAlso schDropList.Appointments(l).Tag = ClientID + "|" + "Listing Date" Then
                alDeleteAppointmentKeys.Add(schDropList.Appointments(l).Key)
            End If

            If EnablePossessionDateTasks AndAlso schDropList.Appointments(l).Tag = ClientID + "|" + "Possession Date" Then
                alDeleteAppointmentKeys.Add(schDropList.Appointments(l).Key)
            End If

            If EnableSaleDateTasks AndAlso schDropList.Appointments(l).Tag = ClientID + "|" + "Date of Sale" Then
                alDeleteAppointmentKeys.Add(schDropList.Appointments(l).Key)
            End If

            If EnabledPurchaseDateTasks AndAlso schDropList.Appointments(l).Tag = ClientID + "|" + "Date of Purchase" Then
                alDeleteAppointmentKeys.Add(schDropList.Appointments(l).Key)
            End If
        Next

        'Now go loop through the Keys of each Appointment to be deleted and delete them
        For Each schedAppointmentKey In alDeleteAppointmentKeys
            ' Appointments are removed by their key, which stays valid while others are deleted.
            schDropList.Appointments(schedAppointmentKey).Delete()
        Next

        Dim objStatementConstructor As New System.Text.StringBuilder
        objStatementConstructor.Length = 0


        Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)

        ' An existing schedule is overwritten, otherwise a new row is inserted. The UPDATE has no
        ' WHERE clause, so every SCHEDULE row receives the same merged XML produced by loading all
        ' rows above.
        If (ScheduleHelper.ScheduleExists()) Then
            Try
                objStatementConstructor.Append("UPDATE SCHEDULE SET SCHEDULE.ScheduleDataXML = """)
                objStatementConstructor.Append(ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(schDropList)))
                objStatementConstructor.Append(""";")
                objDA.blnExecuteSQL(objStatementConstructor.ToString(), False)
            Catch eX As Exception
                ' Save errors appear in a message box and are not rethrown, so RunRealRemind
                ' carries on and creates new items anyway.
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objDA.Close()
                objDA = Nothing
            End Try
        Else
            Try
                ' The first schedule row gets a new GUID as its ID, with the serialized
                ' appointments as its XML.
                objStatementConstructor.Append("INSERT INTO SCHEDULE (ID, ScheduleDataXML) VALUES (""")
                objStatementConstructor.Append(System.Guid.NewGuid.ToString())
                objStatementConstructor.Append(""", """)
                objStatementConstructor.Append(ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(schDropList)))
                objStatementConstructor.Append(""");")
                objDA.blnExecuteSQL(objStatementConstructor.ToString(), False)
            Catch eX As Exception
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objDA.Close()
                objDA = Nothing
            End Try
        End If

        schDropList = Nothing
    End Sub

    ''' <summary>
    ''' Adds one appointment to the stored schedule using the same load, edit and write-back cycle
    ''' as the erase routine. The Tag is the key that erasure matches later.
    ''' </summary>
    Private Sub CreateScheduleItem(ByVal ClientID As String, ByVal ScheduleTitle As String, _
                             ByVal ScheduleDescription As String, ByVal AppointmentDate As Date, _
                             ByVal MasterTaskID As String, ByVal RealRemindTypeDescriptor As String)

        Dim schDropList As New Janus.Windows.Schedule.Schedule
        Dim objNewAppointment As Janus.Windows.Schedule.ScheduleAppointment

        'Load the Schedule appointments from the data file:
        Dim objDARecords As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim readerScheduleRecords As OleDbDataReader
        Try
            readerScheduleRecords = objDARecords.blnExecuteSQL("SELECT ScheduleDataXML FROM SCHEDULE;", False)

            If Not readerScheduleRecords Is Nothing Then
                While readerScheduleRecords.Read()
                    If DataAccess.DBNz(readerScheduleRecords("ScheduleDataXML")) <> "" Then schDropList.LoadAppointments(ScheduleHelper.GetXMLStream(ScheduleHelper.AddDblQuotes((DataAccess.DBNz(readerScheduleRecords("ScheduleDataXML"))))))
                End While
            Else
                ' If the schedule cannot be read, no appointment is added and nothing is saved.
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        Finally
            objDARecords.Close()
            objDARecords = Nothing
        End Try

        'Create the new Appointment:
        objNewAppointment = New Janus.Windows.Schedule.ScheduleAppointment( _
                                AppointmentDate, AppointmentDate.AddHours(1))
        ' The appointment starts at the due date and lasts one hour. A date-only due date
        ' therefore gives a midnight-to-1:00 slot.
        objNewAppointment.Description = ScheduleTitle
        objNewAppointment.AllDayEvent = False
        objNewAppointment.Text = ScheduleDescription
        ' The Tag format "ClientID|TypeName" must stay in step with the comparisons in
        ' EraseAutoCreatedScheduleAppointments.
        objNewAppointment.Tag = ClientID + "|" + RealRemindTypeDescriptor

        'Add it to the appointments list:
        schDropList.Appointments.Add(objNewAppointment)

        Dim objStatementConstructor As New System.Text.StringBuilder
        objStatementConstructor.Length = 0


        Dim objDA As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)

        ' The save logic is the same as in the erase routine: UPDATE every row when a schedule
        ' exists, otherwise INSERT one new row.
        If (ScheduleHelper.ScheduleExists()) Then
            Try
                objStatementConstructor.Append("UPDATE SCHEDULE SET SCHEDULE.ScheduleDataXML = """)
                objStatementConstructor.Append(ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(schDropList)))
                objStatementConstructor.Append(""";")
                objDA.blnExecuteSQL(objStatementConstructor.ToString(), False)
            Catch eX As Exception
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objDA.Close()
                objDA = Nothing
            End Try
        Else
            Try
                objStatementConstructor.Append("INSERT INTO SCHEDULE (ID, ScheduleDataXML) VALUES (""")
                objStatementConstructor.Append(System.Guid.NewGuid.ToString())
                objStatementConstructor.Append(""", """)
                objStatementConstructor.Append(ScheduleHelper.RemoveDblQuotes(ScheduleHelper.ToXML(schDropList)))
                objStatementConstructor.Append(""");")
                objDA.blnExecuteSQL(objStatementConstructor.ToString(), False)
            Catch eX As Exception
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objDA.Close()
                objDA = Nothing
            End Try
        End If

        objNewAppointment = Nothing

        schDropList = Nothing
    End Sub

    ''' <summary>
    ''' Turns a type ID into a date by first looking up the type's name, then reading the matching
    ''' field for this client. Listing, sale and possession dates come from CUSTOMER_HOME, and the
    ''' purchase date comes from CUSTOMER_BUYER.
    ''' </summary>
    Private Function GetTaskDueDate(ByVal RealRemindTypeID As String, ByVal ClientID As String) As Date
        Dim TaskName As String = Culture.GetTextField("REALREMINDTYPE", "Name", "ID = """ + Replace(RealRemindTypeID, """", """""") + """", m_strDataConnString, "", "")
        Select Case TaskName
            Case "Listing Date"
                GetTaskDueDate = Culture.GetDateField("CUSTOMER_HOME", "HomeListingDate", "CustomerID = """ + Replace(ClientID, """", """""") + """", m_strDataConnString, "")
            Case "Date of Sale"
                GetTaskDueDate = Culture.GetDateField("CUSTOMER_HOME", "HomeSaleDate", "CustomerID = """ + Replace(ClientID, """", """""") + """", m_strDataConnString, "")
            Case "Date of Purchase"
                GetTaskDueDate = Culture.GetDateField("CUSTOMER_BUYER", "PurchaseDate", "CustomerID = """ + Replace(ClientID, """", """""") + """", m_strDataConnString, "")
            Case "Possession Date"
                GetTaskDueDate = Culture.GetDateField("CUSTOMER_HOME", "PossessionDate", "CustomerID = """ + Replace(ClientID, """", """""") + """", m_strDataConnString, "")
            ' A type name outside the four known ones falls back to the current time, so its tasks
            ' are due immediately.
            Case Else
                GetTaskDueDate = Now()
        End Select
    End Function

End Class
