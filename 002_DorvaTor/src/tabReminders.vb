''' <summary>
''' Every reminder (REMINDER rows) with its client and when it shows. Open shows the reminder
''' window (dismiss, snooze or delete it); Delete removes the selected ones. Reminders are made
''' with appointments and by RealRemind, so there is no New.
''' </summary>
Public Class tabReminders
    Inherits tabRecordList

    Public Sub New()
        MyBase.New("Reminders")
        toolNew.Visible = False
        toolEdit.Text = "&Open"
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT REMINDER.ID AS [ID], REMINDER.DisplayDate AS [Display Date], REMINDER.Title AS [Title], " & _
                  "CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], REMINDER.Description AS [Description], " & _
                  "REMINDER.Displayed AS [Displayed], REMINDER.PlaySound AS [Play Sound] " & _
                  "FROM REMINDER LEFT JOIN CUSTOMER ON REMINDER.ClientID = CUSTOMER.ID ORDER BY REMINDER.DisplayDate;"
        FillGrid(gridRecords, ListSQL, "Reminder")
    End Sub

    ''' <summary>
    ''' The reminder window of the first selected reminder, as it pops up when the reminder is due.
    ''' </summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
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
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected reminder(s)") Then Exit Sub
        For Each strID As String In colIDs
            Reminder.DeleteReminder(strID)
        Next
        RefreshGrid()
    End Sub

End Class
