''' <summary>
''' Accounting / Commission: the commission earned on each sold listing (on its sale price) and each
''' client's purchase (on its purchase price), for all dates, this month or the year to date. The
''' commission comes from the listing's or client's own rates when they override the defaults, else
''' from the program's default rates, through CommissionCalculator.
''' </summary>
Public Class tabCommission
    Inherits tabRecordList

    Private mRangeType As Enumerations.CommissionTabRangeType
    ''' <summary>The flag the main window passes (False here, True for the commission value tab); the list shows no split pane.</summary>
    Private mblnSplitMode As Boolean

    Public Sub New(ByVal rangeType As Enumerations.CommissionTabRangeType, ByVal splitMode As Boolean)
        MyBase.New(PageName("Commission", rangeType))
        mRangeType = rangeType
        mblnSplitMode = splitMode
        toolNew.Visible = False
        toolDelete.Visible = False
        RefreshGrid(True)
    End Sub

    Public Overrides Sub EditTab()
        OpenRow(Me, gridRecords)
    End Sub

    ''' <summary>
    ''' Opens the first selected row's listing (a sale or a listing) or client (a purchase). Those
    ''' windows refresh the commission tabs themselves when their changes alter the commission.
    ''' </summary>
    Friend Shared Sub OpenRow(ByVal tab As tabRecordList, ByVal grid As Janus.Windows.GridEX.GridEX)
        If grid.SelectedItems.Count = 0 OrElse grid.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Dim objRow As Janus.Windows.GridEX.GridEXRow = grid.SelectedItems(0).GetRow
        If objRow.Cells("Type").Text = "Purchase" Then
            Dim frmClient As New frmClientsV2(tab, Enumerations.DialogMode.EditRecord, frmMain.tabBaseCollection, objRow.Cells("ClientID").Text, False)
            frmClient.ShowDialog()
        Else
            Dim frmListing As New frmListing(Enumerations.DialogMode.EditRecord, objRow.Cells("ClientID").Text, objRow.Cells("ID").Text)
            If frmListing.ShowDialog() = DialogResult.OK Then tab.RefreshGrid()
        End If
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = SourceSQL("Sale")
        FillGrid(gridRecords, CommissionRows(mRangeType, Today, "Sale", "Purchase"), "Commission")
        gridRecords.RootTable.Columns("ClientID").Visible = False
    End Sub

    ''' <summary>The page key, as frmClientsV2 refreshes it: "Commission", "Commission This Month", "Commission YTD" (and so for "Commission Value").</summary>
    Friend Shared Function PageName(ByVal name As String, ByVal rangeType As Enumerations.CommissionTabRangeType) As String
        Select Case rangeType
            Case Enumerations.CommissionTabRangeType.CurrentMonth
                Return name & " This Month"
            Case Enumerations.CommissionTabRangeType.YTD
                Return name & " YTD"
        End Select
        Return name
    End Function

    ''' <summary>All dates; this month's; or from 1 January to today.</summary>
    Friend Shared Function InRange(ByVal rangeType As Enumerations.CommissionTabRangeType, ByVal eventDate As Object, ByVal today As Date) As Boolean
        If rangeType = Enumerations.CommissionTabRangeType.All Then Return True
        If IsDBNull(eventDate) Then Return False
        Dim dtmEvent As Date = CDate(eventDate)
        If rangeType = Enumerations.CommissionTabRangeType.CurrentMonth Then Return dtmEvent.Year = today.Year And dtmEvent.Month = today.Month
        Return dtmEvent.Year = today.Year And dtmEvent.Date <= today.Date
    End Function

    ''' <summary>
    ''' The rows of one kind: "Sale" (sold listings), "Purchase" (clients' purchases) or "Listing"
    ''' (current listings), each with its date, price and own commission rates (when it has any).
    ''' </summary>
    Friend Shared Function SourceSQL(ByVal kind As String) As String
        Dim strRates As String = "UseCustom, C.ID AS CommissionID, C.IsTiered, C.IsFixedRate, C.IsFlatFee, C.Tier1Ceiling, C.Tier1Rate, C.Tier2Rate, C.FixedRate, C.FlatFee "
        Dim strClient As String = "CUSTOMER.LastName & "", "" & CUSTOMER.FirstName AS Client, "
        If kind = "Purchase" Then
            Return "SELECT CUSTOMER_BUYER.ID, CUSTOMER.ID AS ClientID, " & strClient & "CUSTOMER.Address1 AS Address, CUSTOMER.City, " & _
                   "CUSTOMER_BUYER.PurchaseDate AS EventDate, CUSTOMER_BUYER.PurchasePrice AS Price, CUSTOMER.UseCustomCommissionPurchase AS " & strRates & _
                   "FROM (CUSTOMER_BUYER INNER JOIN CUSTOMER ON CUSTOMER_BUYER.CustomerID = CUSTOMER.ID) " & _
                   "LEFT JOIN CLIENT_COMMISSIONPURCHASE AS C ON C.ClientID = CUSTOMER.ID WHERE CUSTOMER_BUYER.IsPurchased = True"
        End If
        Return "SELECT CUSTOMER_HOME.ID, CUSTOMER.ID AS ClientID, " & strClient & "CUSTOMER_HOME.Address, CUSTOMER_HOME.City, " & _
               IIf(kind = "Sale", "CUSTOMER_HOME.HomeSaleDate AS EventDate, CUSTOMER_HOME.HomeSalePrice AS Price, ", _
                                  "CUSTOMER_HOME.HomeListingDate AS EventDate, CUSTOMER_HOME.ListingPrice AS Price, ").ToString & _
               "CUSTOMER_HOME.UseCustomCommission AS " & strRates & _
               "FROM (CUSTOMER_HOME LEFT JOIN CUSTOMER ON CUSTOMER_HOME.CustomerID = CUSTOMER.ID) " & _
               "LEFT JOIN LISTING_COMMISSION AS C ON C.ListingID = CUSTOMER_HOME.ID WHERE CUSTOMER_HOME." & _
               IIf(kind = "Sale", "CurrentlySold", "CurrentlyListed").ToString & " = True"
    End Function

    ''' <summary>One row per sale, purchase or listing of the given kinds whose date is in the range, with its commission.</summary>
    Friend Shared Function CommissionRows(ByVal rangeType As Enumerations.CommissionTabRangeType, ByVal today As Date, ByVal ParamArray kinds() As String) As DataTable
        Dim objRows As New DataTable("List")
        objRows.Columns.Add("ID")
        objRows.Columns.Add("ClientID")
        objRows.Columns.Add("Client")
        objRows.Columns.Add("Address")
        objRows.Columns.Add("City")
        objRows.Columns.Add("Type")
        objRows.Columns.Add("Date", GetType(DateTime))
        objRows.Columns.Add("Price", GetType(Decimal))
        objRows.Columns.Add("Commission", GetType(Decimal))
        For Each strKind As String In kinds
            For Each objRow As DataRow In QueryTable(SourceSQL(strKind)).Rows
                If Not InRange(rangeType, objRow("EventDate"), today) Then Continue For
                Dim dblPrice As Double = Val(DataAccess.DBNz(objRow("Price")))
                objRows.Rows.Add(objRow("ID"), objRow("ClientID"), objRow("Client"), objRow("Address"), objRow("City"), strKind, _
                                 objRow("EventDate"), dblPrice, GrossCommission(RatesOf(objRow), dblPrice))
            Next
        Next
        Return objRows
    End Function

    ''' <summary>The row's own rates when it overrides the defaults and has them; else the default rates.</summary>
    Private Shared Function RatesOf(ByVal row As DataRow) As ICommission
        If IsDBNull(row("UseCustom")) OrElse Not CBool(row("UseCustom")) OrElse IsDBNull(row("CommissionID")) Then Return frmMain.objCulture.CommissionDefaults
        Dim objRates As New Commission(frmMain.objCulture)
        objRates.IsTiered = CBool(row("IsTiered"))
        objRates.IsFixedRate = CBool(row("IsFixedRate"))
        objRates.IsFlatFee = CBool(row("IsFlatFee"))
        objRates.Tier1Ceiling = Val(DataAccess.DBNz(row("Tier1Ceiling")))
        objRates.Tier1Rate = Val(DataAccess.DBNz(row("Tier1Rate")))
        objRates.Tier2Rate = Val(DataAccess.DBNz(row("Tier2Rate")))
        objRates.FixedRate = Val(DataAccess.DBNz(row("FixedRate")))
        objRates.FlatFee = Val(DataAccess.DBNz(row("FlatFee")))
        Return objRates
    End Function

    ''' <summary>The first rate kind set (tiered, fixed rate, flat fee) decides, as in the listing and client windows.</summary>
    Friend Shared Function GrossCommission(ByVal rates As ICommission, ByVal price As Double) As Double
        Dim objCalculator As New CommissionCalculator(rates, price)
        If rates.IsTiered Then Return objCalculator.GetTieredCommission()
        If rates.IsFixedRate Then Return objCalculator.GetFixedRateCommission()
        If rates.IsFlatFee Then Return rates.FlatFee
        Return 0
    End Function
End Class
