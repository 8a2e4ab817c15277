''' <summary>
''' Help > Register: asks the licensing service for this computer's licence file and saves it
''' where Culture looks for it at start. Without a licence file the program stays the trial.
''' </summary>
Public Class frmRegister

    Private mobjCulture As Culture

    Public Sub New(ByVal argCulture As Culture)
        InitializeComponent()
        mobjCulture = argCulture
        txtName.Text = argCulture.UserName
        lblStatus.Text = "Current licence: " & argCulture.VersionInfo.Description
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        If txtName.Text.Trim = "" OrElse txtLicenseKey.Text.Trim = "" Then
            MessageBox.Show("Please enter the registered name and the licence key.", "Register", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim strLicenseText As String
        Cursor.Current = Cursors.WaitCursor
        Try
            strLicenseText = New LicensingWebSvc.LicenseService().GenerateLicenseFileText(txtName.Text.Trim, txtLicenseKey.Text.Trim, Culture.GetComputerIdentification())
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show("The licensing service could not be reached (" & ex.Message & "). DorvaTor Accelerator stays in trial mode.", "Register", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try
        Cursor.Current = Cursors.Default
        If strLicenseText Is Nothing OrElse strLicenseText = "" Then
            MessageBox.Show("The licence key was not accepted. DorvaTor Accelerator stays in trial mode.", "Register", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        My.Computer.FileSystem.WriteAllText(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Culture.DORVATORSETTINGSFOLDERNAME & "\" & Culture.LICENSEFILE, strLicenseText, False)
        MessageBox.Show("Thank you for registering. The licence takes effect the next time DorvaTor Accelerator starts.", "Register", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

End Class
