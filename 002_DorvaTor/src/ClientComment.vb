Option Explicit On
Option Strict On

''' <summary>
''' Comments stored for a client in CLIENTCOMMENTS. ClientId ties each comment to its client, and ID
''' is not part of ColumnList.
''' </summary>
Public Class ClientComment
    Inherits DorvaTor.BusinessObject
    ' Class used to handle maintenance of the Client Comments table

    ' Define the name of the Database Table that is used to store ClientComments
    Private Const TABLENAME As String = "CLIENTCOMMENTS"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        MyBase.ColumnList = "CommentDate,Comment,ClientId"
    End Sub

End Class
