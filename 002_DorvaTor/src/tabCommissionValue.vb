''' <summary>
''' Accounting / Commission Value: the commission each current listing would earn at its list price,
''' for listings of all dates, listed this month or this year to date; worked out as the commission
''' tab works out a sale's.
''' </summary>
Public Class tabCommissionValue
    Inherits tabTabBase

    Private mRangeType As Enumerations.CommissionTabRangeType
    Private mblnSplitMode As Boolean
    Private mstrSortSetting As String = ""

    Public Sub New(ByVal rangeType As Enumerations.CommissionTabRangeType, ByVal splitMode As Boolean)
        MyBase.New()
        InitializeComponent()
        mRangeType = rangeType
        mblnSplitMode = splitMode
        tabCommission.NamePage(tabMain, "Commission Value", rangeType)
        Header.CenterText = tabMain.Text
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        SingularName = "Listing"
        RefreshGrid(True)
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabCommission.SourceSQL("Listing")
        TabGridLists.ShowRows(Me, gridMain, tabCommission.CommissionRows(mRangeType, Today, "Listing"), SingularName, mstrSortSetting)
        gridMain.RootTable.Columns("ClientID").Visible = False
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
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
End Class
