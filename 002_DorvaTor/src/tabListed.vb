''' <summary>
''' The Listed tab: the listings (CUSTOMER_HOME) currently listed, or, built with expired = True, the
''' listed ones whose listing has expired (frmMain gives that one the "Expired Listings" key). A
''' client ID limits the list to that client's listings; a title replaces the printed "Listed".
''' Edit opens the listing, New a new one; Delete deletes listings. In split mode the pane under the grid
''' shows the selected listing's notes.
''' </summary>
Public Class tabListed
    Inherits tabClientList

    ''' <summary>
    ''' The listing columns before and after each tab's own (list or sale figures), with the joins;
    ''' shared with the Sold tab.
    ''' </summary>
    Friend Const LISTINGSELECT As String = "SELECT CUSTOMER_HOME.ID AS [ID], CUSTOMER_HOME.CustomerID AS [CustomerID], " & _
        "CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], CUSTOMER_HOME.Address, CUSTOMER_HOME.City, CUSTOMER_HOME.MLSNumbers AS [MLS #], "
    Friend Const LISTINGDETAILSFROM As String = "HOMESTYLE.HomeStyle AS [Style], NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], " & _
        "NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood], CUSTOMER_HOME.NumBedrooms AS [Bed], CUSTOMER_HOME.NumFullBath AS [Bath], " & _
        "CUSTOMER_HOME.SquareFootage AS [Sq Feet] " & _
        "FROM (((CUSTOMER_HOME INNER JOIN CUSTOMER ON CUSTOMER_HOME.CustomerID = CUSTOMER.ID) " & _
        "LEFT JOIN HOMESTYLE ON CUSTOMER_HOME.HomeStyleID = HOMESTYLE.ID) " & _
        "LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) " & _
        "LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID "

    Private ReadOnly m_strClientID As String
    Private ReadOnly m_blnExpired As Boolean

    Public Sub New(ByVal splitMode As Boolean, ByVal clientID As String, ByVal title As String, ByVal expired As Boolean)
        MyBase.New("Listed", "Listed", IIf(expired, "Expired Listing", "Listing"), "CustomerID", splitMode)
        If title <> "" Then Header.CenterText = title
        m_strClientID = clientID
        m_blnExpired = expired
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append(LISTINGSELECT)
        sbSQL.Append("CUSTOMER_HOME.HomeListingDate AS [List Date], CUSTOMER_HOME.ListingPrice AS [List Price], CUSTOMER_HOME.ListingExpiryDate AS [Expires], ")
        sbSQL.Append(LISTINGDETAILSFROM)
        sbSQL.Append("WHERE CUSTOMER_HOME.CurrentlyListed = True ")
        ' A listing has expired once its expiry date has passed.
        If m_blnExpired Then sbSQL.Append("AND CUSTOMER_HOME.ListingExpiryDate < Now() ")
        If m_strClientID = "" Then
            ListSQL = sbSQL.ToString & "ORDER BY CUSTOMER_HOME.HomeListingDate;"
            LoadRows(ListSQL)
        Else
            ' The export takes SQL without values, so one client's listings aren't exported.
            ListSQL = ""
            LoadRows(sbSQL.ToString & "AND CUSTOMER_HOME.CustomerID = ? ORDER BY CUSTOMER_HOME.HomeListingDate;", m_strClientID)
        End If
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New Client_HomeInfo(frmMain.objCulture)
    End Function

    Protected Overrides Function PreviewText(ByVal rowID As String) As String
        Return PreviewRowText.GetTextForListing(rowID)
    End Function

End Class
