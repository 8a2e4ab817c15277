''' <summary>
''' The Clients tab: every client (CUSTOMER) in a grid. Open/Edit or a double-click opens the client
''' window on the row, New opens it for a new client, Delete deletes the selected clients. In split
''' mode (Culture.ClientTabShowSplitter) a pane under the grid shows the selected client's notes.
''' </summary>
Public Class tabClients
    Inherits tabTabBase

    ''' <summary>The client list's columns and joins; the Hot Prospects tab adds its WHERE to it.</summary>
    Friend Const CLIENTLISTSQL As String = "SELECT CUSTOMER.ID AS [ID], CUSTOMER.LastName AS [Last Name], CUSTOMER.FirstName AS [First Name], " & _
        "CUSTOMER.Telephone, CUSTOMER.Cellular, CUSTOMER.EmailAddress AS [Email], CUSTOMER.Address1 AS [Address], CUSTOMER.City, " & _
        "PROVINCE.Abbreviation AS [Prov/State], CUSTOMER.PostCode AS [Post Code], CUSTOMERTYPE.TypeDescr AS [Type], " & _
        "CUSTOMER.ClientNum AS [Client #], CUSTOMER.ActiveFlag AS [Active] " & _
        "FROM (CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN CUSTOMERTYPE ON CUSTOMER.TypeID = CUSTOMERTYPE.ID "

    Private m_objGrid As ClientTabGrid

    Public Sub New(ByVal splitMode As Boolean)
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Clients"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick
        splitMain.Panel2Collapsed = Not splitMode

        m_objGrid = New ClientTabGrid(Me, gridMain, "Client")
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
        ListSQL = CLIENTLISTSQL & "ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;"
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

    ''' <summary>The split pane shows the selected client's notes, newest first.</summary>
    Private Sub gridMain_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridMain.SelectionChanged
        If splitMain.Panel2Collapsed OrElse m_objGrid Is Nothing Then Exit Sub
        Dim colIDs As List(Of String) = m_objGrid.SelectedValues("ID")
        txtPreview.Text = ""
        If colIDs.Count = 0 Then Exit Sub
        Dim sbText As New System.Text.StringBuilder
        For Each objRow As DataRow In ClientTabGrid.ReadTable("SELECT CommentDate, Comment FROM CLIENTCOMMENTS WHERE ClientID = ? ORDER BY CommentDate DESC;", colIDs(0)).Rows
            sbText.Append(DataAccess.DBNz_Date(objRow("CommentDate")).ToShortDateString & ": " & DataAccess.DBNz(objRow("Comment")) & vbNewLine)
        Next
        txtPreview.Text = sbText.ToString
    End Sub

End Class
