''' <summary>
''' Lets the user pick up to five client groups from a checked list, either for an existing client
''' or only to hand a selection back to the caller. Group names fill cboGroupList, and the code
''' treats mobjClientGroups as holding the matching group IDs in list order, so a list index also
''' indexes its ID. With a client ID, the client's stored groups are pre-checked and OK writes the
''' chosen IDs back through Client.AssignToGroup. In every case that passes the limit, OK exposes
''' the choice through SelectedGroupIDs and the pipe-joined SelectedGroupIDsList.
''' </summary>
Public Class frmGroupAssignment

    ''' <summary>
    ''' Filled by InitListUI; PopulateData and btnOK_Click index it with cboGroupList positions.
    ''' </summary>
    Private mobjClientGroups As ArrayList = New ArrayList
    Private mstrSelectedGroupIDs() As String = New String() {}
    ''' <summary>
    ''' Built by appending in btnOK_Click and not cleared there first.
    ''' </summary>
    Private mstrSelectedGroupIDsList As String = ""
    Private mstrClientID As String = ""
    Public Property SelectedGroupIDs() As String()
        Get
            Return mstrSelectedGroupIDs
        End Get
        Set(ByVal value As String())
            mstrSelectedGroupIDs = value
        End Set
    End Property

    Public Property SelectedGroupIDsList() As String
        Get
            Return mstrSelectedGroupIDsList
        End Get
        Set(ByVal value As String)
            mstrSelectedGroupIDsList = value
        End Set
    End Property

    Sub New(ByVal ClientID As String)
        ' This call is required by the designer.
        InitializeComponent()
        mstrClientID = ClientID
        ' Add any initialization after the InitializeComponent() call.
        PopulateClientGroupsCheckedListbox()
        PopulateData()
    End Sub

    ''' <summary>
    ''' Without a client ID nothing is pre-checked and OK only records the selection for the caller.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        PopulateClientGroupsCheckedListbox()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Private Sub PopulateClientGroupsCheckedListbox()
        Dim objClientGroup As New BusinessObject(frmMain.objCulture, "CLIENTGROUPS", frmMain.objCulture.DatabaseConnString)

        objClientGroup.InitListUI("SELECT ID, GroupName as [Group] FROM CLIENTGROUPS ORDER BY CLIENTGROUPS.GroupName;", _
                                  "Group", _
                                  cboGroupList, _
                                  mobjClientGroups, _
                                  frmMain.objCulture.DatabaseConnString, _
                                  False)

        Try
            If cboGroupList.Items.Count > 1 Then cboGroupList.SelectedIndex = 0
        Catch ex As Exception
            If cboGroupList.Items.Count > 0 Then
                cboGroupList.SelectedIndex = 0
            Else
                cboGroupList.SelectedIndex = -1
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Only stored IDs found in mobjClientGroups get checked; IDs of groups absent from the list
    ''' are skipped.
    ''' </summary>
    Private Sub PopulateData()

        Dim arrGroups() As String = Client.GetGroupIDs(mstrClientID)
        For Each strGroupID As String In arrGroups
            If mobjClientGroups.Contains(strGroupID) Then cboGroupList.SetItemChecked(mobjClientGroups.IndexOf(strGroupID), True)
        Next

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        '------------------------------------------------------------------------------
        '   A client can only belong to 5 processgroups due to the fact that we only
        '   updated ClientGroupMap up to ProcesGroup5
        '   In the future we must verify if we should expand this further
        '------------------------------------------------------------------------------
        If cboGroupList.CheckedItems.Count > 5 Then
            MessageBox.Show("You can only assign a Client to a maximum of 5 Groups.", "5 Group Maximum", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            Dim intCounter As Integer = 0
            ' Sized to the checked count, so with nothing checked the array is empty (upper bound
            ' -1).
            ReDim mstrSelectedGroupIDs(cboGroupList.CheckedItems.Count - 1)
            For Each intIndex As Integer In cboGroupList.CheckedIndices
                mstrSelectedGroupIDs(intCounter) = mobjClientGroups.Item(intIndex)
                ' For example, checked rows whose IDs are 7 and 12 build "7|12|", and the TrimEnd
                ' below leaves "7|12"; no checks leave an empty string.
                mstrSelectedGroupIDsList = mstrSelectedGroupIDsList & mobjClientGroups.Item(intIndex) & "|"
                intCounter += 1
            Next
            mstrSelectedGroupIDsList = mstrSelectedGroupIDsList.TrimEnd("|"c)

            ' The client ID is passed already wrapped in double quotes.
            If mstrClientID <> "" Then Client.AssignToGroup(mstrSelectedGroupIDsList, """" & mstrClientID & """")

            ' Setting DialogResult closes the modal dialog and reports OK to the caller.
            Me.DialogResult = Windows.Forms.DialogResult.OK



        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Repopulating after the new-group dialog shows any added group and re-checks the client's
    ''' stored groups.
    ''' </summary>
    Private Sub btnNewClientGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewClientGroup.Click
        Dim objfrmClientGroup As New frmClientGroups(Enumerations.DialogMode.NewRecord, Nothing)
        objfrmClientGroup.ShowDialog()
        Me.PopulateClientGroupsCheckedListbox()
        Me.PopulateData()
    End Sub

   
End Class
