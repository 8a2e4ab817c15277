''' <summary>
''' A type that tasks are sorted by (table TASKTYPE), as the task type manager edits it.
''' </summary>
Public Class TaskType
    Inherits BusinessObject

    Private Const TABLENAME As String = "TASKTYPE"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        ColumnList = "TypeName"
    End Sub
End Class
