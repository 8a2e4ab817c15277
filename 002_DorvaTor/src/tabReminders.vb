''' <summary>
''' Every reminder (REMINDER rows) with its client and when it shows. Open shows the reminder
''' window (dismiss, snooze or delete it); Delete removes the selected ones.
''' </summary>
Public Class tabReminders
    Inherits tabTabBase

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Sub New()
        InitializeComponent()

        Header.CenterText = "Reminders"
        Header.LeftText = Format(Now, "MMMM-dd-yyyy hh:mm:ss tt")
        Footer.CenterText = Application.ProductName

        tabMain.ContextMenuStrip = tabRightClick
        gridReminders.ContextMenuStrip = rightClick

        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT REMINDER.ID AS [ID], REMINDER.DisplayDate AS [Display Date], REMINDER.Title AS [Title], " & _
                  "CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], REMINDER.Description AS [Description], " & _
                  "REMINDER.Displayed AS [Displayed], REMINDER.PlaySound AS [Play Sound] " & _
                  "FROM REMINDER LEFT JOIN CUSTOMER ON REMINDER.ClientID = CUSTOMER.ID ORDER BY REMINDER.DisplayDate;"
        FillGrid(gridReminders, ListSQL, "Reminder")
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Function DoRightClick() As Boolean
        Return SelectedIDs(gridReminders).Count > 0
    End Function

    ''' <summary>
    ''' The reminder window of the first selected reminder, as it pops up when the reminder is due.
    ''' </summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridReminders)
        If colIDs.Count = 0 Then Exit Sub
        Dim objTable As DataTable = QueryTable("SELECT * FROM REMINDER WHERE ID = ?", colIDs(0))
        If objTable.Rows.Count = 0 Then Exit Sub
        Dim objRow As DataRow = objTable.Rows(0)
        Using frm As New frmReminderPopup(colIDs(0), DataAccess.DBNz(objRow("Title")), DataAccess.DBNz(objRow("Description")), _
                                          DataAccess.DBNz(objRow("ClientID")), DataAccess.DBNz(objRow("PlaySound")), frmMain.tabBaseCollection)
            frm.ShowDialog()
        End Using
        RefreshGrid()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridReminders)
        If colIDs.Count = 0 Then Exit Sub
        If MessageBox.Show("Really delete the " & colIDs.Count & " selected reminder(s)?", "Confirm Delete", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If
        For Each strID As String In colIDs
            Reminder.DeleteReminder(strID)
        Next
        RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase("Reminders", gridReminders, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridReminders)
    End Sub

    Private Sub gridReminders_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridReminders.RowDoubleClick
        EditTab()
    End Sub

    Private Sub toolEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolEdit.Click
        EditTab()
    End Sub

    Private Sub toolDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolDelete.Click
        DeleteTab()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolRefresh.Click
        RefreshTab()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        PrintTab()
    End Sub

    Private Sub toolExportToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolExportToExcel.Click
        ExportTab()
    End Sub

End Class
