''' <summary>
''' The completed tasks (TASK.Complete), of every type, for every client or for one: the task list
''' with the other half of the rows, and no New or Mark Complete.
''' </summary>
Public Class tabTasksCompleted
    Inherits tabTasks

    Public Sub New(ByVal clientID As String)
        MyBase.New(Enumerations.TaskTypeGroups.All, clientID, True)
    End Sub

End Class
