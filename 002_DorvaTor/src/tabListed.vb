''' <summary>
''' The Listed tab: the listings (CUSTOMER_HOME) currently listed, or, built with expired = True, the
''' listed ones whose listing has expired (frmMain gives that one the "Expired Listings" key). A
''' client ID limits the list to that client's listings. Open/Edit or a double-click opens the client
''' window on the listing's client, New opens it for a new client, Delete deletes the selected
''' listings. In split mode a pane under the grid shows the selected listing's notes.
''' </summary>
Public Class tabListed
    Inherits tabTabBase

    ''' <summary>The listings' joins, shared with the Sold tab.</summary>
    Friend Const LISTINGSFROM As String = "FROM (((CUSTOMER_HOME INNER JOIN CUSTOMER ON CUSTOMER_HOME.CustomerID = CUSTOMER.ID) " & _
        "LEFT JOIN HOMESTYLE ON CUSTOMER_HOME.HomeStyleID = HOMESTYLE.ID) " & _
        "LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) " & _
        "LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID "

    Private m_objGrid As ClientTabGrid
    Private m_strClientID As String
    Private m_blnExpired As Boolean

    Public Sub New(ByVal splitMode As Boolean, ByVal clientID As String, ByVal title As String, ByVal expired As Boolean)
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Listed"
        If title <> "" Then Header.CenterText = title
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        splitMain.Panel2Collapsed = Not splitMode
        m_strClientID = clientID
        m_blnExpired = expired

        m_objGrid = New ClientTabGrid(Me, gridMain, IIf(expired, "Expired Listing", "Listing"))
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
        sbSQL.Append("CUSTOMER_HOME.Address, CUSTOMER_HOME.City, CUSTOMER_HOME.MLSNumbers AS [MLS #], CUSTOMER_HOME.HomeListingDate AS [List Date], ")
        sbSQL.Append("CUSTOMER_HOME.ListingPrice AS [List Price], CUSTOMER_HOME.ListingExpiryDate AS [Expires], HOMESTYLE.HomeStyle AS [Style], ")
        sbSQL.Append("NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood], ")
        sbSQL.Append("CUSTOMER_HOME.NumBedrooms AS [Bed], CUSTOMER_HOME.NumFullBath AS [Bath], CUSTOMER_HOME.SquareFootage AS [Sq Feet] ")
        sbSQL.Append(LISTINGSFROM)
        sbSQL.Append("WHERE CUSTOMER_HOME.CurrentlyListed = True ")
        ' A listing has expired once its expiry date has passed.
        If m_blnExpired Then sbSQL.Append("AND CUSTOMER_HOME.ListingExpiryDate < Now() ")
        If m_strClientID = "" Then
            ListSQL = sbSQL.ToString & "ORDER BY CUSTOMER_HOME.HomeListingDate;"
            m_objGrid.Load(ListSQL)
        Else
            ' The export takes SQL without values, so a list of one client's listings isn't exported.
            ListSQL = ""
            m_objGrid.Load(sbSQL.ToString & "AND CUSTOMER_HOME.CustomerID = ? ORDER BY CUSTOMER_HOME.HomeListingDate;", m_strClientID)
        End If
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
