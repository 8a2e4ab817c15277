''' <summary>
''' The document links (DOCLINK rows), of every client or of one. New and Edit open the document
''' link dialog; Delete removes the selected links (the files stay).
''' </summary>
Public Class tabDocuments
    Inherits tabRecordList

    Private ReadOnly mstrClientID As String

    ''' <summary>
    ''' A client's list adds the client's name to the page key, so that it gets a page of its own.
    ''' </summary>
    Public Sub New(ByVal clientID As String)
        MyBase.New(If(String.IsNullOrEmpty(clientID), "Documents", "Documents - " & ClientName(clientID)))
        mstrClientID = If(clientID, "")
        RefreshGrid(True)
    End Sub

    ''' <summary>
    ''' "ID", "File Name", "Location" and "Description" are the names the main window's Files
    ''' group reads from a document row dropped on it.
    ''' </summary>
    Private Const DOCUMENTSQL As String = "SELECT DOCLINK.ID AS [ID], DOCLINK.FileName AS [File Name], DOCLINK.Description AS [Description], " & _
                                          "DOCTYPE.DocType AS [Document Type], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS [Client], DOCLINK.FilePath AS [Location] " & _
                                          "FROM (DOCLINK LEFT JOIN DOCTYPE ON DOCLINK.DocTypeID = DOCTYPE.ID) LEFT JOIN CUSTOMER ON DOCLINK.ClientID = CUSTOMER.ID "

    Public Overrides Sub RefreshGrid(Optional ByVal argResetColumns As Boolean = False)
        If mstrClientID = "" Then
            ListSQL = DOCUMENTSQL & "ORDER BY DOCLINK.FileName;"
            FillGrid(gridRecords, ListSQL, "Document")
        Else
            ' The export takes SQL alone, with no place for the client's ID.
            ListSQL = ""
            FillGrid(gridRecords, DOCUMENTSQL & "WHERE DOCLINK.ClientID = ? ORDER BY DOCLINK.FileName;", "Document", mstrClientID)
        End If
    End Sub

    ''' <summary>
    ''' A document row dragged onto the main window's Files group becomes a button there.
    ''' </summary>
    Private Sub gridRecords_RowDrag(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowDragEventArgs) Handles gridRecords.RowDrag
        Dim objRows As DataView = QueryTable(DOCUMENTSQL & "WHERE DOCLINK.ID = ?;", e.Row.Cells("ID").Text).DefaultView
        If objRows.Count > 0 Then gridRecords.DoDragDrop(objRows(0), DragDropEffects.Copy Or DragDropEffects.Move)
    End Sub

    Public Overrides Sub NewRecord()
        Dim frm As New frmDocuments(Me, Enumerations.DialogMode.NewRecord)
        frm.ShowDialog()
        RefreshGrid()
    End Sub

    ''' <summary>
    ''' The dialog refreshes this tab itself when it saves an edit.
    ''' </summary>
    Public Overrides Sub EditTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 Then Exit Sub
        Dim frm As New frmDocuments(Me, Enumerations.DialogMode.EditRecord, colIDs(0))
        frm.ShowDialog()
    End Sub

    Public Overrides Sub DeleteTab()
        Dim colIDs As List(Of String) = SelectedIDs(gridRecords)
        If colIDs.Count = 0 OrElse Not ConfirmDelete(colIDs.Count & " selected document link(s)? The files themselves are kept") Then Exit Sub
        Dim objLink As New DocumentLink(frmMain.objCulture)
        For Each strID As String In colIDs
            objLink.ObjectID = strID
            objLink.Delete()
        Next
        RefreshGrid()
    End Sub

End Class
