''' <summary>
''' The start-up summary (unless Options suppresses it): how many clients, hot prospects, open
''' tasks and waiting reminders there are, and the open tasks due today or before.
''' </summary>
Public Class tabDashboard
    Inherits tabTabBase

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        Header.CenterText = "Dashboard"
        Header.LeftText = Format(Now, "MMMM-dd-yyyy hh:mm:ss tt")
        Footer.CenterText = Application.ProductName

        tabMain.ContextMenuStrip = tabRightClick

        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        FillGrid(gridDue, "SELECT TASK.ID AS [ID], TASK.DueDate AS [Due Date], TASK.Name AS [Task Name], TASKTYPE.TypeName AS [Type], " & _
                          "CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client] " & _
                          "FROM (TASK LEFT JOIN CUSTOMER ON TASK.ClientID = CUSTOMER.ID) LEFT JOIN TASKTYPE ON TASK.TypeID = TASKTYPE.ID " & _
                          "WHERE TASK.Complete = False AND TASK.DueDate < ? ORDER BY TASK.DueDate;", "Task", Today.AddDays(1))

        lblSummary.Text = "Clients: " & Count("SELECT COUNT(*) FROM CUSTOMER;") & _
                          " (" & Count("SELECT COUNT(*) FROM CUSTOMER WHERE HotProspect = True;") & " hot prospects)" & Environment.NewLine & _
                          "Open tasks: " & Count("SELECT COUNT(*) FROM TASK WHERE Complete = False;") & _
                          ", " & gridDue.RecordCount & " due today or overdue" & Environment.NewLine & _
                          "Reminders not yet shown: " & Count("SELECT COUNT(*) FROM REMINDER WHERE Displayed = False;")
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase("Tasks due today or overdue", gridDue, Header, Footer)
    End Sub

    Private Shared Function Count(ByVal argSQL As String) As Long
        Return CLng(QueryTable(argSQL).Rows(0)(0))
    End Function

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolRefresh.Click
        RefreshTab()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        PrintTab()
    End Sub

End Class
