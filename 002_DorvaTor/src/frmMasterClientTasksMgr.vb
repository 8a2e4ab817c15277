''' <summary>
''' The master client tasks (MASTERCLIENTTASKS) that RealRemind copies to a client on a listing,
''' sale, possession or purchase date; opened from Manage, RealRemind Tasks. Added and edited
''' through frmMasterClientTask.
''' </summary>
Public Class frmMasterClientTasksMgr
    Inherits frmGridListMgrBase

    Private Const COLUMNS As String = "MASTERCLIENTTASKS.Name AS [Task Name], REALREMINDTYPE.Name AS [RealRemind Date], " & _
        "TASKTYPE.TypeName AS [Task Type], PRIORITY.Priority, SEVERITY.Severity, MASTERCLIENTTASKS.IncludeReminder AS [Reminder], " & _
        "MASTERCLIENTTASKS.IncludeScheduleItem AS [Calendar Item] FROM (((MASTERCLIENTTASKS LEFT JOIN REALREMINDTYPE ON " & _
        "MASTERCLIENTTASKS.RealRemindTypeID = REALREMINDTYPE.ID) LEFT JOIN TASKTYPE ON MASTERCLIENTTASKS.TypeID = TASKTYPE.ID) " & _
        "LEFT JOIN PRIORITY ON MASTERCLIENTTASKS.PriorityID = PRIORITY.ID) LEFT JOIN SEVERITY ON MASTERCLIENTTASKS.SeverityID = SEVERITY.ID " & _
        "ORDER BY REALREMINDTYPE.Name, MASTERCLIENTTASKS.Name"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "RealRemind Task", "RealRemind Tasks", "SELECT MASTERCLIENTTASKS.ID, " & COLUMNS, _
                   "Manage the tasks that RealRemind creates for a client on a listing, sale, possession or purchase date.")
        ClipboardSlot = "ClipboardMasterClientTask"
        ListSQL = "SELECT " & COLUMNS
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New ClientMasterTask(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        ShowDetail(New frmMasterClientTask(Enumerations.DialogMode.NewRecord, Nothing))
    End Sub

    Friend Overrides Sub EditRecord()
        If SelectedID() Is Nothing Then Exit Sub
        ShowDetail(New frmMasterClientTask(Enumerations.DialogMode.EditRecord, SelectedID()))
    End Sub
End Class
