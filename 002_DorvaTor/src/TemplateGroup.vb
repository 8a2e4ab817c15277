''' <summary>
''' An e-mail template group (table EMAILTEMPLATE_TYPE); the dialog saves its name.
''' </summary>
Public Class TemplateGroup
    Inherits BusinessObject

    Private Const TABLENAME As String = "EMAILTEMPLATE_TYPE"

    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, argCulture.DatabaseConnString)
        ColumnList = "TemplateType"
    End Sub
End Class
