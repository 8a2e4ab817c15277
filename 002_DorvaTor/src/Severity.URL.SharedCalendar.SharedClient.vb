Option Strict Off
Option Explicit On

''' <summary>
''' Shared helpers that keep the appointment calendar in the single XML column of the SCHEDULE table
''' and map appointment categories to display values.
''' </summary>
Public Class ScheduleHelper

    ''' <summary>
    ''' Colors come in sets of background, foreground and border per appointment category. They are
    ''' read only by GetBackgroundColor, GetForegroundColor and GetBorderColor below, and the NOCAT
    ''' set serves the None category.
    ''' </summary>
    Private Shared NOCAT_BCKGRND_COLOR As System.Drawing.Color = Color.White
    Private Shared NOCAT_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared NOCAT_BORDER_COLOR As System.Drawing.Color = Color.Blue

    Private Shared ADMINISTRATIVE_BCKGRND_COLOR As System.Drawing.Color = Color.White
    Private Shared ADMINISTRATIVE_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared ADMINISTRATIVE_BORDER_COLOR As System.Drawing.Color = Color.Black

    Private Shared APPOINTMENTSMEETINGS_BCKGRND_COLOR As System.Drawing.Color = Color.LightSalmon
    Private Shared APPOINTMENTSMEETINGS_FOREGND_COLOR As System.Drawing.Color = Color.White
    Private Shared APPOINTMENTSMEETINGS_BORDER_COLOR As System.Drawing.Color = Color.LightSalmon
   
    Private Shared EMAILSTOSEND_BCKGRND_COLOR As System.Drawing.Color = Color.LightGray
    Private Shared EMAILSTOSEND_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared EMAILSTOSEND_BORDER_COLOR As System.Drawing.Color = Color.DarkGray

    Private Shared PAPERWORKMAILINGS_BCKGRND_COLOR As System.Drawing.Color = Color.LightBlue
    Private Shared PAPERWORKMAILINGS_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared PAPERWORKMAILINGS_BORDER_COLOR As System.Drawing.Color = Color.DarkBlue

    Private Shared OTHER_BCKGRND_COLOR As System.Drawing.Color = Color.Orange
    Private Shared OTHER_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared OTHER_BORDER_COLOR As System.Drawing.Color = Color.DarkGray

    Private Shared PERSONAL_BCKGRND_COLOR As System.Drawing.Color = Color.PeachPuff
    Private Shared PERSONAL_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared PERSONAL_BORDER_COLOR As System.Drawing.Color = Color.BurlyWood

    Private Shared PHONECALLSTOMAKE_BCKGRND_COLOR As System.Drawing.Color = Color.LightGreen
    Private Shared PHONECALLSTOMAKE_FOREGND_COLOR As System.Drawing.Color = Color.Black
    Private Shared PHONECALLSTOMAKE_BORDER_COLOR As System.Drawing.Color = Color.DarkGreen


    ''' <summary>
    ''' Swaps every double quote for the marker token, because SaveSchedule places the XML inside a
    ''' double-quoted SQL literal; for example, id="1" becomes id=||&amp;quot;||1||&amp;quot;||.
    ''' </summary>
    Friend Shared Function RemoveDblQuotes(ByVal strXML As String) As String
        Return strXML.Replace(Chr(34), "||&quot;||")
    End Function

    ''' <summary>
    ''' Reverses RemoveDblQuotes; GetAppointments applies it to the stored text before the XML is
    ''' parsed, so the two must stay paired.
    ''' </summary>
    Friend Shared Function AddDblQuotes(ByVal strXML As String) As String
        Return strXML.Replace("||&quot;||", Chr(34))
    End Function

    ''' <summary>
    ''' Lets the control write all its appointments into a memory stream, then reads that stream
    ''' back as one string.
    ''' </summary>
    Friend Shared Function ToXML(ByRef objSchedule As Janus.Windows.Schedule.Schedule) As String
        Dim strmAppsIn As New System.IO.MemoryStream
        Dim srAppsIn As System.IO.StreamReader
        objSchedule.SaveAppointments(strmAppsIn)
        ' SaveAppointments leaves the position at the end, so without this rewind ReadToEnd would
        ' return an empty string.
        strmAppsIn.Seek(0, IO.SeekOrigin.Begin)
        srAppsIn = New System.IO.StreamReader(strmAppsIn)
        ToXML = srAppsIn.ReadToEnd
        strmAppsIn.Close()
    End Function

    ''' <summary>
    ''' Passes the SCHEDULE table, its ID column and an empty third argument to RecordExists.
    ''' SaveSchedule uses the answer to choose UPDATE or INSERT, and MarkAppointmentComplete uses it
    ''' to decide whether to load.
    ''' </summary>
    Friend Shared Function ScheduleExists() As Boolean
        Dim objData As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Return objData.RecordExists("SCHEDULE", "ID", "")
    End Function

    ''' <summary>
    ''' Encodes the text as UTF-8 into a memory stream that starts at position zero, ready for
    ''' LoadAppointments.
    ''' </summary>
    Friend Shared Function GetXMLStream(ByVal xmlData As String) As IO.Stream
        Dim byteArray() As Byte = System.Text.Encoding.UTF8.GetBytes(xmlData)
        Dim strmXMLInput As New IO.MemoryStream(byteArray)
        Return strmXMLInput
    End Function

    ''' <summary>
    ''' Persists the whole calendar as one XML text. A failure is shown in a message box and not
    ''' rethrown, and the connection is closed in both branches.
    ''' </summary>
    Friend Shared Sub SaveSchedule(ByRef objSchedule As Janus.Windows.Schedule.Schedule)

        Dim objData As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim strSQL As String

        If ScheduleExists() Then
            Try
                ' This UPDATE has no WHERE clause, so it writes the same XML into every SCHEDULE
                ' row.
                strSQL = "UPDATE SCHEDULE SET SCHEDULE.ScheduleDataXML = " & Chr(34) & RemoveDblQuotes(ToXML(objSchedule)) & Chr(34) & ";"
                objData.blnExecuteSQL(strSQL, False)
            Catch expThrown As Exception
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objData.Close()
                objData = Nothing
            End Try
        Else
            Try
                ' When no row exists, a new one is created with a fresh GUID as its ID.
                strSQL = "INSERT INTO SCHEDULE" _
                       & " (" _
                       & "ID, " _
                       & "ScheduleDataXML" _
                       & ") VALUES (" _
                       & Chr(34) & System.Guid.NewGuid.ToString & Chr(34) & ", " _
                       & Chr(34) & RemoveDblQuotes(ToXML(objSchedule)) & Chr(34) _
                       & ");"
                objData.blnExecuteSQL(strSQL, False)
            Catch expThrown As Exception
                MessageBox.Show("An error occurred while saving the Schedule data.", "Save Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Finally
                objData.Close()
                objData = Nothing
            End Try
        End If
        ' The open Calendar tab reloads, so that its next save keeps what was saved here.
        frmMain.RefreshTab("Calendar")

    End Sub

    ''' <summary>
    ''' Adds six custom fields to the control, each only when no field of that name is present yet,
    ''' so repeated calls on the same control add no duplicates. These names are the keys that
    ''' GetValue lookups, such as the one in AppointmentExistsByScheduleField, rely on.
    ''' </summary>
    Public Shared Sub RefreshCustomFields(ByRef objSchedule As Janus.Windows.Schedule.Schedule)

        ' CLIENT
        '***************************
        Dim ClientIDfield As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("ClientID")
        ClientIDfield.TypeCode = TypeCode.String
        If Not objSchedule.Fields.Contains("ClientID") Then objSchedule.Fields.Add(ClientIDfield)

        ' TASK
        '***************************
        Dim TaskIDField As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("TaskID")
        TaskIDField.TypeCode = TypeCode.String
        If Not objSchedule.Fields.Contains("TaskID") Then objSchedule.Fields.Add(TaskIDField)

        ' REMINDER
        '***************************
        Dim ReminderIDField As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("ReminderID")
        ReminderIDField.TypeCode = TypeCode.String
        If Not objSchedule.Fields.Contains("ReminderID") Then objSchedule.Fields.Add(ReminderIDField)

        ' APPOINTMENT
        '***************************
        Dim Category As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("Category")
        ' Category is the only field typed Int32; the other five hold strings.
        Category.TypeCode = TypeCode.Int32
        If Not objSchedule.Fields.Contains("Category") Then objSchedule.Fields.Add(Category)

        Dim AppointmentSnoozeField As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("ReminderSnooze")
        AppointmentSnoozeField.TypeCode = TypeCode.String
        If Not objSchedule.Fields.Contains("ReminderSnooze") Then objSchedule.Fields.Add(AppointmentSnoozeField)

        Dim AppointmentOutlookIDField As Janus.Windows.Schedule.ScheduleField = New Janus.Windows.Schedule.ScheduleField("OutlookID")
        AppointmentOutlookIDField.TypeCode = TypeCode.String
        If Not objSchedule.Fields.Contains("OutlookID") Then objSchedule.Fields.Add(AppointmentOutlookIDField)

        '***************************

    End Sub

    ''' <summary>
    ''' Checks every appointment with no early exit and returns True if any of them has the field
    ''' equal to Value, and False for an empty collection. For example, with TaskID values "A" and
    ''' "B", a search for "B" gives True. Under Option Strict Off the object returned by GetValue is
    ''' compared late-bound with the string.
    ''' </summary>
    Public Shared Function AppointmentExistsByScheduleField(ByRef ScheduleCtl As Janus.Windows.Schedule.Schedule, ByVal FieldName As String, ByVal Value As String) As Boolean
        Dim blnRetVal As Boolean = False
        For Each Appointment As Janus.Windows.Schedule.ScheduleAppointment In ScheduleCtl.Appointments
            If Appointment.GetValue(FieldName) = Value Then blnRetVal = True
        Next
        Return blnRetVal
    End Function

    ''' <summary>
    ''' Maps each category to an image index from 1 to 7; None and any value not listed get -1. For
    ''' example, PhoneCallsToMake gives 4.
    ''' </summary>
    Public Shared Function GetAppointmentImageIndex(ByVal Category As Enumerations.AppointmentCategories) As Integer
        Select Case Category
            Case Enumerations.AppointmentCategories.Administrative
                Return 5
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Return 1
            Case Enumerations.AppointmentCategories.EmailsToSend
                Return 2
            Case Enumerations.AppointmentCategories.None
                Return -1
            Case Enumerations.AppointmentCategories.Other
                Return 6
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Return 3
            Case Enumerations.AppointmentCategories.Personal
                Return 7
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Return 4
            Case Else
                Return -1
        End Select
    End Function

    ''' <summary>
    ''' Gives short labels such as "Phone" or "Paperwork"; None and any unlisted value give an empty
    ''' string.
    ''' </summary>
    Public Shared Function GetAppointmentCategoryDescription(ByVal Category As Enumerations.AppointmentCategories) As String
        Select Case Category
            Case Enumerations.AppointmentCategories.None
                Return ""
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Return "Appt"
            Case Enumerations.AppointmentCategories.EmailsToSend
                Return "Email"
            Case Enumerations.AppointmentCategories.Administrative
                Return "Admin"
            Case Enumerations.AppointmentCategories.Other
                Return "Other"
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Return "Paperwork"
            Case Enumerations.AppointmentCategories.Personal
                Return "Personal"
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Return "Phone"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' When a case falls through Case Else without a Return, the function yields the default Color
    ''' value, Color.Empty. The same holds for the foreground and border lookups below.
    ''' </summary>
    Public Shared Function GetBackgroundColor(ByVal category As Enumerations.AppointmentCategories) As System.Drawing.Color
        Select Case category
            Case Enumerations.AppointmentCategories.None
                Return NOCAT_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.Administrative
                Return ADMINISTRATIVE_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Return APPOINTMENTSMEETINGS_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.EmailsToSend
                Return EMAILSTOSEND_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.Other
                Return OTHER_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Return PAPERWORKMAILINGS_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.Personal
                Return PERSONAL_BCKGRND_COLOR
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Return PHONECALLSTOMAKE_BCKGRND_COLOR
            Case Else
                ' default
        End Select

    End Function

    ''' <summary>
    ''' Same category mapping as GetBackgroundColor, but drawn from the foreground set.
    ''' </summary>
    Public Shared Function GetForegroundColor(ByVal category As Enumerations.AppointmentCategories) As System.Drawing.Color
        Select Case category
            Case Enumerations.AppointmentCategories.None
                Return NOCAT_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.Administrative
                Return ADMINISTRATIVE_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Return APPOINTMENTSMEETINGS_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.EmailsToSend
                Return EMAILSTOSEND_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.Other
                Return OTHER_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Return PAPERWORKMAILINGS_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.Personal
                Return PERSONAL_FOREGND_COLOR
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Return PHONECALLSTOMAKE_FOREGND_COLOR
            Case Else
                ' default
        End Select
    End Function

    ''' <summary>
    ''' Same category mapping again, but drawn from the border set; the None category gets blue
    ''' here.
    ''' </summary>
    Public Shared Function GetBorderColor(ByVal category As Enumerations.AppointmentCategories) As System.Drawing.Color
        Select Case category
            Case Enumerations.AppointmentCategories.None
                Return NOCAT_BORDER_COLOR
            Case Enumerations.AppointmentCategories.Administrative
                Return ADMINISTRATIVE_BORDER_COLOR
            Case Enumerations.AppointmentCategories.AppointmentsMeetings
                Return APPOINTMENTSMEETINGS_BORDER_COLOR
            Case Enumerations.AppointmentCategories.EmailsToSend
                Return EMAILSTOSEND_BORDER_COLOR
            Case Enumerations.AppointmentCategories.Other
                Return OTHER_BORDER_COLOR
            Case Enumerations.AppointmentCategories.PaperworkMailings
                Return PAPERWORKMAILINGS_BORDER_COLOR
            Case Enumerations.AppointmentCategories.Personal
                Return PERSONAL_BORDER_COLOR
            Case Enumerations.AppointmentCategories.PhoneCallsToMake
                Return PHONECALLSTOMAKE_BORDER_COLOR
            Case Else
                ' default
        End Select
    End Function


    ''' <summary>
    ''' Maps a task type text to a category by exact match. Nothing and "" give None, and any
    ''' unlisted text gives Other. For example, "Call To" gives PhoneCallsToMake, "Call From" gives
    ''' Other and "Fax From" gives PaperworkMailings.
    ''' </summary>
    Public Shared Function GetScheduleCategory(ByVal TaskType As String) As Enumerations.AppointmentCategories

        If TaskType Is Nothing Then Return Enumerations.AppointmentCategories.None

        Select Case TaskType
            Case "Appointment"
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case "Call To"
                Return Enumerations.AppointmentCategories.PhoneCallsToMake
            Case "Visit"
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case "Meet"
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case "Administrative"
                Return Enumerations.AppointmentCategories.Administrative
            Case "Personal"
                Return Enumerations.AppointmentCategories.Personal
            Case "Call From"
                Return Enumerations.AppointmentCategories.Other
            Case "Email To"
                Return Enumerations.AppointmentCategories.EmailsToSend
            Case "Email From"
                Return Enumerations.AppointmentCategories.Other
            Case "Property Viewing"
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case "Open House"
                Return Enumerations.AppointmentCategories.AppointmentsMeetings
            Case "Other"
                Return Enumerations.AppointmentCategories.Other
            Case "Paperwork To"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case "Paperwork From"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case "Letter To"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case "Letter From"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case "Fax To"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case "Fax From"
                Return Enumerations.AppointmentCategories.PaperworkMailings
            Case ""
                Return Enumerations.AppointmentCategories.None
            Case Else
                Return Enumerations.AppointmentCategories.Other
        End Select
    End Function

    ''' <summary>
    ''' An ID that is not in the collection is ignored. The deletion changes only the control and
    ''' reaches the database only when SaveSchedule is called later.
    ''' </summary>
    Public Shared Sub DeleteAppointmentByID(ByRef objSchedule As Janus.Windows.Schedule.Schedule, ByVal arg_strID As String)
        If objSchedule.Appointments.Contains(arg_strID) Then
            objSchedule.Appointments(arg_strID).Delete()
        End If


    End Sub

    ''' <summary>
    ''' Works on a new Schedule instance rather than on any open calendar: it loads the stored XML
    ''' if a row exists, sets FontStrikeout to 2 on the matching appointment and saves the whole
    ''' calendar back. When the ID is not found, nothing is saved.
    ''' </summary>
    Public Shared Sub MarkAppointmentComplete(ByVal arg_strID As String)
        Dim objSchedule As New Janus.Windows.Schedule.Schedule
        If ScheduleExists() Then
            ScheduleHelper.GetAppointments(objSchedule)
        End If
        If objSchedule.Appointments.Contains(arg_strID) Then
            objSchedule.Appointments.Item(arg_strID).FormatStyle.FontStrikeout = 2
            ScheduleHelper.SaveSchedule(objSchedule)
        End If
    End Sub

    ''' <summary>
    ''' Loads the XML of every SCHEDULE row into the control in turn and skips empty values. It
    ''' returns False without a message when the reader is Nothing or anything throws, and True
    ''' otherwise, including when the table has no rows.
    ''' </summary>
    Public Shared Function GetAppointments(ByRef objScheduleControl As Janus.Windows.Schedule.Schedule) As Boolean
        Dim objData As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim strSQL As String
        Dim objDataReader As System.Data.OleDb.OleDbDataReader
        Dim arrCollection As New ArrayList
        Try
            strSQL = "SELECT ScheduleDataXML FROM SCHEDULE;"
            objDataReader = objData.blnExecuteSQL(strSQL, False)

            If objDataReader Is Nothing Then
                Return False
            Else
                While objDataReader.Read()
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    ' Quotes are restored before parsing, because SaveSchedule stored them as
                    ' marker tokens.
                    If DataAccess.DBNz(objDataReader("ScheduleDataXML")) <> "" Then objScheduleControl.LoadAppointments(ScheduleHelper.GetXMLStream(ScheduleHelper.AddDblQuotes(DataAccess.DBNz(objDataReader("ScheduleDataXML")))))
                    System.Windows.Forms.Cursor.Current = Cursors.Default
                End While
            End If
        Catch expThrown As Exception
            ' return False without displaying any msgbox
            Return False
        Finally
            objData.Close()
            objData = Nothing
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Refreshes only the first tab whose key contains any of the listed texts, then leaves the
    ''' loop. InStr returns a position, 0 when the text is absent, and Or combines those integers,
    ''' so any nonzero result counts as True. For example, a key of "All Tasks" gives 1 and is
    ''' refreshed.
    ''' </summary>
    Public Shared Sub RefreshTasksTabs()
        If Not frmMain.tabBaseCollection Is Nothing Then
            Dim objTabBase As New tabTabBase
            For Each objTabBase In frmMain.tabBaseCollection.Values
                If InStr(objTabBase.TabPage.Key, "Task List") Or InStr(objTabBase.TabPage.Key, "All Tasks") Or InStr(objTabBase.TabPage.Key, "Appointments && Meetings") Or InStr(objTabBase.TabPage.Key, "Emails To Send") Or InStr(objTabBase.TabPage.Key, "Paperwork && Mailings") Or InStr(objTabBase.TabPage.Key, "Paperwork && Mailings") Or InStr(objTabBase.TabPage.Key, "Phone Calls To Make") Then
                    objTabBase.RefreshMe()
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Refreshes only the first tab whose key contains "Reminders" and stops there; nothing happens
    ''' when tabBaseCollection is Nothing.
    ''' </summary>
    Public Shared Sub RefreshRemindersTabs()
        If Not frmMain.tabBaseCollection Is Nothing Then
            Dim objTabBase As New tabTabBase
            For Each objTabBase In frmMain.tabBaseCollection.Values
                If InStr(objTabBase.TabPage.Key, "Reminders") Then
                    objTabBase.RefreshMe()
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
