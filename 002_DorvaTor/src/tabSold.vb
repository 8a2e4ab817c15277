''' <summary>
''' The Sold tab: the sold listings (CUSTOMER_HOME.CurrentlySold). Open/Edit or a double-click opens
''' the client window on the listing's client, New opens it for a new client, Delete deletes the
''' selected listings. In split mode a pane under the grid shows the selected listing's notes.
''' </summary>
Public Class tabSold
    Inherits tabTabBase

    Private m_objGrid As ClientTabGrid

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Sold"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        splitMain.Panel2Collapsed = Not splitMode

        m_objGrid = New ClientTabGrid(Me, gridMain, "Sale")
        RefreshGrid()
    End Sub

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("SELECT CUSTOMER_HOME.ID AS [ID], CUSTOMER_HOME.CustomerID AS [CustomerID], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], ")
        sbSQL.Append("CUSTOMER_HOME.Address, CUSTOMER_HOME.City, CUSTOMER_HOME.MLSNumbers AS [MLS #], CUSTOMER_HOME.HomeSaleDate AS [Sale Date], ")
        sbSQL.Append("CUSTOMER_HOME.HomeSalePrice AS [Sale Price], CUSTOMER_HOME.PossessionDate AS [Possession], HOMESTYLE.HomeStyle AS [Style], ")
        sbSQL.Append("NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood], ")
        sbSQL.Append("CUSTOMER_HOME.NumBedrooms AS [Bed], CUSTOMER_HOME.NumFullBath AS [Bath], CUSTOMER_HOME.SquareFootage AS [Sq Feet] ")
        sbSQL.Append(tabListed.LISTINGSFROM)
        sbSQL.Append("WHERE CUSTOMER_HOME.CurrentlySold = True ORDER BY CUSTOMER_HOME.HomeSaleDate;")
        ListSQL = sbSQL.ToString
        m_objGrid.Load(ListSQL)
    End Sub

    Public Overrides Sub EditTab()
        m_objGrid.EditClient("CustomerID")
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub NewRecord()
        m_objGrid.OpenClient(Nothing)
    End Sub

    Public Overrides Sub DeleteTab()
        m_objGrid.DeleteSelected(New Client_HomeInfo(frmMain.objCulture))
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(Header.CenterText, gridMain, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridMain)
    End Sub

    Public Overrides Function DoRightClick() As Boolean
        Return m_objGrid.HasSelectedRecord()
    End Function

    Private Sub gridMain_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.SelectionChanged
        If splitMain.Panel2Collapsed OrElse m_objGrid Is Nothing Then Exit Sub
        Dim colIDs As List(Of String) = m_objGrid.SelectedValues("ID")
        txtPreview.Text = ""
        If colIDs.Count > 0 Then txtPreview.Text = PreviewRowText.GetTextForListing(colIDs(0))
    End Sub

End Class
