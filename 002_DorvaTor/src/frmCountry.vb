''' <summary>
''' Dialog for creating or editing a country record with a name and an abbreviation. In edit mode
''' the constructor loads the stored values through PopulateData and only then sets mblnDoneLoading,
''' so text changes from that point on mark the form dirty. Both the OK button and the Yes answer in
''' the closing prompt go through Save. Save hands off to SaveRecord for new records or ReSave for
''' edited ones, and each builds a quoted value string for a Country object.
''' </summary>
Public Class frmCountry
    ''' <summary>
    ''' Set by TextFieldsChanged after loading and cleared by PopulateData or a successful OK, so
    ''' the closing prompt appears only after real user edits.
    ''' </summary>
    Private mblnDirty As Boolean = False
    ''' <summary>
    ''' Stays False until the constructor ends, so text filled in by PopulateData does not count as
    ''' an edit.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' Identifies the record for the WHERE part in ReSave; stays "" for new records or when no id
    ''' is given.
    ''' </summary>
    Private mobjObjectID As String = ""

    ''' <summary>
    ''' The result depends only on both fields being non-empty, the same checks that make SaveRecord
    ''' and ReSave warn and stop. For example, a name of "France" with a blank abbreviation shows a
    ''' warning and returns False, so the caller keeps the form open.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        'Wrapper for New/Edit  functions
        If Me.Mode = Enumerations.DialogMode.NewRecord Then
            SaveRecord()
        ElseIf Me.Mode = Enumerations.DialogMode.EditRecord Then
            ReSave()
        End If
        Return txtName.Text.Length > 0 AndAlso txtAbbrev.Text.Length > 0
    End Function

    Public Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)

        MyBase.New(argMode, "Country")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        If argMode = Enumerations.DialogMode.EditRecord Then
            If Not ObjectId Is Nothing Then
                PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If
            ' Uses the name that PopulateData has just loaded; without an id the title ends after
            ' the dash.
            Me.Text = "Edit Country - " & txtName.Text
        End If
        mblnDoneLoading = True
    End Sub
    Private Sub PopulateData(ByVal ObjectId As String)
        'Populate for Edit
        Dim tempBO As BusinessObject = New BusinessObject(frmMain.objCulture, "COUNTRY", _
                                                        frmMain.objCulture.DatabaseConnString)
        Dim aRdr As OleDb.OleDbDataReader
        aRdr = tempBO.GetRecord(ObjectId)

        ' If several rows come back the last one wins; with no rows the fields stay empty.
        While aRdr.Read
            txtName.Text = DataAccess.DBNz(aRdr("Name"))
            txtAbbrev.Text = DataAccess.DBNz(aRdr("Abbreviation"))
        End While

        aRdr.Close()
        aRdr = Nothing
        ' Closes the connection held by the business object after the reader is done with it.
        tempBO.DataAccObject.Close()
        tempBO = Nothing

        mblnDirty = False
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Prompt to save changed data
        Dim dlgRes As DialogResult
        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            dlgRes = _
                MessageBox.Show("Changes to this Country record have not been saved." & _
                                "  Do you wish to save your changes?", _
                                "Save Country", MessageBoxButtons.YesNoCancel, _
                                MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            Select Case dlgRes
                Case DialogResult.Yes
                    ' Save changes and continue closing form
                    If Me.Save() Then
                        Me.DialogResult = DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case DialogResult.Cancel
                    ' Do not close form - allow user to continue editing
                    e.Cancel = True
                Case DialogResult.No
                    ' Close without saving
            End Select
        End If
    End Sub
    Private Sub ReSave()
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Country record", _
                "Required Field", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtAbbrev.Text.Length = 0 Then
            MessageBox.Show("An Abbreviation is required for a Country record", _
                "Required Field", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim tempCountry As Country = New Country(frmMain.objCulture)
        ' Each embedded double quote is doubled so the value stays inside its quoted literal; a
        ' name a"b becomes "a""b".
        Dim objValue As String = "SET Name = " & """" & txtName.Text.Replace("""", """""") & """, Abbreviation = " & _
            """" & txtAbbrev.Text.Replace("""", """""") & """" & "WHERE ID = """ & mobjObjectID.Replace("""", """""") & """"
        tempCountry.ReSave(objValue)
    End Sub

    Private Sub SaveRecord()
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Country record", _
                "Required Field", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtAbbrev.Text.Length = 0 Then
            MessageBox.Show("An Abbreviation is required for a Country record", _
                "Required Field", _
                MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim tempCountry As Country = New Country(frmMain.objCulture)
        ' Passes a name-then-abbreviation pair of quoted values separated by a comma, with quotes
        ' doubled as in ReSave.
        tempCountry.Save("""" & txtName.Text.Replace("""", """""") & """,""" & txtAbbrev.Text.Replace("""", """""") & """")
    End Sub

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' The Tag works both as an opt-out marker and as the field label in the error text.
        If sender.tag = "[IgnoreValidation]" Then Exit Sub

        Dim strError As String = ""

        ' Empty text cancels the focus change; otherwise the empty strError clears both the hint
        ' label and the error icon.
        If sender.Text.Length = 0 Then
            strError = "Please select a " & sender.Tag & " for this Country"
            e.Cancel = True
        End If

        lblHintOrError.Text = strError
        Me.ErrorProvider1.SetIconPadding(sender, 5)
        Me.ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        Me.ErrorProvider1.SetError(sender, strError)


    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()

    End Sub

    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtAbbrev.TextChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A failed save leaves the dirty flag set, so closing later still prompts.
        If Not Me.Save() Then Exit Sub
        mblnDirty = False
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
