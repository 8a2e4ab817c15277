''' <summary>
''' Dialog for adding or editing a single comment for one client. The constructor stores the client
''' ID and, in edit mode with an ID given, loads the existing text through PopulateData before
''' setting mblnDoneLoading, so loading never marks the form dirty. OK calls Save, which picks
''' SaveNote for inserts or ReSaveNote for updates by Mode, and both refuse an empty comment. Text
''' edits after loading set mblnDirty, which Form_Closing uses to offer saving unless the culture
''' object suppresses save warnings.
''' </summary>
Public Class frmClientNote

#Region "Member data"

    ''' <summary>
    ''' Set by text edits after loading and cleared after a load or a successful OK save;
    ''' Form_Closing prompts only while it is True.
    ''' </summary>
    Private mblnDirty As Boolean = False
    ''' <summary>
    ''' Stays False during construction so that filling txtNotes in PopulateData is not counted as
    ''' an edit.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' ID of the comment being edited, used in the WHERE clause built by ReSaveNote; it stays empty
    ''' for new records.
    ''' </summary>
    Private mobjObjectID As String = ""
    Private mstrClientID As String = ""

#End Region

#Region "Functions and subs"

  
    ''' <summary>
    ''' A Mode other than NewRecord or EditRecord falls through and returns False, so OK leaves the
    ''' dialog open.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        Select Case Mode
            Case Enumerations.DialogMode.NewRecord
                Return SaveNote()

            Case Enumerations.DialogMode.EditRecord
                Return ReSaveNote()

        End Select
    End Function

#End Region

    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal ClientID As String, Optional ByVal ObjectId As String = Nothing)
        MyBase.New(argMode, "Client Comment")

        ' This call is required by the designer.
        InitializeComponent()
        mstrClientID = ClientID
        ' Add any initialization after the InitializeComponent() call.

        If (argMode = Enumerations.DialogMode.EditRecord) Then
            ' Without an ID the form is still titled for editing but starts blank, and its later
            ' update uses an empty ID in the WHERE clause.
            If Not (ObjectId Is Nothing) Then
                Call PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If
            ' Setup UI
            Me.Text = "Edit Comment"
        End If

        txtNotes.Select()
        mblnDoneLoading = True
    End Sub


    Private Sub PopulateData(ByVal ObjectId As String)

        Dim objComment As New BusinessObject(frmMain.objCulture, "CLIENTCOMMENTS", frmMain.objCulture.DatabaseConnString)
        Dim drComment As OleDb.OleDbDataReader

        drComment = objComment.GetRecord(ObjectId)

        ' Every returned row is read, so the last row's comment wins, and with no rows the text
        ' stays empty.
        Do Until drComment.Read = False
            txtNotes.Text = DataAccess.DBNz(drComment.Item("Comment"))
        Loop

        drComment.Close()
        drComment = Nothing
        ' Closes the connection behind the business object once the reader is finished.
        objComment.DataAccObject.Close()
        objComment = Nothing

        mblnDirty = False

    End Sub

    Private Function SaveNote() As Boolean

        ' Exit Function here returns the default Boolean False, keeping the dialog open.
        If Me.txtNotes.Text.Length = 0 Then
            MessageBox.Show("You must supply a Comment", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        Dim objComment As New ClientComment(frmMain.objCulture)

        ' Passes one comma-separated value string: the current time inside CDATE("..."), the
        ' comment with each double quote doubled so it stays inside its quoted literal, and the
        ' quoted client ID. For the text She said "hi" the middle value becomes "She said ""hi""".
        Return objComment.Save("CDATE(" & """" & Now & """" & ")" & "," & """" & txtNotes.Text.Replace("""", """""") & """" & "," & """" & mstrClientID & """")

    End Function

    Private Function ReSaveNote() As Boolean

        If Me.txtNotes.Text.Length = 0 Then
            MessageBox.Show("You must supply a Comment", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Function
        End If

        Dim objComment As New ClientComment(frmMain.objCulture)
        ' Builds the SET and WHERE part of an update with the same quoting as SaveNote, restamping
        ' CommentDate with the current time and matching the row by the stored comment ID.
        Dim strComment As String = "SET CommentDate = CDATE(" & """" & Now & """" & "), Comment = " & """" & txtNotes.Text.Replace("""", """""") & """" & ", ClientID = " & """" & mstrClientID & """" & " WHERE ID = " & """" & mobjObjectID & """"

        ' Assigning to the function name makes a False result from ReSave the function's return
        ' value.
        ReSaveNote = objComment.ReSave(strComment)
        If ReSaveNote = True Then Return True

    End Function


#Region "Event Handlers"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        If Save() Then
            mblnDirty = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If mblnDirty And frmMain.objCulture.SuppressSaveWarnings = False Then

            ' Yes saves and closes with OK, but a failed save such as an empty comment cancels the
            ' close; No closes without saving.
            Select Case MessageBox.Show("Changes to this Comment have not been saved.  Do you wish to save your changes?", "Save Comment", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If Save() Then
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.No, Windows.Forms.DialogResult.None
                    Exit Sub
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        Me.Close()
    End Sub

    ''' <summary>
    ''' Only txtNotes raises this, and only edits made after construction count.
    ''' </summary>
    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        If mblnDoneLoading = True Then mblnDirty = True
    End Sub

#End Region

End Class
