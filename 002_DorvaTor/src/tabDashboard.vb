''' <summary>
''' The start-up summary (unless Options suppresses it): how many clients, hot prospects, open
''' tasks and waiting reminders there are, and the open tasks due today or before.
''' </summary>
Public Class tabDashboard
    Inherits tabRecordList

    Public Sub New()
        MyBase.New("Dashboard")
        InitializeComponent()
        toolNew.Visible = False
        toolEdit.Visible = False
        toolDelete.Visible = False
        toolExportToExcel.Visible = False
        toolStripSeparator.Visible = False
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        FillGrid(gridRecords, "SELECT TASK.ID AS [ID], TASK.DueDate AS [Due Date], TASK.Name AS [Task Name], TASKTYPE.TypeName AS [Type], " & _
                              "CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client] " & _
                              "FROM (TASK LEFT JOIN CUSTOMER ON TASK.ClientID = CUSTOMER.ID) LEFT JOIN TASKTYPE ON TASK.TypeID = TASKTYPE.ID " & _
                              "WHERE TASK.Complete = False AND TASK.DueDate < ? ORDER BY TASK.DueDate;", "Task", Today.AddDays(1))

        lblSummary.Text = "Clients: " & Count("SELECT COUNT(*) FROM CUSTOMER;") & _
                          " (" & Count("SELECT COUNT(*) FROM CUSTOMER WHERE HotProspect = True;") & " hot prospects)" & Environment.NewLine & _
                          "Open tasks: " & Count("SELECT COUNT(*) FROM TASK WHERE Complete = False;") & _
                          ", " & gridRecords.RecordCount & " due today or overdue" & Environment.NewLine & _
                          "Reminders not yet shown: " & Count("SELECT COUNT(*) FROM REMINDER WHERE Displayed = False;")
    End Sub

    ''' <summary>
    ''' The summary has no record commands.
    ''' </summary>
    Public Overrides Function DoRightClick() As Boolean
        Return False
    End Function

    Private Shared Function Count(ByVal argSQL As String) As Long
        Return CLng(QueryTable(argSQL).Rows(0)(0))
    End Function

End Class
