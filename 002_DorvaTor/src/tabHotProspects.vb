''' <summary>
''' The Hot Prospects tab: the clients flagged as hot prospects (CUSTOMER.HotProspect), with the
''' Clients tab's columns. Open/Edit or a double-click opens the client window on the row, New opens
''' it for a new client, Delete deletes the selected clients.
''' </summary>
Public Class tabHotProspects
    Inherits tabTabBase

    Private m_objGrid As ClientTabGrid

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Hot Prospects"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick

        m_objGrid = New ClientTabGrid(Me, gridMain, "Hot Prospect")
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
        ListSQL = tabClients.CLIENTLISTSQL & "WHERE CUSTOMER.HotProspect = True ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;"
        m_objGrid.Load(ListSQL)
    End Sub

    Public Overrides Sub EditTab()
        m_objGrid.EditClient("ID")
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    Public Overrides Sub NewRecord()
        m_objGrid.OpenClient(Nothing)
    End Sub

    Public Overrides Sub DeleteTab()
        m_objGrid.DeleteSelected(New Client(frmMain.objCulture))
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
