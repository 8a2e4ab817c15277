''' <summary>
''' The Custom tab: every client with its custom fields (CUSTOMFIELDS), the columns captioned with
''' the names set for them in the culture. Open/Edit or a double-click opens the custom fields window
''' on the row's client (New for a client with none yet), Delete clears the selected clients'
''' custom fields.
''' </summary>
Public Class tabCustomFields
    Inherits tabTabBase

    Private m_objGrid As ClientTabGrid

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        Header.CenterText = "Custom Fields"
        Footer.CenterText = "© Torsavex Software Development."
        tabMain.ContextMenuStrip = tabRightClick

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
        Dim sbSQL As New System.Text.StringBuilder
        sbSQL.Append("SELECT CUSTOMFIELDS.ID AS [ID], CUSTOMER.ID AS [ClientID], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], ")
        sbSQL.Append("CUSTOMFIELDS.Text1, CUSTOMFIELDS.Text2, CUSTOMFIELDS.Text3, CUSTOMFIELDS.Text4, CUSTOMFIELDS.Text5, ")
        sbSQL.Append("CUSTOMFIELDS.Date1, CUSTOMFIELDS.Date2, CUSTOMFIELDS.Date3 ")
        sbSQL.Append("FROM CUSTOMER LEFT JOIN CUSTOMFIELDS ON CUSTOMER.ID = CUSTOMFIELDS.ClientID ")
        sbSQL.Append("ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName;")
        ListSQL = sbSQL.ToString
        m_objGrid.Load(ListSQL)

        With frmMain.objCulture.CustomFields
            gridMain.RootTable.Columns("Text1").Caption = .Text1
            gridMain.RootTable.Columns("Text2").Caption = .Text2
            gridMain.RootTable.Columns("Text3").Caption = .Text3
            gridMain.RootTable.Columns("Text4").Caption = .Text4
            gridMain.RootTable.Columns("Text5").Caption = .Text5
            gridMain.RootTable.Columns("Date1").Caption = .Date1
            gridMain.RootTable.Columns("Date2").Caption = .Date2
            gridMain.RootTable.Columns("Date3").Caption = .Date3
        End With
    End Sub

    ''' <summary>A client with no custom fields yet gets them new; the window reloads the tab on an edit.</summary>
    Public Overrides Sub EditTab()
        Dim colClientIDs As List(Of String) = m_objGrid.SelectedValues("ClientID")
        If colClientIDs.Count = 0 Then Exit Sub
        Dim strID As String = m_objGrid.SelectedValues("ID")(0)
        If strID = "" Then
            Dim frmNew As New frmCustomFields(Me, Enumerations.DialogMode.NewRecord, colClientIDs(0))
            If frmNew.ShowDialog() = DialogResult.OK Then RefreshGrid()
        Else
            Dim frmEdit As New frmCustomFields(Me, Enumerations.DialogMode.EditRecord, colClientIDs(0), strID)
            frmEdit.ShowDialog()
        End If
    End Sub

    Public Overrides Sub DeleteTab()
        m_objGrid.DeleteSelected(New CustomFields(frmMain.objCulture))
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
