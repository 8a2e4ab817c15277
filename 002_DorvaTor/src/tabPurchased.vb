''' <summary>
''' The Purchased tab: the clients' purchases (CUSTOMER_BUYER.IsPurchased). Edit opens the buyer;
''' Delete deletes purchase records. In split mode the pane under the grid shows the purchase notes.
''' </summary>
Public Class tabPurchased
    Inherits tabClientList

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New("Purchased", "Purchased", "Purchase", "CustomerID", splitMode)
        RefreshGrid()
    End Sub

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("SELECT CUSTOMER_BUYER.ID AS [ID], CUSTOMER.ID AS [CustomerID], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], ")
        sbSQL.Append("CUSTOMER.City, CUSTOMER_BUYER.PurchaseDate AS [Purchase Date], CUSTOMER_BUYER.PurchasePrice AS [Purchase Price], ")
        sbSQL.Append("CUSTOMER_BUYER.MinPrice AS [Min Price], CUSTOMER_BUYER.MaxPrice AS [Max Price], CUSTOMER_BUYER.PreQualified AS [Pre-Qualified], ")
        sbSQL.Append("CUSTOMER_BUYER.HomePurchaseNotes AS [Notes] ")
        sbSQL.Append("FROM CUSTOMER INNER JOIN CUSTOMER_BUYER ON CUSTOMER.ID = CUSTOMER_BUYER.CustomerID ")
        sbSQL.Append("WHERE CUSTOMER_BUYER.IsPurchased = True ORDER BY CUSTOMER_BUYER.PurchaseDate;")
        ListSQL = sbSQL.ToString
        LoadRows(ListSQL)
    End Sub

    Protected Overrides Function RecordObject() As BusinessObject
        Return New Client_BuyerInfo(frmMain.objCulture)
    End Function

    Protected Overrides Function PreviewText(ByVal rowID As String) As String
        Return SelectedValues("Notes")(0)
    End Function

End Class
