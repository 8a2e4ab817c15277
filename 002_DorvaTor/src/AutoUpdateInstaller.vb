Option Explicit On
Option Strict On

'The following class handles the auto-update functions.
Public Class AutoUpdateInstaller

    ''' <summary>
    ''' Name of the installer file. The constructor appends it to a DorvaTor folder under the user's
    ''' application data folder.
    ''' </summary>
    Private UPDATEFILENAME As String = "UPDATESETUP.EXE"
    Private mobjCurrentVersion As System.Version
    Private mstrTargetDestinationPath As String

    Public Property CurrentVersion() As System.Version
        Get
            Return mobjCurrentVersion
        End Get
        Set(ByVal value As System.Version)
            mobjCurrentVersion = value
        End Set
    End Property

    Public Property TargetDestinationPath() As String
        Get
            Return mstrTargetDestinationPath
        End Get
        Set(ByVal value As String)
            mstrTargetDestinationPath = value
        End Set
    End Property

    Public Sub New(ByVal CurrentVersion As System.Version)

        mobjCurrentVersion = CurrentVersion
        ' This is the default download target, for example "<AppData>\DorvaTor\UPDATESETUP.EXE".
        ' DownloadInstaller later overwrites this field with whatever path it is given.
        mstrTargetDestinationPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & "DorvaTor\" & UPDATEFILENAME

    End Sub

    ''''
    '
    ' Public Friend Methods
    '
    ''''

    Friend Sub GetNextVersion()

        ' The same service proxy answers both the version query and the download URL request.
        Dim ws As New DorvaTor.AppUpdateSvc.AppUpdate
        Dim webSvcStr As String
        Dim isMandatoryUpdate As Boolean
        Dim releaseNotes As String

        Dim nextVersion As System.Version
        Dim frmNextVersionNotes As frmAutoUpdateNotes

        webSvcStr = ""
        isMandatoryUpdate = False
        releaseNotes = ""

        ' The service fills isMandatoryUpdate and releaseNotes by reference along with the
        ' returned version string. A WebException or SoapException ends the check silently, so an
        ' unreachable server just means no update is offered.
        Try
            'Logic: Connect to the update server and return if there is a new version and is mandatory. Returns blank string if the current build is up to date.
            webSvcStr = ws.GetNextVersionAvailable(CurrentVersion.ToString, isMandatoryUpdate, releaseNotes, "DORVATOR")
        Catch webex As System.Net.WebException
            Exit Sub
        Catch sopEx As System.Web.Services.Protocols.SoapException
            Exit Sub
        End Try

        'Check for no update available
        If webSvcStr = "" Then Exit Sub
        'Verify the version is convertable.
        nextVersion = New System.Version(webSvcStr)
        If nextVersion Is Nothing Then Exit Sub

        'If the next version is greater than the current version, prompt the user to update
        'A welcome screen is displayed.
        If nextVersion > CurrentVersion Then

            If isMandatoryUpdate Then
                frmNextVersionNotes = New frmAutoUpdateNotes("New Version of DorvaTor Accelerator Available", "A new version (" & nextVersion.ToString & ") of DorvaTor Accelerator is available.  This is a mandatory update." & vbCrLf & vbCrLf & "Click 'Update' to download the installer and perform the update process." & vbCrLf & vbCrLf & "This update includes the following updates and/or fixes:", releaseNotes, isMandatoryUpdate)
                frmNextVersionNotes.ShowDialog()
            Else
                frmNextVersionNotes = New frmAutoUpdateNotes("New Version of DorvaTor Accelerator Available", "A new version (" & nextVersion.ToString & ") of DorvaTor Accelerator is available. You are currently on version " & My.Application.Info.Version.ToString & "." & vbCrLf & vbCrLf & "Click 'Update' to download the installer and perform the update process, or click 'Later' to skip the update for now." & vbCrLf & vbCrLf & "This update includes the following updates and/or fixes:", releaseNotes, isMandatoryUpdate)
                If frmNextVersionNotes.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End If

            ' Faults from the download URL request end the update silently, just like the version
            ' query.
            Try
                ' On a successful download the installer is started, and then the main form and
                ' application are closed right after launch.
                If DownloadInstaller(ws.GetDownloadURL(nextVersion.ToString, "DORVATOR"), mstrTargetDestinationPath) Then
                    If My.Computer.FileSystem.FileExists(mstrTargetDestinationPath) Then
                        ExecuteProgram(mstrTargetDestinationPath)
                        KillRA()
                    End If
                Else
                    ' After a failed download any partial file is removed. A failed mandatory
                    ' update still shuts the application down, so that build cannot keep running.
                    If My.Computer.FileSystem.FileExists(mstrTargetDestinationPath) Then
                        My.Computer.FileSystem.DeleteFile(mstrTargetDestinationPath)
                    End If
                    If isMandatoryUpdate Then KillRA()
                End If
            Catch webex As System.Net.WebException
                Exit Sub
            Catch sopEx As System.Web.Services.Protocols.SoapException
                Exit Sub
            End Try
        End If

    End Sub

    ''''
    '
    ' Private Methods
    '
    ''''

    Private Function DownloadInstaller(ByVal InstallerURL As String, ByVal TargetDestinationPath As String) As Boolean

        ' Stays True unless one of the catch blocks below sets it to False.
        Dim ReturnValue As Boolean = True
        ' Overwrites the shared path field, which GetNextVersion and DeleteInstallerFile read
        ' afterwards.
        mstrTargetDestinationPath = TargetDestinationPath

        Try
            ' The call uses an empty user name and password, shows the progress UI, uses a 100 ms
            ' connection timeout and overwrites any existing file. ThrowException makes the Cancel
            ' button raise OperationCanceledException.
            My.Computer.Network.DownloadFile(InstallerURL, TargetDestinationPath, "", "", False, 100, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
        Catch OperationCancelException As OperationCanceledException
            MessageBox.Show("You have cancelled the update process.", "Download Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            ReturnValue = False
            Return ReturnValue ' do not retry.
        Catch operationAbortedException As Data.OperationAbortedException
            ' Retry calls this function again with the same arguments. Each retry nests one more
            ' call, and the result of the last attempt is passed back up.
            If MessageBox.Show("The update process aborted, or an error has occurred during download.", "Download Aborted", MessageBoxButtons.RetryCancel, MessageBoxIcon.Warning) = System.Windows.Forms.DialogResult.Retry Then
                Return DownloadInstaller(InstallerURL, TargetDestinationPath)
            End If
            ReturnValue = False
            Return ReturnValue
        Catch webEx As System.Net.WebException
            ' Any WebException is reported to the user as the file being missing on the server.
            MessageBox.Show("Cannot download installer file. The installer file could not be found on the server.", "Cannot Download Latest Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ReturnValue = False
            Return ReturnValue
        Catch ex As Exception
            MessageBox.Show("Cannot download installer file. An error occurred: " & ex.Message, "Cannot Download Latest Update", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ReturnValue = False
            Return ReturnValue
        End Try

        Return ReturnValue

    End Function

    ''' <summary>
    ''' Deletes the file at the shared path field. An empty path means there is nothing to remove. A
    ''' failed delete only shows a warning and does not propagate.
    ''' </summary>
    Private Sub DeleteInstallerFile()

        If mstrTargetDestinationPath = "" Then Exit Sub

        Try
            My.Computer.FileSystem.DeleteFile(mstrTargetDestinationPath)
        Catch ex As Exception
            MessageBox.Show("DorvaTor Accelerator could not delete the installer file located at: " & mstrTargetDestinationPath & ". You should delete this file manually.", "Cannot Remove Temporary Installer File", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Closes the main form first, then Application.Exit ends the message loops so the process
    ''' stops.
    ''' </summary>
    Private Sub KillRA()

        'Logic: Shutdown the program if instructed
        frmMain.Close()
        Application.Exit()

    End Sub

    ''' <summary>
    ''' A failed launch only shows a message. GetNextVersion still calls KillRA afterwards, so the
    ''' application exits even if the installer never started.
    ''' </summary>
    Private Sub ExecuteProgram(ByVal EXEPath As String)

        Try
            Process.Start(EXEPath)
        Catch ex As Exception
            MessageBox.Show("Cannot start installer. An error occurred: " & ex.Message, "Cannot Install Latest Update", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub

End Class
