' Creates or edits one Province record with a name, an abbreviation and a country picked from a
' list. The constructor fills the country combo box and a matching list of country IDs. In edit
' mode it then loads the existing record. Only after that does it set the done-loading flag, so
' the change events start marking the form dirty. Both OK and the closing prompt call Save, which
' inserts or updates by dialog mode, using quoted values built from the fields.
Imports System.Windows.Forms
Imports System.ComponentModel

Public Class frmProvince
    Inherits dlgBaseDialog

    ''' <summary>
    ''' Set by the change handlers once loading is done. Form_Closing checks it to offer a save, and
    ''' it is cleared after a successful OK or a PopulateData.
    ''' </summary>
    Private mblnDirty As Boolean = False
    ''' <summary>
    ''' Stays False during construction so that filling the controls does not mark the form dirty.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' ID of the record being edited, used in the WHERE clause built by ReSave; empty for new
    ''' records.
    ''' </summary>
    Private mobjObjectID As String = ""
    ''' <summary>
    ''' Read by position with cboCountry.SelectedIndex, so it holds the country IDs in the same
    ''' order as the combo's items.
    ''' </summary>
    Private mobjCountryIDs As New ArrayList

    ''' <summary>
    ''' The result only reflects whether both required fields are non-empty. SaveRecord and ReSave
    ''' show their own message and skip writing in that case, so False keeps the dialog open.
    ''' </summary>
    Protected Overloads Overrides Function Save() As Boolean

        Select Case Me.Mode
            Case Enumerations.DialogMode.NewRecord
                SaveRecord()
            Case Enumerations.DialogMode.EditRecord
                ReSave()
        End Select

        Return txtName.Text.Length > 0 AndAlso txtAbbrev.Text.Length > 0

    End Function

    Public Sub New(ByVal argMode As DorvaTor.Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)
        Call MyBase.New(argMode, "Province")

        Me.InitializeComponent()

        Dim objObject As New BusinessObject(frmMain.objCulture, "PROVINCE", frmMain.objCulture.DatabaseConnString)

        ' Loads the country names, sorted by name, into cboCountry and their IDs into
        ' mobjCountryIDs.
        objObject.InitListUI("SELECT ID, NAME FROM COUNTRY ORDER BY COUNTRY.NAME;", "Name", cboCountry, mobjCountryIDs, frmMain.objCulture.DatabaseConnString, False)

        objObject = Nothing

        If argMode = Enumerations.DialogMode.EditRecord Then
            If Not ObjectId Is Nothing Then
                PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If

            ' The title uses txtName as PopulateData left it, so an edit without an ID shows only
            ' the prefix.
            Me.Text = "Edit Province - " & txtName.Text

        End If

        mblnDoneLoading = True

    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objObject As New BusinessObject(frmMain.objCulture, "PROVINCE", frmMain.objCulture.DatabaseConnString)
        Dim dr As OleDb.OleDbDataReader
        dr = objObject.GetRecord(ObjectId)

        While dr.Read
            txtName.Text = DataAccess.DBNz(dr.Item("Name"))
            txtAbbrev.Text = DataAccess.DBNz(dr.Item("Abbreviation"))
            ' A null or empty CountryID sets SelectedItem to an empty string. Otherwise the
            ' country's name is looked up by ID and selected as the combo item.
            If IsDBNull(dr.Item("CountryID")) OrElse CStr(dr.Item("CountryID")) = "" Then
                cboCountry.SelectedItem = ""
            Else
                cboCountry.SelectedItem = Culture.GetTextField("COUNTRY", "Name", "ID=" & """" & dr.Item("CountryID") & """", frmMain.objCulture.DatabaseConnString, "", "")
            End If
        End While

        dr.Close()
        dr = Nothing

        objObject.DataAccObject.Close()
        objObject = Nothing

        ' Reset because filling the controls can raise change events.
        mblnDirty = False
    End Sub

    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Yes saves and reports OK to the caller (or keeps the dialog open when the save fails), No
        ' closes without saving, and Cancel keeps the dialog open.
        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this Province record have not been saved.  Do you wish to save your changes?", "Save Province", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If Save() Then
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub ReSave()
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Province record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtAbbrev.Text.Length = 0 Then
            MessageBox.Show("An Abbreviation is required for a Province record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim objObject As New Province(frmMain.objCulture)

        Dim objReSave As String
        ' Double quotes in user text are doubled so they stay inside the quoted literals; a name
        ' 5"A is written as "5""A".
        objReSave = "SET Name = " & """" & txtName.Text.Replace("""", """""") & """" & ", Abbreviation = " & """" & txtAbbrev.Text.Replace("""", """""") & """" & ", CountryID = " & """" & mobjCountryIDs(cboCountry.SelectedIndex).ToString & """" & " WHERE ID = " & """" & mobjObjectID & """"

        objObject.ReSave(objReSave)
    End Sub

    Private Sub SaveRecord()
        If txtName.Text.Length = 0 Then
            MessageBox.Show("A Name is required for a Province record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtAbbrev.Text.Length = 0 Then
            MessageBox.Show("An Abbreviation is required for a Province record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim objObject As New Province(frmMain.objCulture)

        ' The values go in the order name, abbreviation, country ID, each wrapped in double
        ' quotes.
        objObject.Save("""" & txtName.Text.Replace("""", """""") & """" & "," & """" & txtAbbrev.Text.Replace("""", """""") & """" & "," & """" & mobjCountryIDs(cboCountry.SelectedIndex).ToString & """")
    End Sub

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Field Validation for mandatory fields

        If sender.tag = "[IgnoreValidation]" Then Exit Sub

        Dim strError As String = ""

        ' An empty field cancels the focus change and shows the message both in the hint label and
        ' beside the control. A filled field clears both with empty text.
        If sender.Text.Length = 0 Then
            strError = "Please select a " & sender.Tag & " for this Province"
            e.Cancel = True
        End If

        lblHintOrError.Text = strError

        ErrorProvider1.SetIconPadding(sender, 5)
        ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        ErrorProvider1.SetError(sender, strError)

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Closing runs Form_Closing, so unsaved changes still prompt.
        Me.Close()
    End Sub

    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAbbrev.TextChanged, txtName.TextChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not Me.Save() Then Exit Sub
        ' Cleared before Close so that Form_Closing does not prompt a second time.
        mblnDirty = False
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        ' A combo change counts as an edit only after loading has finished.
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub
End Class
