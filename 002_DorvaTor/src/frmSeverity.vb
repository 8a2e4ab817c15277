''' <summary>
''' A dialog for adding or editing one severity code. In edit mode the constructor loads the record
''' by its ID and then marks loading finished, so only later text changes set the dirty flag. The OK
''' button and the closing prompt both go through Save, which inserts a record in new mode or
''' updates one in edit mode. Save reports success only when the code box is non-empty. Closing with
''' unsaved edits asks whether to save, unless the culture settings suppress that warning.
''' </summary>
Public Class frmSeverity
    Inherits dlgBaseDialog

    Private mblnDirty As Boolean = False
    ''' <summary>
    ''' Stays False until the constructor ends, so text filled in while loading does not mark the
    ''' form dirty.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' Record ID used in the update's WHERE clause; it stays empty in new mode.
    ''' </summary>
    Private mobjObjectID As String = ""
    ''' <summary>
    ''' Sort position read from the loaded record; it stays 0 if no row is read.
    ''' </summary>
    Private mintSortOrdinal As Integer = 0

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)
        MyBase.New(argMode, "Severity")

        InitializeComponent()


        If argMode = Enumerations.DialogMode.EditRecord Then
            If ObjectId IsNot Nothing Then
                Me.PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If

            ' Built after PopulateData so the title shows the loaded code; with no ObjectId the
            ' code part is empty.
            Me.Text = "Edit Severity Code" & " - " & System.Convert.ToString(txtCode.Text)
        End If

        txtCode.Select()

        ' Set last, so any TextChanged raised during construction is ignored.
        mblnDoneLoading = True
    End Sub

#End Region


    Private Sub PopulateData(ByVal ObjectId As String)
        Dim objSeverity As BusinessObject = New BusinessObject(frmMain.objCulture, "SEVERITY", frmMain.objCulture.DatabaseConnString)
        Dim dataRead As OleDb.OleDbDataReader

        dataRead = objSeverity.GetRecord(ObjectId)

        ' If several rows come back the last one wins; if none come back the box keeps its current
        ' text.
        While dataRead.Read()
            Me.txtCode.Text = DataAccess.DBNz(dataRead("Severity"))
            mintSortOrdinal = dataRead("SortOrdinal")
        End While

        dataRead.Close()
        dataRead = Nothing
        objSeverity.DataAccObject.Close()
        objSeverity = Nothing

        mblnDirty = False
    End Sub

    Private Sub Form_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim msgResult As DialogResult

        ' Both conditions are required, so suppressed warnings let unsaved edits close silently.
        If mblnDirty And (Not frmMain.objCulture.SuppressSaveWarnings) Then
            msgResult = MessageBox.Show("Changes to this Severity record have not been saved.  Do you wish to save your changes?", _
                                        "Save Severity", MessageBoxButtons.YesNoCancel, _
                                        MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

            If msgResult = Windows.Forms.DialogResult.Yes Then
                ' A failed save (empty code) cancels the close so the user can still correct the
                ' record.
                If Me.Save() Then
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Else
                    e.Cancel = True
                End If

            ElseIf msgResult = Windows.Forms.DialogResult.No Then
                'We have been told we can close this record without saving changes.  'Fall through
            ElseIf msgResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    '''  Builds the SQL to update an existing severity record
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ReSaveSeverity()
        If Me.txtCode.Text.Length = 0 Then
            MessageBox.Show("A Severity Code is required for a Severity record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim objSeverity As Severity = New Severity(frmMain.objCulture)
        ' Embedded double quotes are doubled to keep them inside the quoted literals, e.g. 5"X
        ' becomes "5""X". Only the fragment from SET onward is passed to ReSave.
        Dim strSQL As String = "SET Severity = """ & Me.txtCode.Text.Replace("""", """""") & """ WHERE ID = """ & mobjObjectID.Replace("""", """""") & """"

        objSeverity.ReSave(strSQL)
    End Sub


    ''' <summary>
    '''  Builds the SQL to insert a new severity record
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveSeverity()
        If Me.txtCode.Text.Length = 0 Then
            MessageBox.Show("A Severity Code is required for a Severity record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        Dim objSeverity As Severity = New Severity(frmMain.objCulture)

        ' Passes a value list: the quoted code, then a sort ordinal one past the current last,
        ' e.g. a last ordinal of 4 gives 5.
        objSeverity.Save("""" & txtCode.Text.Replace("""", """""") & """" & ", " & System.Convert.ToString(DorvaTor.Severity.GetLastSortOrdinal(frmMain.objCulture.DatabaseConnString) + 1))
    End Sub

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim lstrError As String = ""

        ' The sender is late-bound as Object, so Tag and Text are resolved at run time; controls
        ' tagged this way skip the check.
        If sender.tag = "[IgnoreValidation]" Then Exit Sub

        If sender.Text.Length = 0 Then
            ' The control's Tag also serves as the field name in the message.
            lstrError = "Please select a " & sender.Tag & " for this Severity record"
            e.Cancel = True
        End If

        Me.lblHintOrError.Text = lstrError
        Me.ErrorProvider1.SetIconPadding(sender, 5)
        Me.ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        ' An empty message clears any icon left from an earlier failed check.
        Me.ErrorProvider1.SetError(sender, lstrError)
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub


    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCode.TextChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If Not Me.Save() Then Exit Sub
        ' Cleared before Close so the Closing handler does not prompt again.
        mblnDirty = False
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Protected Overrides Function Save() As Boolean

        If Mode = Enumerations.DialogMode.NewRecord Then
            Me.SaveSeverity()
        ElseIf Mode = Enumerations.DialogMode.EditRecord Then
            Me.ReSaveSeverity()
        End If

        ' Success is judged only by the same empty-code test the save routines use to refuse
        ' saving.
        Return Me.txtCode.Text.Length > 0
    End Function


End Class
