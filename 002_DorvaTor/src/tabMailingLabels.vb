''' <summary>
''' Marketing / Labels: the label sheet layouts of the MailingLabel table. New and Edit open the
''' label designer (frmMailingLabel), which refreshes this tab after it saves.
''' </summary>
Public Class tabMailingLabels
    Inherits tabTabBase

    Private mstrSortSetting As String = ""

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Header.CenterText = "Mailing Labels"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Label"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = "SELECT ID, ProductCategory AS [Category], ProductNumber AS [Product Number], ProductType AS [Type], " & _
                  "Description, NumberAcross AS [Across], NumberDown AS [Down], Width, Height " & _
                  "FROM MailingLabel ORDER BY ProductCategory, ProductNumber"
        TabGridLists.ShowRows(Me, gridMain, TabGridLists.ReadTable(ListSQL), SingularName, mstrSortSetting)
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmMailingLabel(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = TabGridLists.SelectedIDs(gridMain)
        If colIDs.Count = 0 Then Exit Sub
        Dim frm As New frmMailingLabel(Me, Enumerations.DialogMode.EditRecord, GetLabel(colIDs(0)))
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        If TabGridLists.DeleteSelected(gridMain, Function() New MailingLabel(frmMain.objCulture)) Then RefreshGrid()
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

    ''' <summary>The label as the designer shows it, read from its row.</summary>
    Friend Shared Function GetLabel(ByVal ID As String) As MailingLabel
        Dim objRow As DataRow = TabGridLists.ReadTable("SELECT * FROM MailingLabel WHERE ID = ?", ID).Rows(0)
        Dim objLabel As New MailingLabel(frmMain.objCulture)
        objLabel.ObjectID = ID
        objLabel.ProductCategory = DataAccess.DBNz(objRow("ProductCategory"))
        objLabel.ProductNumber = DataAccess.DBNz(objRow("ProductNumber"))
        objLabel.ProductType = DataAccess.DBNz(objRow("ProductType"))
        objLabel.Description = DataAccess.DBNz(objRow("Description"))
        objLabel.PageWidth = CSng(Val(DataAccess.DBNz(objRow("PageWidth"))))
        objLabel.PageHeight = CSng(Val(DataAccess.DBNz(objRow("PageHeight"))))
        objLabel.SideMargin = CSng(Val(DataAccess.DBNz(objRow("PageSideMargin"))))
        objLabel.TopMargin = CSng(Val(DataAccess.DBNz(objRow("PageTopMargin"))))
        objLabel.LabelWidth = CSng(Val(DataAccess.DBNz(objRow("Width"))))
        objLabel.LabelHeight = CSng(Val(DataAccess.DBNz(objRow("Height"))))
        objLabel.NumCols = CInt(Val(DataAccess.DBNz(objRow("NumberAcross"))))
        objLabel.NumRows = CInt(Val(DataAccess.DBNz(objRow("NumberDown"))))
        objLabel.VertPitch = CSng(Val(DataAccess.DBNz(objRow("VerticalPitch"))))
        objLabel.HorizPitch = CSng(Val(DataAccess.DBNz(objRow("HorizontalPitch"))))
        objLabel.LabelText = DataAccess.DBNz(objRow("LabelText"))
        Return objLabel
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
