''' <summary>
''' Dialog for editing one client's five text and three date custom fields. The constructor sets the
''' title and labels and, in edit mode with an object ID, loads the stored row through PopulateData
''' before mblnDoneLoading is set, so loading never marks the form dirty. After that, every text,
''' date or blank-box change sets mblnDirty. OK, or a Yes at the closing prompt, runs Save, which
''' writes a new row through SaveCustomFields and, in edit mode, asks the caller to refresh.
''' </summary>
Public Class frmCustomFields
    Inherits DorvaTor.dlgBaseDialog

    ''' <summary>
    ''' Set by the change handlers once loading is done, cleared by PopulateData and by a successful
    ''' OK, and read when the form closes to decide whether to prompt.
    ''' </summary>
    Private mblnDirty As Boolean = False
    ''' <summary>
    ''' Stays False until the constructor finishes, so control changes made by the designer or
    ''' PopulateData do not count as user edits.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    Private mobjObjectID As String = ""
    Private mstrClientID As String       'ID of the client who's record this is
    ''' <summary>
    ''' Assigned only in edit mode when an object ID is passed; Save calls RefreshMe on it after an
    ''' edit-mode save.
    ''' </summary>
    Private mobjRefreshable As IRefreshable

    ''' <summary>
    ''' In any mode other than new or edit, neither branch runs and the function returns its default
    ''' of False.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        If Me.Mode = Enumerations.DialogMode.NewRecord Then
            Return SaveCustomFields()
        ElseIf Me.Mode = Enumerations.DialogMode.EditRecord Then
            Dim blnReturn As Boolean = SaveCustomFields()
            ' The caller is refreshed whether or not the save succeeded; the result is returned
            ' afterwards.
            mobjRefreshable.RefreshMe()
            Return blnReturn
        End If
    End Function

    Public Sub New(ByRef argRefreshableObject As IRefreshable, ByVal argMode As Enumerations.DialogMode, ByVal argClientID As String, Optional ByVal ObjectId As String = Nothing)

        ' This call is required by the Windows Form Designer.
        MyBase.New(argMode, "Custom Field")
        InitializeComponent()
        ' Stored before the title lookup below, which filters CUSTOMER on this ID.
        mstrClientID = argClientID

        'Set up window
        If argMode = Enumerations.DialogMode.EditRecord Then
            If Not ObjectId Is Nothing Then
                ' Runs while mblnDoneLoading is still False, so the values it puts into the
                ' controls leave the form clean.
                PopulateData(ObjectId)
                Me.mobjObjectID = ObjectId
                mobjRefreshable = argRefreshableObject
            End If
            ' Doubling quotes keeps the ID inside the quoted literal, so ab"c is sent as "ab""c".
            ' The name comes from the FirstName & ' ' & LastName expression aliased CName.
            Me.Text = "Edit Custom Fields - " & Culture.GetTextField("CUSTOMER", "FirstName & ' ' & LastName As [CName]", "ID = """ & Replace(mstrClientID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "CName", "")
        ElseIf argMode = Enumerations.DialogMode.NewRecord Then
            Me.Text = "New Custom Fields - " & Culture.GetTextField("CUSTOMER", "FirstName & ' ' & LastName As [CName]", "ID = """ & Replace(mstrClientID, """", """""") & """", frmMain.objCulture.DatabaseConnString, "CName", "")
        End If

        ' set labels from Culture object
        lblText1.Text = frmMain.objCulture.CustomFields.Text1
        ' Captions come from the culture's CustomFields settings, so the labels match what each
        ' field is used for.
        lblText2.Text = frmMain.objCulture.CustomFields.Text2
        lblText3.Text = frmMain.objCulture.CustomFields.Text3
        lblText4.Text = frmMain.objCulture.CustomFields.Text4
        lblText5.Text = frmMain.objCulture.CustomFields.Text5


        lblDate1.Text = frmMain.objCulture.CustomFields.Date1
        lblDate2.Text = frmMain.objCulture.CustomFields.Date2
        lblDate3.Text = frmMain.objCulture.CustomFields.Date3

        ' finished setting up window
        mblnDoneLoading = True
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        ' Reads the CUSTOMFIELDS record for the given ID; if several rows come back, the last one
        ' read fills the controls.
        Dim oCustomField As BusinessObject = New BusinessObject(frmMain.objCulture, "CUSTOMFIELDS", frmMain.objCulture.DatabaseConnString)
        Dim DataReader As OleDb.OleDbDataReader = oCustomField.GetRecord(ObjectId)
        With DataReader
            Do While .Read
                txtText1.Text = CStr(.Item("Text1"))
                txtText2.Text = CStr(.Item("Text2"))
                txtText3.Text = CStr(.Item("Text3"))
                txtText4.Text = CStr(.Item("Text4"))
                txtText5.Text = CStr(.Item("Text5"))

                ' MAGICNULLDATE marks a blank date: the picker shows today, but the checked blank
                ' box disables it, and the save turns it back into MAGICNULLDATE.
                If .Item("Date1") = Culture.MAGICNULLDATE Then
                    cboDate1.Value = Today
                    chkBlankDate1.Checked = True
                Else
                    cboDate1.Value = CDate(.Item("Date1"))
                    chkBlankDate1.Checked = False
                End If

                If .Item("Date2") = Culture.MAGICNULLDATE Then
                    cboDate2.Value = Today
                    chkBlankDate2.Checked = True
                Else
                    cboDate2.Value = CDate(.Item("Date2"))
                    chkBlankDate2.Checked = False
                End If

                If .Item("Date3") = Culture.MAGICNULLDATE Then
                    cboDate3.Value = Today
                    chkBlankDate3.Checked = True
                Else
                    cboDate3.Value = CDate(.Item("Date3"))
                    chkBlankDate3.Checked = False
                End If
            Loop
            ' The reader is closed before the business object's connection.
            .Close()
        End With
        DataReader = Nothing
        oCustomField.DataAccObject.Close()
        oCustomField = Nothing
        ' Clears any dirty state so the loaded values count as the baseline.
        mblnDirty = False
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Prompts only when there are unsaved changes and the culture does not suppress save
        ' warnings.
        If mblnDirty = True And frmMain.objCulture.SuppressSaveWarnings = False Then
            Select Case MessageBox.Show("Changes to the Custom Fields for this client have not been saved.  Do you wish to save your changes?", "Save Client Custom Fields", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    ' A failed save cancels the close so the user's edits are not lost.
                    If Save() Then
                        DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.No
                    'close without doing anything
                Case Windows.Forms.DialogResult.Cancel
                    ' Cancel keeps the dialog open with its edits; No lets it close without
                    ' saving.
                    e.Cancel = True
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds one comma-separated value list (client ID, five texts, three CDATE expressions) and
    ''' hands it to CustomFields.Save.
    ''' </summary>
    Private Function SaveCustomFields() As Boolean
        'actually saves the information in the table

        Dim dacSave As DataAccess = New DataAccess(frmMain.objCulture.DatabaseConnString)

        Dim Date1 As Date
        Dim Date2 As Date
        Dim Date3 As Date

        ' A checked blank box overrides whatever the picker shows and stores the MAGICNULLDATE
        ' sentinel.
        If chkBlankDate1.Checked Then
            Date1 = Culture.MAGICNULLDATE
        Else
            Date1 = cboDate1.Value
        End If
        If chkBlankDate2.Checked Then
            Date2 = Culture.MAGICNULLDATE
        Else
            Date2 = cboDate2.Value
        End If
        If chkBlankDate3.Checked Then
            Date3 = Culture.MAGICNULLDATE
        Else
            Date3 = cboDate3.Value
        End If

        Dim objCustomFields As CustomFields = New CustomFields(frmMain.objCulture)
        ' Each text is wrapped in quotes with inner quotes doubled, so client 7 with Text1 of Tall
        ' "x" gives "7", "Tall ""x""", and so on. The dates are joined in their default string
        ' form inside CDATE("...").
        If Not objCustomFields.Save( _
           """" & Replace(mstrClientID, """", """""") & """, " & _
           """" & Replace(txtText1.Text, """", """""") & """, " & _
           """" & Replace(txtText2.Text, """", """""") & """, " & _
           """" & Replace(txtText3.Text, """", """""") & """, " & _
           """" & Replace(txtText4.Text, """", """""") & """, " & _
           """" & Replace(txtText5.Text, """", """""") & """, " & _
           "CDATE(""" & Date1 & """), " & _
           "CDATE(""" & Date2 & """), " & _
           "CDATE(""" & Date3 & """)") Then
            objCustomFields = Nothing
            Return False
        End If
        ' Every other row for this client is deleted once the new row is in, so the save replaces
        ' the client's custom fields rather than adding to them, and a failed save keeps them.
        ' Doubling quotes keeps the ID inside the quoted literal.
        dacSave.blnExecuteSQL("DELETE FROM CUSTOMFIELDS WHERE CLIENTID = """ & Replace(mstrClientID, """", """""") & """ AND ID <> """ & objCustomFields.ObjectID & """", False)
        ' The connection used for the delete is closed once the old rows are gone.
        dacSave.Close()
        dacSave = Nothing
        objCustomFields = Nothing
        Return True

    End Function

    ''' <summary>
    ''' Close raises Form_Closing, so unsaved changes still get the save prompt.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shared by all five text boxes; edits made before loading finishes are ignored.
    ''' </summary>
    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtText1.TextChanged, txtText2.TextChanged, txtText3.TextChanged, txtText4.TextChanged, txtText5.TextChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    ''' <summary>
    ''' Shared by the three date pickers, under the same loading rule as the text boxes.
    ''' </summary>
    Private Sub Combos_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDate1.ValueChanged, cboDate2.ValueChanged, cboDate3.ValueChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub


    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' A failed save leaves the dialog open.
        If Me.Save Then
            ' Cleared before Close so Form_Closing does not ask to save again.
            mblnDirty = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' A checked blank box disables the picker, since its value is ignored when saving; toggling
    ''' the box counts as a change once loading is done.
    ''' </summary>
    Private Sub chkBlankDate1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlankDate1.CheckedChanged
        cboDate1.Enabled = Not chkBlankDate1.Checked
        If mblnDoneLoading Then mblnDirty = True
    End Sub
    ''' <summary>
    ''' Same as the first blank-date box, for the second date.
    ''' </summary>
    Private Sub chkBlankDate2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlankDate2.CheckedChanged
        cboDate2.Enabled = Not chkBlankDate2.Checked
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    ''' <summary>
    ''' Same as the first blank-date box, for the third date.
    ''' </summary>
    Private Sub chkBlankDate3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBlankDate3.CheckedChanged
        cboDate3.Enabled = Not chkBlankDate3.Checked
        If mblnDoneLoading Then mblnDirty = True
    End Sub

End Class
