''' <summary>
''' Help > About: the program's version, and the edition and registered user that Culture read
''' from the licence file at start.
''' </summary>
Public Class frmHelpAbout

    Private Sub frmHelpAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        lblProduct.Text = "DorvaTor Accelerator"
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString
        lblEdition.Text = "Edition: " & frmMain.objCulture.VersionInfo.Description
        lblRegisteredUser.Text = "Registered to: " & frmMain.objCulture.RegisteredUser
    End Sub

End Class
