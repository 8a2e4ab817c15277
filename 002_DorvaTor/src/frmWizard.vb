''' <summary>
''' Walks the user through choosing a file for a new networked database and choosing whether to copy
''' existing data or start blank, and stores both choices in the NetworkDatabase object passed to
''' the constructor. The copy type is set as soon as the radio button changes. The path is stored
''' only when the summary page is about to show. Whether the path box is empty decides if Next is
''' enabled.
''' </summary>
Public Class frmWizard

    Private mobjCulture As Culture
    Friend mobjNetworkDatabaseMgr As NetworkDatabase
    ''' <summary>
    ''' Stays False until Load runs, so any CheckedChanged raised before then leaves the manager's
    ''' copy type untouched.
    ''' </summary>
    Private mblnIsLoaded As Boolean = False

    Public Sub New(ByRef arg_objCulture As Culture, ByRef argNetworkManager As NetworkDatabase)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobjCulture = arg_objCulture
        mobjNetworkDatabaseMgr = argNetworkManager

    End Sub

    Private Sub frmWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        mblnIsLoaded = True
    End Sub

    Private Sub CopyOrCreateNew_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radioCopyExistingData.CheckedChanged
        If mblnIsLoaded Then
            ' Only this radio button is handled; choosing the other option unchecks it, which
            ' selects the blank-file type.
            Select Case radioCopyExistingData.Checked
                Case True
                    mobjNetworkDatabaseMgr.NetworkDBCopyType = NetworkDatabase.DATABASECOPYTYPE.TYPE_COPY_EXISTING_DATA
                Case Else
                    mobjNetworkDatabaseMgr.NetworkDBCopyType = NetworkDatabase.DATABASECOPYTYPE.TYPE_CREATE_BLANK_NETWORK_FILE
            End Select
        End If
    End Sub

    Private Sub AfterDisplayed(ByVal sender As Object, ByVal e As WizardControl.WizardPageEventArgs) Handles wizStartup.AfterPageDisplayed
        ' Matched by the page's control name; it reapplies the TextChanged rule each time the page
        ' is shown, because that event only fires on edits.
        If e.Page.Name = "wizpagSelectFile" Then
            If txtNetworkDatabaseFile.Text = "" Then
                wizStartup.EnableNextButton(False)
            Else
                wizStartup.EnableNextButton(True)
            End If
        End If
    End Sub

    Private Sub Summary(ByVal sender As Object, ByVal e As WizardControl.WizardPageSummaryEventArgs) Handles wizStartup.BeforeSummaryPageDisplayed
        Select Case radioCopyExistingData.Checked
            Case True
                wizStartup.FinishCloseText = "Click Finish to create the new networked database."
                wizStartup.FinishSuccessText = "Existing data will be copied into a new Networked Database in the selected location."
            Case False
                wizStartup.FinishCloseText = "Click Finish to create the new networked database."
                wizStartup.FinishSuccessText = "A new, blank Networked Database will be created in the selected location."
        End Select
        ' Runs on every visit to the summary page, so after going back and editing, the latest
        ' path is the one stored.
        mobjNetworkDatabaseMgr.NetworkDatabaseFile = txtNetworkDatabaseFile.Text
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        ' Any result other than Cancel takes the file name; setting Text then raises TextChanged,
        ' which enables Next.
        If dlgSaveNewNetworkFile.ShowDialog(Me) <> DialogResult.Cancel Then
            txtNetworkDatabaseFile.Text = dlgSaveNewNetworkFile.FileName
        End If
    End Sub

    Private Sub txtNetworkDatabaseFile_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNetworkDatabaseFile.TextChanged
        If txtNetworkDatabaseFile.Text <> "" Then
            wizStartup.EnableNextButton(True)
        Else
            wizStartup.EnableNextButton(False)
        End If
    End Sub

End Class
