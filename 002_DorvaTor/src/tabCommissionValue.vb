''' <summary>
''' Accounting / Commission Value: the commission each current listing would earn at its list price,
''' for listings of all dates, listed this month or this year to date; worked out as the commission
''' tab works out a sale's.
''' </summary>
Public Class tabCommissionValue
    Inherits tabRecordList

    Private mRangeType As Enumerations.CommissionTabRangeType
    ''' <summary>The flag the main window passes (True here); the list shows no split pane.</summary>
    Private mblnSplitMode As Boolean

    Public Sub New(ByVal rangeType As Enumerations.CommissionTabRangeType, ByVal splitMode As Boolean)
        MyBase.New(tabCommission.PageName("Commission Value", rangeType))
        mRangeType = rangeType
        mblnSplitMode = splitMode
        toolNew.Visible = False
        toolDelete.Visible = False
        RefreshGrid(True)
    End Sub

    ''' <summary>Opens the listing, as the commission tab does.</summary>
    Public Overrides Sub EditTab()
        tabCommission.OpenRow(Me, gridRecords)
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        ListSQL = tabCommission.SourceSQL("Listing")
        FillGrid(gridRecords, tabCommission.CommissionRows(mRangeType, Today, "Listing"), "Listing")
        gridRecords.RootTable.Columns("ClientID").Visible = False
    End Sub

End Class
