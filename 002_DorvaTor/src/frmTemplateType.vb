' A dialog for creating or renaming a template group, a record with a single name. In edit mode
' the constructor loads the stored name by ID through a business object and keeps that ID for
' later updates. The OK button and the unsaved-changes prompt both go through Save, which picks
' the insert or update path from the dialog mode and refuses an empty name. Text edits count as
' changes only after construction finishes, so filling in the loaded name never triggers the
' prompt.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.ComponentModel

Public Class frmTemplateType
	Inherits dlgBaseDialog

	''' <summary>
	''' Set by name edits once loading is done, and cleared after a load or a successful OK.
	''' </summary>
	Private mblnDirty As Boolean = False
	Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' ID of the record being edited, used in the update's WHERE clause; it stays empty in new
    ''' mode.
    ''' </summary>
    Private mobjObjectID As String = ""

    Protected Overrides Function Save() As Boolean
        If Mode = Enumerations.DialogMode.NewRecord Then
            Return SaveTemplateGroup()
        ElseIf Mode = Enumerations.DialogMode.EditRecord Then
            Return ReSaveTemplateGroup()
        End If
    End Function

    Public Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)
        MyBase.New(argMode, "Template Group")

        InitializeComponent()

        If (argMode = Enumerations.DialogMode.EditRecord) Then
            If (Not ObjectId Is Nothing) Then
                PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If

            ' The title uses the name just loaded, so this must come after PopulateData; with no
            ' ID the title ends in an empty name.
            Me.Text = "Edit Template Group - " & txtName.Text
        End If

        txtName.Select()
        ' Set last, so that assigning the loaded name above leaves the form clean.
        mblnDoneLoading = True

    End Sub
    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objTemplateGroup As New BusinessObject(frmMain.objCulture, "EMAILTEMPLATE_TYPE", frmMain.objCulture.DatabaseConnString)
        Dim objReader As OleDbDataReader

        objReader = objTemplateGroup.GetRecord(ObjectId)

            ' If several rows come back the last name wins; with no rows the box stays empty.
            While objReader.Read
                txtName.Text = DataAccess.DBNz(objReader.Item("TemplateType"))
            End While

            objReader.Close()
            objReader = Nothing

            objTemplateGroup.DataAccObject.Close()
            objTemplateGroup = Nothing

        mblnDirty = False

    End Sub

    Private Sub Form_Closing(ByVal sender As Object, _
          ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing

        ' Prompt only when there are unsaved edits and the culture settings do not suppress save
        ' warnings.
        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show( _
                  "Changes to this Template Group record have not been saved.  Do you wish to save your changes?", _
                  "Save Template Group", _
                  MessageBoxButtons.YesNoCancel, _
                  MessageBoxIcon.Question, _
                  MessageBoxDefaultButton.Button1)

                Case Windows.Forms.DialogResult.Yes
                    'Save changes and exit?
                    If Save() Then
                        DialogResult = System.Windows.Forms.DialogResult.OK
                    Else
                        ' Keep the dialog open when saving fails, for example on an empty name, so
                        ' the user can correct it.
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.No
                    'Exit without saving
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
                Case Else

            End Select
        End If

    End Sub
    Private Function ReSaveTemplateGroup() As Boolean
        If (txtName.Text.Length = 0) Then
            MessageBox.Show("A Name is required for a Template Group record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Dim objTemplateGroup As New TemplateGroup(frmMain.objCulture)
        Dim strCriteria As String

        ' Embedded double quotes are doubled, so the name Ab"c becomes "Ab""c"; the string carries
        ' both the SET clause and the WHERE on the stored ID.
        strCriteria = "SET TemplateType = """ & txtName.Text.Replace("""", """""") & """ WHERE ID = """ & mobjObjectID.Replace("""", """""") & """"
        Return objTemplateGroup.ReSave(strCriteria)

    End Function

    Private Function SaveTemplateGroup() As Boolean
        If (txtName.Text.Length = 0) Then
            MessageBox.Show("A Name is required for a Template Group record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return False
        End If

        Dim objTemplateGroup As New TemplateGroup(frmMain.objCulture)

        ' Only the name is passed, wrapped in quotes, with inner quotes doubled as in the update
        ' path.
        Return objTemplateGroup.Save("""" & txtName.Text.Replace("""", """""") & """")
    End Function

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As CancelEventArgs)
        Dim strError As String = ""

        ' Controls tagged [IgnoreValidation] skip the check; for the rest, the tag names the field
        ' in the message.
        If sender.tag = "[IgnoreValidation]" Then Exit Sub

        If sender.Text.Length = 0 Then
            strError = "Please select a " & sender.Tag & " for this Template Group record"
            e.Cancel = True
        End If

        ' Assigning even an empty string clears an earlier error once the field is filled.
        lblHintOrError.Text = strError
        Me.ErrorProvider1.SetIconPadding(sender, 5)
        Me.ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        Me.ErrorProvider1.SetError(sender, strError)
    End Sub

#Region " UI Events "

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub
    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Save() Then
            ' Cleared before Close so Form_Closing does not ask to save again.
            mblnDirty = False
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

#End Region

    
End Class
