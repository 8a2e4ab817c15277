Imports System.Collections.Specialized

''' <summary>
''' Marketing / Email Templates: the EMAILTEMPLATES rows with their template group. New and Edit open
''' the template editor (frmEmailTemplate), which refreshes this tab after it saves.
''' </summary>
Public Class tabEmailTemplates
    Inherits tabTabBase

    Private mstrSortSetting As String = ""
    ''' <summary>The grouped columns, kept by the EmailTemplate class's save and restore.</summary>
    Private mcolGroupSetting As StringCollection

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Header.CenterText = "Email Templates"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Email Template"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT EMAILTEMPLATES.ID, EMAILTEMPLATES.TemplateName AS [Name], EMAILTEMPLATE_TYPE.TemplateType AS [Group], " & _
                  "EMAILTEMPLATES.Subject, EMAILTEMPLATES.TemplateDescr AS [Description], EMAILTEMPLATES.UseHTML AS [HTML] " & _
                  "FROM EMAILTEMPLATES LEFT JOIN EMAILTEMPLATE_TYPE ON EMAILTEMPLATES.TemplateTypeID = EMAILTEMPLATE_TYPE.ID " & _
                  "ORDER BY EMAILTEMPLATES.TemplateName"
        EmailTemplate.SaveGroupedColumnsToConfigFile(mcolGroupSetting, gridMain)
        TabGridLists.ShowRows(Me, gridMain, TabGridLists.ReadTable(ListSQL), SingularName, mstrSortSetting)
        EmailTemplate.InitializeGroupedColumnsFromConfigFile(mcolGroupSetting, gridMain)
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmEmailTemplate(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = TabGridLists.SelectedIDs(gridMain)
        If colIDs.Count = 0 Then Exit Sub
        Dim frm As New frmEmailTemplate(Me, Enumerations.DialogMode.EditRecord, GetTemplate(colIDs(0)))
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        If TabGridLists.DeleteSelected(gridMain, Function() New EmailTemplate(frmMain.objCulture)) Then RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(TabPage.Text, gridMain, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridMain)
    End Sub

    ''' <summary>The template as the editor shows it, read from its row.</summary>
    Friend Shared Function GetTemplate(ByVal ID As String) As EmailTemplate
        Dim objTemplate As New EmailTemplate(frmMain.objCulture)
        Dim objRow As DataRow = TabGridLists.ReadTable("SELECT * FROM EMAILTEMPLATES WHERE ID = ?", ID).Rows(0)
        objTemplate.ObjectID = ID
        objTemplate.Name = DataAccess.DBNz(objRow("TemplateName"))
        objTemplate.Description = DataAccess.DBNz(objRow("TemplateDescr"))
        objTemplate.TypeID = DataAccess.DBNz(objRow("TemplateTypeID"))
        objTemplate.DocumentHTML = DataAccess.DBNz(objRow("DocumentHTML"))
        objTemplate.UseHTML = CBool(objRow("UseHTML"))
        objTemplate.StyleID = DataAccess.DBNz(objRow("StyleID"))
        objTemplate.Subject = DataAccess.DBNz(objRow("Subject"))
        Return objTemplate
    End Function

    Private Sub gridMain_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridMain.RowDoubleClick
        EditTab()
    End Sub

    Private Sub toolNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNew.Click
        NewRecord()
    End Sub

    Private Sub toolEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolEdit.Click
        EditTab()
    End Sub
End Class
