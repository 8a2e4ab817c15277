Public Class frmPriority

    Private mblnDirty As Boolean = False  'Used to denote whether or not data on the form has changed
    Private mblnDoneLoading As Boolean = False 'Used to ascertain that all data has loaded from disk before attempting to set dirty=true.
    Private mobjObjectID As String = ""  'Used to hold the unique identifier of the item contained in this form if editing

    Private mintSortOrdinal As Integer = 0


    Public Sub New(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)

        MyBase.New(argMode, "Priority")

        ' This call is required by the Windows Form Designer.
        InitializeComponent()


        If argMode = Enumerations.DialogMode.EditRecord Then
            If ObjectId IsNot Nothing Then
                PopulateData(ObjectId)
                mobjObjectID = ObjectId
            End If
            ' This must follow PopulateData, which fills txtCode. Without an ObjectId the title
            ' ends with an empty code.
            Me.Text = "Edit Priority Code - " & txtCode.Text
        End If

        ' Add any initialization after the InitializeComponent() call.

        txtCode.Select()

        ' Set only after PopulateData, so text loaded into the fields is not counted as a user
        ' change.
        mblnDoneLoading = True


    End Sub


    Private Sub PopulateData(ByVal ObjectId As String)

        'This sub and sub Save is the only code that should need changing in this code file.

        Dim objPriority As New BusinessObject(frmMain.objCulture, "PRIORITY", frmMain.objCulture.DatabaseConnString)
        Dim dr As OleDb.OleDbDataReader = objPriority.GetRecord(ObjectId)

        ' If no row matches, the code stays empty and the ordinal stays 0. With several rows, the
        ' last one wins.
        While dr.Read()
            txtCode.Text = DataAccess.DBNz(dr("Priority"))
            mintSortOrdinal = dr.Item("SortOrdinal")
        End While

        dr.Close()
        dr = Nothing
        objPriority.DataAccObject.Close()
        objPriority = Nothing
        mblnDirty = False

    End Sub


    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        'We came from a menu choice and are closing
        If (mblnDirty And (Not frmMain.objCulture.SuppressSaveWarnings)) Then
            Select Case MessageBox.Show("Changes to this Priority record have not been saved.  Do you wish to save your changes?", "Save Priority", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ' Choosing Yes saves and reports OK to the caller, or keeps the dialog open when
                    ' the save fails.
                    If Save() Then
                        Me.DialogResult = DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case DialogResult.No
                Case DialogResult.Cancel
                    ' Choosing Cancel keeps the dialog open with its edits.
                    e.Cancel = True
            End Select
        End If

    End Sub

    Private Sub ReSavePriority()

        ' Only an empty string is rejected; a code of spaces passes.
        If txtCode.Text.Length = 0 Then
            MessageBox.Show("A Priority Code is required for a Priority record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim objPriority As New Priority(frmMain.objCulture)
        ' Embedded double quotes are doubled so the code stays inside its quoted literal, e.g. 5"A
        ' is sent as "5""A".
        Dim strExtraFields As String = "SET Priority = """ & txtCode.Text.Replace("""", """""") & """ WHERE ID = """ & mobjObjectID & """"
        objPriority.ReSave(strExtraFields)


    End Sub

    Private Sub SavePriority()

        If txtCode.Text.Length = 0 Then
            MessageBox.Show("A Priority Code is required for a Priority record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim objPriority As New Priority(frmMain.objCulture)
        ' A new code goes after the current last entry in the sort order, e.g. a last ordinal of 7
        ' gives 8.
        objPriority.Save("""" & txtCode.Text.Replace("""", """""") & """, " & (Priority.GetLastSortOrdinal(frmMain.objCulture.DatabaseConnString) + 1L))

    End Sub

    Private Sub Field_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        'This code validates the state of the current control - if it has the tag IgnoreValidation it doesn't require validation
        If sender.tag = "[IgnoreValidation]" Then Exit Sub

        Dim strHintOrError As String = ""

        If sender.Text.Length = 0 Then
            strHintOrError = "Please select a " & sender.Tag & " for this Priority record"
            e.Cancel = True
        End If

        lblHintOrError.Text = strHintOrError
        ErrorProvider1.SetIconPadding(sender, 5)
        ErrorProvider1.SetIconAlignment(sender, ErrorIconAlignment.MiddleRight)
        ErrorProvider1.SetError(sender, strHintOrError)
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

        If Not Save() Then Exit Sub

        ' Cleared before Close so the Closing handler does not ask again about changes just saved.
        mblnDirty = False
        Me.DialogResult = DialogResult.OK

        Me.Close()

    End Sub

    Protected Overrides Function Save() As Boolean
        Select Case Mode
            Case Enumerations.DialogMode.NewRecord
                SavePriority()
            Case Enumerations.DialogMode.EditRecord
                ReSavePriority()
        End Select
        Return txtCode.Text.Length > 0
    End Function
End Class
