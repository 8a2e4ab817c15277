''' <summary>
''' Marketing / Newsletters: the NEWSLETTERS rows. New and Edit open the template editor in its
''' newsletter mode, which refreshes this tab after it saves.
''' </summary>
Public Class tabENewsletters
    Inherits tabTabBase

    Private mstrSortSetting As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Header.CenterText = "Newsletters"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Newsletter"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT ID, TemplateName AS [Name], Subject, TemplateDescr AS [Description], UseHTML AS [HTML] " & _
                  "FROM NEWSLETTERS ORDER BY TemplateName"
        TabGridLists.ShowRows(Me, gridMain, TabGridLists.ReadTable(ListSQL), SingularName, mstrSortSetting)
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmEmailTemplate(True, Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = TabGridLists.SelectedIDs(gridMain)
        If colIDs.Count = 0 Then Exit Sub
        Dim objRow As DataRow = TabGridLists.ReadTable("SELECT * FROM NEWSLETTERS WHERE ID = ?", colIDs(0)).Rows(0)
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
        If TabGridLists.DeleteSelected(gridMain, Function() New NewsletterTemplate(frmMain.objCulture)) Then RefreshGrid()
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
