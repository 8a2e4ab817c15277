Option Explicit On
Option Strict On

''' <summary>
''' Named client groups kept in CLIENTGROUPS. GroupName is the only column besides ID.
''' </summary>
Public Class ClientGroup
    Inherits DorvaTor.BusinessObject
    ' Class used to handle maintenance of the Client Groups table

    ' Define the name of the Database Table that is used to store ClientGroups
    Private Const TABLENAME As String = "CLIENTGROUPS"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        MyBase.ColumnList = "GroupName"
    End Sub

End Class
