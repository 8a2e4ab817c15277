''' <summary>
''' The document links (DOCLINK rows), of every client or of one. New and Edit open the document
''' link dialog; Delete removes the selected links (the files stay).
''' </summary>
Public Class tabDocuments
    Inherits tabTabBase

    Private ReadOnly mstrClientID As String

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Sub New(ByVal clientID As String)
        InitializeComponent()
        mstrClientID = If(clientID, "")
        If mstrClientID <> "" Then
            tabMain.Key = "Documents - " & ClientName(mstrClientID)
            tabMain.Text = tabMain.Key
            tabMain.Tag = tabMain.Key
            lblTitle.Text = tabMain.Key
        End If

        Header.CenterText = lblTitle.Text
        Header.LeftText = Format(Now, "MMMM-dd-yyyy hh:mm:ss tt")
        Footer.CenterText = Application.ProductName

        tabMain.ContextMenuStrip = tabRightClick
        gridDocuments.ContextMenuStrip = rightClick

        RefreshGrid(True)
    End Sub

    ''' <summary>
    ''' "ID", "File Name", "Location" and "Description" are the names the main window's Files
    ''' group reads from a document row.
    ''' </summary>
    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        Dim strSQL As String = "SELECT DOCLINK.ID AS [ID], DOCLINK.FileName AS [File Name], DOCLINK.Description AS [Description], " & _
                               "DOCTYPE.DocType AS [Document Type], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], DOCLINK.FilePath AS [Location] " & _
                               "FROM (DOCLINK LEFT JOIN DOCTYPE ON DOCLINK.DocTypeID = DOCTYPE.ID) LEFT JOIN CUSTOMER ON DOCLINK.ClientID = CUSTOMER.ID "
        If mstrClientID = "" Then
            ListSQL = strSQL & "ORDER BY DOCLINK.FileName;"
            FillGrid(gridDocuments, ListSQL, "Document")
        Else
            ' The export takes SQL alone, with no place for the client's ID.
            ListSQL = ""
            FillGrid(gridDocuments, strSQL & "WHERE DOCLINK.ClientID = ? ORDER BY DOCLINK.FileName;", "Document", mstrClientID)
        End If
    End Sub

    Public Overrides Sub RefreshTab()
        RefreshGrid()
    End Sub

    Public Overrides Function DoRightClick() As Boolean
        Return SelectedIDs(gridDocuments).Count > 0
    End Function

    Public Overrides Sub NewRecord()
        Dim frm As New frmDocuments(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    Public Overrides Sub NewTab()
        NewRecord()
    End Sub

    ''' <summary>
    ''' The dialog refreshes this tab itself when it saves an edit.
    ''' </summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridDocuments)
        If colIDs.Count = 0 Then Exit Sub
        Dim frm As New frmDocuments(Me, Enumerations.DialogMode.EditRecord, colIDs(0))
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridDocuments)
        If colIDs.Count = 0 Then Exit Sub
        If MessageBox.Show("Really delete the " & colIDs.Count & " selected document link(s)? The files themselves are kept.", "Confirm Delete", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            Exit Sub
        End If
        Dim objLink As New DocumentLink(frmMain.objCulture)
        For Each strID As String In colIDs
            objLink.ObjectID = strID
            objLink.Delete()
        Next
        RefreshGrid()
    End Sub

    Public Overrides Sub PrintTab()
        PrintTabBase(lblTitle.Text, gridDocuments, Header, Footer)
    End Sub

    Public Overrides Sub ExportTab()
        ExportToExcel()
    End Sub

    Public Overrides Sub SelectAllRecords()
        SelectAll(gridDocuments)
    End Sub

    Private Sub gridDocuments_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridDocuments.RowDoubleClick
        EditTab()
    End Sub

    Private Sub toolNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolNew.Click
        NewRecord()
    End Sub

    Private Sub toolEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolEdit.Click
        EditTab()
    End Sub

    Private Sub toolDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolDelete.Click
        DeleteTab()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolRefresh.Click
        RefreshTab()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        PrintTab()
    End Sub

    Private Sub toolExportToExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolExportToExcel.Click
        ExportTab()
    End Sub

End Class
