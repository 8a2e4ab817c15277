''' <summary>
''' The Purchased tab: the clients' purchases (CUSTOMER_BUYER.IsPurchased). Open/Edit or a
''' double-click opens the client window on the buyer, New opens it for a new client, Delete deletes
''' the selected purchase records. In split mode a pane under the grid shows the purchase notes.
''' </summary>
Public Class tabPurchased
    Inherits tabTabBase

    Private m_objGrid As ClientTabGrid

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Purchased"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        splitMain.Panel2Collapsed = Not splitMode

        m_objGrid = New ClientTabGrid(Me, gridMain, "Purchase")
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
        sbSQL.Append("SELECT CUSTOMER_BUYER.ID AS [ID], CUSTOMER.ID AS [CustomerID], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], ")
        sbSQL.Append("CUSTOMER.City, CUSTOMER_BUYER.PurchaseDate AS [Purchase Date], CUSTOMER_BUYER.PurchasePrice AS [Purchase Price], ")
        sbSQL.Append("CUSTOMER_BUYER.MinPrice AS [Min Price], CUSTOMER_BUYER.MaxPrice AS [Max Price], CUSTOMER_BUYER.PreQualified AS [Pre-Qualified], ")
        sbSQL.Append("CUSTOMER_BUYER.HomePurchaseNotes AS [Notes] ")
        sbSQL.Append("FROM CUSTOMER INNER JOIN CUSTOMER_BUYER ON CUSTOMER.ID = CUSTOMER_BUYER.CustomerID ")
        sbSQL.Append("WHERE CUSTOMER_BUYER.IsPurchased = True ORDER BY CUSTOMER_BUYER.PurchaseDate;")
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
        m_objGrid.DeleteSelected(New Client_BuyerInfo(frmMain.objCulture))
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
        Dim colNotes As List(Of String) = m_objGrid.SelectedValues("Notes")
        txtPreview.Text = ""
        If colNotes.Count > 0 Then txtPreview.Text = colNotes(0)
    End Sub

End Class
