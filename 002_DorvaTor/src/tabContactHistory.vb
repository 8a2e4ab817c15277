''' <summary>
''' The Contact History tab: every client's contact history (CLIENTHISTORY), newest first.
''' Open/Edit or a double-click opens the client window on the row's client, Delete deletes the
''' selected history items.
''' </summary>
Public Class tabContactHistory
    Inherits tabTabBase

    Private m_objGrid As ClientTabGrid

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Contact History"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick

        m_objGrid = New ClientTabGrid(Me, gridMain, "Contact")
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
        sbSQL.Append("SELECT CLIENTHISTORY.ID AS [ID], CLIENTHISTORY.ChildRecID AS [ClientID], CLIENTHISTORY.DateEntered AS [Contact Date], ")
        sbSQL.Append("CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], CLIENTHISTORY.Action, CLIENTHISTORY.Description ")
        sbSQL.Append("FROM CUSTOMER INNER JOIN CLIENTHISTORY ON CUSTOMER.ID = CLIENTHISTORY.ChildRecID ")
        sbSQL.Append("ORDER BY CLIENTHISTORY.DateEntered DESC;")
        ListSQL = sbSQL.ToString
        m_objGrid.Load(ListSQL)
    End Sub

    Public Overrides Sub EditTab()
        m_objGrid.EditClient("ClientID")
    End Sub

    Public Overrides Sub DeleteTab()
        m_objGrid.DeleteSelected(New BusinessObject(frmMain.objCulture, "CLIENTHISTORY", frmMain.objCulture.DatabaseConnString))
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

End Class
