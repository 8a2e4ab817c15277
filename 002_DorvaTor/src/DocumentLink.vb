''' <summary>
''' Record object for the DOCLINK table; its connection string comes from frmMain.objCulture, not
''' from argCulture.
''' </summary>
Public Class DocumentLink
    Inherits BusinessObject

    Private Const TABLENAME As String = "DOCLINK"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, frmMain.objCulture.DatabaseConnString)
        Me.ColumnList = "FilePath,FileName,Description,DocTypeID,ClientID"
    End Sub
End Class
