''' <summary>
''' The Sold tab: the sold listings (CUSTOMER_HOME.CurrentlySold). Edit opens the listing, New a new one;
''' Delete deletes listings. In split mode the pane under the grid shows the selected listing's notes.
''' </summary>
Public Class tabSold
    Inherits tabClientList

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New("Sold", "Sold", "Sale", "CustomerID", splitMode)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append(tabListed.LISTINGSELECT)
        sbSQL.Append("CUSTOMER_HOME.HomeSaleDate AS [Sale Date], CUSTOMER_HOME.HomeSalePrice AS [Sale Price], CUSTOMER_HOME.PossessionDate AS [Possession], ")
        sbSQL.Append(tabListed.LISTINGDETAILSFROM)
        sbSQL.Append("WHERE CUSTOMER_HOME.CurrentlySold = True ORDER BY CUSTOMER_HOME.HomeSaleDate;")
        ListSQL = sbSQL.ToString
        LoadRows(ListSQL)
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New Client_HomeInfo(frmMain.objCulture)
    End Function

    Protected Overrides Function PreviewText(ByVal rowID As String) As String
        Return PreviewRowText.GetTextForListing(rowID)
    End Function

End Class
