Imports System.Collections.Specialized

''' <summary>
''' Marketing / Email Templates: the EMAILTEMPLATES rows with their template group. New and Edit open
''' the template editor (frmEmailTemplate), which refreshes this tab after it saves.
''' </summary>
Public Class tabEmailTemplates
    Inherits tabRecordList

    ''' <summary>The grouped columns, kept across refreshes by the EmailTemplate class's save and restore.</summary>
    Private mcolGroupSetting As StringCollection

    Public Sub New()
        MyBase.New("Email Templates")
        RefreshGrid(True)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT EMAILTEMPLATES.ID, EMAILTEMPLATES.TemplateName AS [Name], EMAILTEMPLATE_TYPE.TemplateType AS [Group], " & _
                  "EMAILTEMPLATES.Subject, EMAILTEMPLATES.TemplateDescr AS [Description], EMAILTEMPLATES.UseHTML AS [HTML] " & _
                  "FROM EMAILTEMPLATES LEFT JOIN EMAILTEMPLATE_TYPE ON EMAILTEMPLATES.TemplateTypeID = EMAILTEMPLATE_TYPE.ID " & _
                  "ORDER BY EMAILTEMPLATES.TemplateName"
        EmailTemplate.SaveGroupedColumnsToConfigFile(mcolGroupSetting, gridRecords)
        FillGrid(gridRecords, ListSQL, "Email Template")
        EmailTemplate.InitializeGroupedColumnsFromConfigFile(mcolGroupSetting, gridRecords)
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmEmailTemplate(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    ''' <summary>The first selected template, read from its row, in the editor.</summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Dim objRow As DataRow = QueryTable("SELECT * FROM EMAILTEMPLATES WHERE ID = ?", colIDs(0)).Rows(0)
        Dim objTemplate As New EmailTemplate(frmMain.objCulture)
        objTemplate.ObjectID = colIDs(0)
        objTemplate.Name = DataAccess.DBNz(objRow("TemplateName"))
        objTemplate.Description = DataAccess.DBNz(objRow("TemplateDescr"))
        objTemplate.TypeID = DataAccess.DBNz(objRow("TemplateTypeID"))
        objTemplate.DocumentHTML = DataAccess.DBNz(objRow("DocumentHTML"))
        objTemplate.UseHTML = CBool(objRow("UseHTML"))
        objTemplate.StyleID = DataAccess.DBNz(objRow("StyleID"))
        objTemplate.Subject = DataAccess.DBNz(objRow("Subject"))
        Dim frm As New frmEmailTemplate(Me, Enumerations.DialogMode.EditRecord, objTemplate)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected e-mail template(s)") Then Exit Sub
        Dim objTemplate As New EmailTemplate(frmMain.objCulture)
        For Each strID As String In colIDs
            objTemplate.ObjectID = strID
            objTemplate.Delete()
        Next
        RefreshGrid()
    End Sub

End Class
