' Builds a report listing incomplete tasks ordered by due date, optionally narrowed to one client,
' to a due-date range and to a group of task types. The constructor stores the connection string
' and the type group, and loads a company logo from the user's application data folder when one
' exists. On DataInitialize, RefreshDataReader builds the SQL and keeps an open reader in mobjDR.
' Each FetchData call then advances that reader by one row and fills the text boxes. ReportEnd
' closes the DataAccess object kept by RefreshDataReader, and the filter properties must be set
' before the report starts, since the query reads them only once.
Imports System.Text
Imports System.IO

Public Class rptTaskList
    Implements IDynamicReport

    Private mstrDataConnString As String = ""
    Private mobjDA As DataAccess
    ''' <summary>
    ''' Shared between RefreshDataReader and FetchData; it is Nothing until DataInitialize has run.
    ''' </summary>
    Private mobjDR As OleDb.OleDbDataReader
    Private mstrSelectedClientID As String = ""
    Private mdtmSelectedFromDate As Date
    Private mdtmSelectedToDate As Date
    ''' <summary>
    ''' When False, both selected dates are ignored.
    ''' </summary>
    Private mblnApplyDateFilter As Boolean
    ''' <summary>
    ''' Chooses the WHERE prefix that GetTaskTypeSpecificSQL adds to the query.
    ''' </summary>
    Private mTaskType As Enumerations.TaskTypeGroups

    Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
        Get
            Return mstrSelectedClientID
        End Get
        Set(ByVal Value As String)
            mstrSelectedClientID = Value
        End Set
    End Property
    Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
        Get
            Return mdtmSelectedFromDate
        End Get
        Set(ByVal Value As Date)
            mdtmSelectedFromDate = Value
        End Set
    End Property
    Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
        Get
            Return mdtmSelectedToDate
        End Get
        Set(ByVal Value As Date)
            mdtmSelectedToDate = Value
        End Set
    End Property
    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
        Get
            Return mblnApplyDateFilter
        End Get
        Set(ByVal Value As Boolean)
            mblnApplyDateFilter = Value
        End Set
    End Property
    Public Sub New(ByVal argDataConnString As String, ByVal TaskType As Enumerations.TaskTypeGroups)
        Me.InitializeComponent()
        mTaskType = TaskType
        mstrDataConnString = argDataConnString
        ' If no logo file exists, the logo picture stays empty.
        If System.IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' The whole file is read into memory first, so no file handle stays open while the
            ' image is in use.
            picCompanyLogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        Dim objDA As DataAccess
        Dim strSQL As StringBuilder = New StringBuilder()
        'Modified for task types
        Dim strTaskTypeSpecificSQL As String = ""

        ' The LEFT JOINs keep tasks with no client or type, leaving Client and Type null. The
        ' INNER JOIN drops tasks whose PriorityID has no PRIORITY row. Each fragment ends in a
        ' space so the next one can be appended directly.
        strSQL.Append("SELECT TASK.ID AS [ID], TASK.TypeID as [TypeID], TASK.Complete AS [Complete], TASK.DueDate as [Due Date], TASK.Name as [Task Name], TASKTYPE.TypeName as [Type], CUSTOMER.ID As [ClientID], CUSTOMER.[LastName] & ', ' & [FirstName] AS [Client], ")
        strSQL.Append("TASK.PriorityID as [PriorityID], ")
        strSQL.Append("TASK.Description as [Description], PRIORITY.Priority ")
        strSQL.Append("FROM ((TASK LEFT JOIN CUSTOMER ON TASK.ClientID = CUSTOMER.ID) LEFT JOIN TASKTYPE ON TASK.TypeID = TASKTYPE.ID) INNER JOIN PRIORITY ON TASK.PriorityID = PRIORITY.ID ")

        strTaskTypeSpecificSQL = GetTaskTypeSpecificSQL(mTaskType)
        strSQL.Append(strTaskTypeSpecificSQL)

        ' Every branch adds TASK.Complete=False, so completed tasks never appear. A branch starts
        ' with WHERE only when the type SQL is empty. For example, EmailsToSend with client C1 and
        ' no dates gives "WHERE TASKTYPE.TypeName = 'Email To'  AND CUSTOMER.ID="C1" AND
        ' TASK.Complete=False ORDER BY TASK.DueDate;".
        If mstrSelectedClientID <> "" Then
            If strTaskTypeSpecificSQL = "" Then
                ' Any double quotes in the client ID are doubled, so the value stays one string
                ' literal.
                strSQL.Append("WHERE CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """ AND TASK.Complete=False ")
            Else
                strSQL.Append(" AND CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """ AND TASK.Complete=False ")
            End If
            If mblnApplyDateFilter Then
                ' Both bounds are inclusive, and the date text follows the current culture's short
                ' date format.
                strSQL.Append(" AND TASK.DueDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString() & """) ")
                strSQL.Append(" AND TASK.DueDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString() & """) ")
            End If
        Else
            If mblnApplyDateFilter Then
                If strTaskTypeSpecificSQL = "" Then
                    strSQL.Append(" WHERE TASK.DueDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString() & """) ")
                    strSQL.Append(" AND TASK.DueDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString() & """) ")
                    strSQL.Append(" AND TASK.Complete=False ")
                Else
                    strSQL.Append(" AND TASK.DueDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString() & """) ")
                    strSQL.Append(" AND TASK.DueDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString() & """) ")
                    strSQL.Append(" AND TASK.Complete=False ")
                End If
            Else
                If strTaskTypeSpecificSQL = "" Then
                    strSQL.Append(" WHERE TASK.Complete=False ")
                Else
                    strSQL.Append(" AND TASK.Complete=False ")
                End If
            End If
        End If


        ' Every branch above ends with a space, so ORDER BY can be appended without one.
        strSQL.Append("ORDER BY TASK.DueDate;")

        objDA = New DataAccess(mstrDataConnString)
        ' Kept in the field so ReportEnd can close it after the last row has been fetched.
        mobjDA = objDA

        mobjDR = objDA.blnExecuteSQL(strSQL.ToString(), False)

    End Sub
    ''' <summary>
    ''' Returns either an empty string or a clause that begins with WHERE; the empty check in
    ''' RefreshDataReader depends on this. Task types are matched by their literal TypeName, so a
    ''' renamed type drops out of its group. The names are in parentheses, so that a condition
    ''' added with AND holds for each of them. The task tabs use it too.
    ''' </summary>
    Friend Shared Function GetTaskTypeSpecificSQL(ByVal TaskType As Enumerations.TaskTypeGroups) As String
        ' Any group not listed falls to Case Else and gets no type filter, the same as All.
        Select Case TaskType
            Case Enumerations.TaskTypeGroups.All
                Return ""
            Case Enumerations.TaskTypeGroups.AppointmentsAndMeetings
                Return "WHERE (TASKTYPE.TypeName = 'Appointment' Or TASKTYPE.TypeName = 'Visit' Or TASKTYPE.TypeName = 'Meet' Or TASKTYPE.TypeName = 'Property Viewing' Or TASKTYPE.TypeName = 'Open House') "
            Case Enumerations.TaskTypeGroups.EmailsToSend
                Return "WHERE TASKTYPE.TypeName = 'Email To' "
            Case Enumerations.TaskTypeGroups.PaperworkAndMailings
                Return "WHERE (TASKTYPE.TypeName = 'Paperwork To' Or TASKTYPE.TypeName = 'Paperwork From' Or TASKTYPE.TypeName = 'Letter To' Or TASKTYPE.TypeName = 'Letter From' Or TASKTYPE.TypeName = 'Fax To' Or TASKTYPE.TypeName = 'Fax From') "
            Case Enumerations.TaskTypeGroups.PhoneCallsToMake
                Return "WHERE TASKTYPE.TypeName = 'Call To' "
            Case Else
                Return ""
        End Select
    End Function

    ' Active Reports Events
    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        ' Runs before the first FetchData, so mobjDR is open by the time rows are read.
        RefreshDataReader()

    End Sub
    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF when Read finds no further row tells the report engine to stop asking for
        ' rows.
        If Not mobjDR.Read() Then
            eArgs.EOF = True
            Exit Sub
        End If
        txtDueDate.Text = Format(mobjDR("Due Date"), "dd-MMM-yyyy")
        ' A null Client, from a task with no customer, shows as an empty box because
        ' DBNull.ToString returns "".
        txtClientName.Text = mobjDR("Client").ToString()
        txtDescription.Text = mobjDR("Description").ToString()
        txtPriority.Text = mobjDR("Priority").ToString()
        txtTaskName.Text = mobjDR("Task Name").ToString()
        txtTaskType.Text = mobjDR("Type").ToString()

        ' Marks the fields just filled as a valid row, so the engine prints it and asks for the
        ' next one.
        eArgs.EOF = False
    End Sub
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        If mobjDA IsNot Nothing Then
            mobjDA.Close()
        End If
        ' Cleared so that a later ReportEnd does not call Close on the same object again.
        mobjDA = Nothing
    End Sub

End Class
