''' <summary>
''' A task (table TASK). Save takes the values in ColumnList order, as RealRemind and the
''' appointment form pass them.
''' </summary>
Public Class Task
    Inherits BusinessObject

    Private Const TABLENAME As String = "TASK"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, argCulture.DatabaseConnString)
        ColumnList = "Name,ClientID,Description,TypeID,DueDate,PriorityID,SeverityID,CreateDate,CreateUser,LastUpdatedDate,LastUpdatedUser,Complete,IsAutoCreated,MasterTaskID"
    End Sub
End Class
