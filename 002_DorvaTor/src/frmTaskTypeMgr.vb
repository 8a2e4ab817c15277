Imports Janus.Windows.GridEX

''' <summary>
''' Task types (TASKTYPE), opened from Manage, Task Types. Names are typed in the grid.
''' </summary>
Public Class frmTaskTypeMgr
    Inherits frmGridListMgrBase

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "Task Type", "Task Types", "SELECT ID, TypeName AS [Task Type] FROM TASKTYPE ORDER BY TypeName", _
                   "Manage the types that tasks, reminders and calendar items are sorted by. Type over a name to change it.")
        gridManage.AllowEdit = InheritableBoolean.True
        ClipboardSlot = "ClipboardTaskType"
        ListSQL = "SELECT TypeName AS [Task Type] FROM TASKTYPE ORDER BY TypeName"
    End Sub

    Protected Overrides Function NewBusinessObject() As BusinessObject
        Return New TaskType(CultureObject)
    End Function

    Friend Overrides Sub NewRecord()
        AddGridRow("Task Type", "New Task Type")
    End Sub
End Class
