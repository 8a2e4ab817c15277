''' <summary>
''' Marketing / Newsletters: the NEWSLETTERS rows. New and Edit open the template editor in its
''' newsletter mode, which refreshes this tab after it saves.
''' </summary>
Public Class tabENewsletters
    Inherits tabRecordList

    Public Sub New()
        MyBase.New("Newsletters")
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT ID, TemplateName AS [Name], Subject, TemplateDescr AS [Description], UseHTML AS [HTML] " & _
                  "FROM NEWSLETTERS ORDER BY TemplateName"
        FillGrid(gridRecords, ListSQL, "Newsletter")
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmEmailTemplate(True, Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    ''' <summary>The first selected newsletter, read from its row, in the editor.</summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Dim objRow As DataRow = QueryTable("SELECT * FROM NEWSLETTERS WHERE ID = ?", colIDs(0)).Rows(0)
        Dim objNewsletter As New NewsletterTemplate(frmMain.objCulture)
        objNewsletter.ObjectID = colIDs(0)
        objNewsletter.Name = DataAccess.DBNz(objRow("TemplateName"))
        objNewsletter.Description = DataAccess.DBNz(objRow("TemplateDescr"))
        objNewsletter.DocumentHTML = DataAccess.DBNz(objRow("DocumentHTML"))
        objNewsletter.UseHTML = CBool(objRow("UseHTML"))
        objNewsletter.StyleID = DataAccess.DBNz(objRow("StyleID"))
        objNewsletter.Subject = DataAccess.DBNz(objRow("Subject"))
        Dim frm As New frmEmailTemplate(True, Me, Enumerations.DialogMode.EditRecord, objNewsletter)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected newsletter(s)") Then Exit Sub
        Dim objNewsletter As New NewsletterTemplate(frmMain.objCulture)
        For Each strID As String In colIDs
            objNewsletter.ObjectID = strID
            objNewsletter.Delete()
        Next
        RefreshGrid()
    End Sub

End Class
