Imports DorvaTor.DataAccess
''' <summary>
''' Lets the user create or rename a client group, holding only its name in txtName. In edit mode
''' the constructor loads the record before dirty tracking starts, so loading the name does not
''' count as a change. Both the OK button and the closing prompt go through Save. Save uses the
''' dialog mode to choose between inserting a new record (SaveClientGroup) and updating the stored
''' ID (ReSaveClientGroup). mblnDirty is set by text edits and cleared by loading or saving, and it
''' decides whether closing asks to save.
''' </summary>
Public Class frmClientGroups

    Private mblnDirty As Boolean = False
    Private mblnDoneLoading As Boolean = False
    Private mobjObjectID As String = ""


#Region "Class Specific Constants & Variables"

#End Region    'Specify Class Specific Constants & Variables


#Region "New"

    ''' <summary>
    ''' When no ObjectId is passed in edit mode, no record is loaded and mobjObjectID stays empty,
    ''' so a later update's WHERE clause matches that empty ID.
    ''' </summary>
    Public Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)
        MyBase.New(argMode, "Client Group")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        If argMode = Enumerations.DialogMode.EditRecord Then
            If ObjectId IsNot Nothing Then
                Call PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If
            ' This must come after PopulateData so the title shows the loaded name.
            Me.Text = "Edit Client Group - " & Me.txtName.Text
        End If

        txtName.Select()
        ' Until this line TextFieldsChanged ignores changes, so filling txtName during
        ' construction leaves the form clean.
        mblnDoneLoading = True

    End Sub

#End Region     'Initialization


#Region "Populate Form Data"

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objBusinessObject As BusinessObject = New BusinessObject(frmMain.objCulture, "CLIENTGROUPS", frmMain.objCulture.DatabaseConnString)
        Dim objReader As OleDb.OleDbDataReader

        objReader = objBusinessObject.GetRecord(ObjectId)
        ' Each row read overwrites txtName, so if the reader returns several rows the last one
        ' wins.
        While objReader.Read()
            txtName.Text = DBNz(objReader.Item("GroupName"))
        End While
        objReader.Close()
        objReader = Nothing
        ' Closes the business object's connection as well as the reader, so each load opens and
        ' releases its own connection.
        objBusinessObject.DataAccObject.Close()
        objBusinessObject = Nothing
        mblnDirty = False
    End Sub

#End Region


#Region "Class Events"

    '--- Provide code for any Events in this Class ---
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' When the user has chosen to suppress save warnings, unsaved changes are dropped without
        ' a prompt.
        If mblnDirty And (Not frmMain.objCulture.SuppressSaveWarnings) Then
            Dim response As DialogResult
            response = MessageBox.Show("Changes to this Client Group record have not been saved.  Do you wish to save your changes?", "Save Client Group", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If response = Windows.Forms.DialogResult.Yes Then
                ' If the save fails, including when the name is blank, the close is cancelled so
                ' the user's edits are not lost.
                If Not Save() Then
                    e.Cancel = True
                    Exit Sub
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Exit Sub
            ElseIf response = Windows.Forms.DialogResult.No Then
                Exit Sub
            ElseIf response = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

#End Region     'Class Events


#Region "Class Specific Procedures"


    Private Function ReSaveClientGroup() As Boolean

        'PreSave required data validation code here
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Client Group record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        Dim objClientGroup As ClientGroup = New ClientGroup(frmMain.objCulture)
        ' Embedded double quotes are doubled for the quoted literal, so a name like He said "hi"
        ' is sent as "He said ""hi""".
        Dim strSql As String = "SET GroupName = """ & txtName.Text.Replace("""", """""") & """ WHERE ID = """ & mobjObjectID.Replace("""", """""") & """"

        ' A failed validation or a failed ReSave falls through and returns the default False.
        If objClientGroup.ReSave(strSql) Then Return True
    End Function

    Private Function SaveClientGroup() As Boolean

        'PreSave required data validation code here
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Client Group record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If

        Dim objClientGroup As ClientGroup = New ClientGroup(frmMain.objCulture)

        ' The value is passed already wrapped in double quotes, with inner quotes doubled as in
        ' ReSaveClientGroup.
        If objClientGroup.Save("""" & txtName.Text.Replace("""", """""") & """") Then Return True

    End Function

#End Region     'Class Specific Procedures


#Region "Field Validation"


    Private Sub Field_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim msg As String = ""
        ' The control's Tag serves as an opt-out marker and also as the field label in the message
        ' below.
        If sender.tag = "[IgnoreValidation]" Then Exit Sub
        If sender.Text.Length = 0 Then
            msg = "Please select a " & sender.Tag & " for this Client Group record"
            e.Cancel = True
        End If
        lblHintOrError.Text = msg
        ErrorProvider1.SetIconPadding(sender, 5)
        ErrorProvider1.SetIconAlignment(sender, Windows.Forms.ErrorIconAlignment.MiddleRight)
        ' An empty msg clears any error icon left by an earlier failed validation.
        ErrorProvider1.SetError(sender, msg)
    End Sub

#End Region     'Field Validation


#Region "Control Events"

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub TextFieldsChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Me.Save Then
            ' Dirty is cleared before Close so Form_Closing does not ask to save a second time.
            mblnDirty = False
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

#End Region     'Control Events

#Region "Overrides"

    ''' <summary>
    ''' Returns False when the mode is neither NewRecord nor EditRecord, or when the chosen save
    ''' fails.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        If Me.Mode = DorvaTor.Enumerations.DialogMode.NewRecord Then
            If SaveClientGroup() Then Return True
        ElseIf Me.Mode = DorvaTor.Enumerations.DialogMode.EditRecord Then
            If ReSaveClientGroup() Then Return True
        End If
    End Function

#End Region

End Class
