' Runs a dialog that creates or edits one document link record, which holds a file path, a
' description, a document type and a client. The constructor fills both combo boxes and their
' parallel ID lists, loads the record in edit mode, and only then sets the loading flag so that
' change handlers start marking the form dirty. Save chooses between inserting and updating based
' on the dialog mode. Both paths check that the file exists and build double-quoted value strings
' from the controls and ID lists. Closing a dirty form asks whether to save first.
Imports System.IO

Public Class frmDocuments

#Region " Member Variables "
  ''' <summary>
  ''' Set by the change handlers once loading is done, cleared by PopulateData and by a successful
  ''' OK; Form_Closing prompts only while it is True.
  ''' </summary>
  Private mblnDirty As Boolean = False
  ''' <summary>
  ''' Stays False while the constructor fills the controls, so change events raised during loading
  ''' do not count as edits.
  ''' </summary>
  Private mblnDoneLoading As Boolean = False
  Private mobjObjectID As String = ""
  ''' <summary>
  ''' Read by cboType.SelectedIndex, so its order must match the combo items one for one; InitListUI
  ''' fills both together.
  ''' </summary>
  Private mobjDocTypeIDs As New ArrayList
  Private mobjClientIDs As New ArrayList
  ''' <summary>
  ''' Gets RefreshMe after an edit save; it is assigned only in edit mode when an ID was passed.
  ''' </summary>
  Private mobjRefreshable As IRefreshable
  Private mintSortOrdinal As Integer = 0
#End Region

#Region " Public Methods "
  Public Sub New(ByRef argRefreshableObject As IRefreshable, ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)
    MyBase.New(argMode, "Document")

    InitializeComponent()

    ' The combos must be filled before PopulateData, because PopulateData selects items by their
    ' display text.
    PopulateDocTypeComboBox()
    PopulateClientComboBox()
    If argMode = Enumerations.DialogMode.EditRecord Then
      If Not ObjectId Is Nothing Then
        PopulateData(ObjectId)
        mobjObjectID = ObjectId
        mobjRefreshable = argRefreshableObject
      End If
      ' The title uses the file name that PopulateData has just loaded.
      Me.Text = "Edit Document Link - " & txtFileName.Text
    End If

    txtFileName.Select()

    ' Set last so the TextChanged and SelectedIndexChanged events raised above leave mblnDirty
    ' False.
    mblnDoneLoading = True
  End Sub
#End Region

#Region " Private Methods "
  Private Sub PopulateDocTypeComboBox()
    With New BusinessObject(frmMain.objCulture, "DOCTYPE", frmMain.objCulture.DatabaseConnString)
      Dim strSQL As String = "SELECT ID, DOCTYPE FROM DOCTYPE ORDER BY DOCTYPE.DOCTYPE;"
      ' The query returns the ID plus the display column; InitListUI loads the display text into
      ' cboType and the IDs into mobjDocTypeIDs.
      .InitListUI(strSQL, "DOCTYPE", cboType, mobjDocTypeIDs, frmMain.objCulture.DatabaseConnString, False)
    End With
  End Sub

  Private Sub PopulateClientComboBox()
    With New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)
      Dim strSQL As String = "SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;"
      .InitListUI(strSQL, "ClientName", cboClient, mobjClientIDs, frmMain.objCulture.DatabaseConnString, True)
    End With
  End Sub

  Private Sub PopulateData(ByVal ObjectId As String)
    Dim myDoc As New BusinessObject(frmMain.objCulture, "DOCLINK", frmMain.objCulture.DatabaseConnString)
    ' Each row read overwrites the controls, so if several rows come back the last one wins; with
    ' no rows the fields stay as they were.
    Dim reader As OleDb.OleDbDataReader = myDoc.GetRecord(ObjectId)
    With reader
      Do While .Read
        txtFileName.Text = DataAccess.DBNz(.Item("FilePath"))
        txtDescr.Text = DataAccess.DBNz(.Item("Description"))
        ' A null ID and an empty ID both leave the combo blank. Otherwise the ID is turned into
        ' its display text, for example DocTypeID "5" becomes that type's name, which is then
        ' selected by string match.
        If IsDBNull(.Item("DocTypeID")) Then
          cboType.SelectedItem = ""
        ElseIf .Item("DocTypeID") = "" Then
          cboType.SelectedItem = ""
        Else
          cboType.SelectedItem = Culture.GetTextField("DOCTYPE", "DocType", "ID=""" & .Item("DocTypeID") & """", frmMain.objCulture.DatabaseConnString, "", "")
        End If
        If IsDBNull(.Item("ClientID")) Then
          cboClient.SelectedItem = ""
        ElseIf .Item("ClientID") = "" Then
          cboClient.SelectedItem = ""
        Else
          cboClient.SelectedItem = Culture.GetTextField("CUSTOMER", "LastName & ', ' & FirstName As ClientName", "ID=""" & .Item("ClientID") & """", frmMain.objCulture.DatabaseConnString, "ClientName", "")
        End If
      Loop
    End With

    'Cleanup
    reader.Close()
    reader = Nothing

    ' Closes the business object's own connection after the reader is closed.
    myDoc.DataAccObject.Close() 'check/force connection closure
    myDoc = Nothing

    mblnDirty = False
  End Sub

  ' Call this to save the doc link record
  Protected Overrides Function Save() As Boolean
    ' New mode inserts and edit mode updates; any other mode falls through and returns False, the
    ' Boolean default.
    If Mode = Enumerations.DialogMode.NewRecord Then
      ' Write the data to the database
      Return SaveDocumentLink()
    ElseIf Mode = Enumerations.DialogMode.EditRecord Then
      ' Re-save the record
      Dim flag As Boolean = ReSaveDocumentLink()
      ' The owner is refreshed whether or not the update succeeded.
      mobjRefreshable.RefreshMe()
      Return flag
    End If
  End Function

  Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    ' Yes saves and closes with OK, or cancels the close if the save fails; No closes without
    ' saving; Cancel keeps the dialog open.
    If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
      Select Case MessageBox.Show("Changes to this Document Link record have not been saved.  Do you wish to save your changes?", _
                                  "Save Document Link", _
                                  MessageBoxButtons.YesNoCancel, _
                                  MessageBoxIcon.Question, _
                                  MessageBoxDefaultButton.Button1)
        Case DialogResult.Yes
          If Me.Save() Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
          Else
            e.Cancel = True
          End If
        Case DialogResult.No
        Case DialogResult.Cancel
          e.Cancel = True
      End Select
    End If
  End Sub

  Private Function ReSaveDocumentLink() As Boolean
    ' Same validation as SaveDocumentLink: a non-empty path that names an existing file.
    If txtFileName.Text.Length = 0 Then
      MessageBox.Show("A File Name is required for a Document Link record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return False
    End If
    If Not System.IO.File.Exists(txtFileName.Text) Then
      MessageBox.Show("This file does not exist and cannot be saved.", "File Does Not Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End If

    Dim doc As New DocumentLink(frmMain.objCulture)

    ' Every text value is wrapped in double quotes, with embedded quotes doubled, so He said "hi"
    ' becomes "He said ""hi""". The IDs come from the parallel lists at each combo's
    ' SelectedIndex, so both combos need a selection.
    Dim strWhere As String = "SET FilePath = """ & Replace(txtFileName.Text, """", """""") & """, FileName = """ & Replace(FileIO.GetFileName(txtFileName.Text), """", """""") & """, Description = """ & Replace(txtDescr.Text, """", """""") & """, DocTypeID = """ _
                              & mobjDocTypeIDs(cboType.SelectedIndex).ToString & """, ClientID = """ _
                              & mobjClientIDs(cboClient.SelectedIndex).ToString & """ WHERE ID = """ _
                              & mobjObjectID & """"

    If doc.ReSave(strWhere) Then
      doc = Nothing
      Return True
    Else
      doc = Nothing
      Return False
    End If
  End Function

  Private Function SaveDocumentLink() As Boolean
    If txtFileName.Text.Length = 0 Then
      MessageBox.Show("A File Name is required for a Document Link record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
      Return False
    End If
    If Not System.IO.File.Exists(txtFileName.Text) Then
      MessageBox.Show("This file does not exist and cannot be saved.", "File Does Not Exist", MessageBoxButtons.OK, MessageBoxIcon.Error)
      Return False
    End If

    Dim doc As New DocumentLink(frmMain.objCulture)
    ' Passes the same five values, file path, file name, description, type ID and client ID, as a
    ' comma-separated list of quoted values, using the same quote doubling as the update.
    If doc.Save("""" & Replace(txtFileName.Text, """", """""") & """, """ & Replace(FileIO.GetFileName(txtFileName.Text), """", """""") & """, """ & Replace(txtDescr.Text, """", """""") & """, """ _
                  & mobjDocTypeIDs(cboType.SelectedIndex).ToString & """, """ _
                  & mobjClientIDs(cboClient.SelectedIndex).ToString & """") Then
      doc = Nothing
      Return True
    Else
      doc = Nothing
      Return False
    End If
  End Function
#End Region

#Region "Event Handlers"
  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
    Me.Close()
  End Sub

  Private Sub TextFieldsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFileName.TextChanged, txtDescr.TextChanged
    ' Edits count only after the constructor has finished.
    If mblnDoneLoading Then mblnDirty = True
  End Sub

  Private Sub Combos_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClient.SelectedIndexChanged, cboType.SelectedIndexChanged
    If mblnDoneLoading Then mblnDirty = True
  End Sub

  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
    ' Clears the dirty flag before Close so that Form_Closing does not prompt a second time.
    If Me.Save() = True Then
      mblnDirty = False
      Me.DialogResult = Windows.Forms.DialogResult.OK
      Me.Close()
    End If
  End Sub

  Private Sub btnOpenDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenDocument.Click
    OpenDocument(txtFileName.Text)
  End Sub

  ''' <summary>
  ''' Also opens a document pinned to the main window's Files group.
  ''' </summary>
  Friend Shared Sub OpenDocument(ByVal argFileName As String)
    ' An empty name returns silently. A missing file or a failed launch shows a message instead of
    ' throwing.
    If argFileName = "" Then Return
    If System.IO.File.Exists(argFileName) Then
      Try
        FileIO.OpenWithDesktop(argFileName)
      Catch ex As Exception
        MessageBox.Show("Could not start the program associated with this filename or document. Error: " & ex.Message, "Cannot Open Document", MessageBoxButtons.OK, MessageBoxIcon.Error)
      End Try
    Else
      MessageBox.Show("This file does not exist and cannot be opened.", "Cannot Open Document", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End If
  End Sub

  Private Sub btnDocumentType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDocumentType.Click
  End Sub

  Private Sub btnBrowseFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseFile.Click
    If openDoc.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' Setting the text raises TextChanged, which marks the form dirty.
      txtFileName.Text = openDoc.FileName
    End If
  End Sub

  Private Sub btnNewClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewClient.Click
    Dim myFrm As New frmClientsV2(Nothing, Enumerations.DialogMode.NewRecord, frmMain.tabBaseCollection, Nothing, False)
    If myFrm.ShowDialog = Windows.Forms.DialogResult.OK Then
      ' Reloads the client list only when the new-client dialog returns OK, so the new client can
      ' be chosen.
      PopulateClientComboBox()
    End If
    myFrm.Dispose()
  End Sub

  Private Sub btnEditClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditClient.Click
    ' Returns when no client or the blank entry is selected. The edit dialog's result is ignored,
    ' and the client list is not reloaded afterwards.
    If cboClient.SelectedIndex < 0 Or cboClient.SelectedItem = "" Then Return
    Dim myFrm As New frmClientsV2(Nothing, Enumerations.DialogMode.EditRecord, frmMain.tabBaseCollection, mobjClientIDs(cboClient.SelectedIndex).ToString, False)
    myFrm.ShowDialog()
  End Sub

#End Region
End Class
