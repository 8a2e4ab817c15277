Option Explicit On
Option Strict On

''' <summary>
''' Standard client tasks kept in MASTERCLIENTTASKS. ColumnList names every stored column except ID.
''' </summary>
Public Class ClientMasterTask
    Inherits DorvaTor.BusinessObject
    ' Class used to handle maintenance of the Client Master Task table

    ' Define the name of the Database Table that is used to store Client Master Tasks
    Private Const TABLENAME As String = "MASTERCLIENTTASKS"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        MyBase.ColumnList = "Name,RealRemindTypeID,TypeID,Description,PriorityID,SeverityID,IncludeReminder,IncludeScheduleItem"
    End Sub

End Class
