Imports System.IO
Imports System.Windows.Forms

'The company logo of the Options window (frmSettings), kept as a file in the user's folder.
<Collection("User folder")>
Public Class OptionsLogoTests

    'Opens the Options window on its Preferences tab (the logo's), lets the job use its controls and
    'presses OK.
    Private Shared Sub OptionsWindow(ByVal objCulture As DorvaTor.Culture, ByVal job As Action(Of Func(Of String, Control)))
        Using frm As New DorvaTor.frmSettings(objCulture)
            frm.Show()
            Dim control As Func(Of String, Control) = Function(strName) frm.Controls.Find(strName, True)(0)
            CType(control("tabSettings"), Janus.Windows.UI.Tab.UITab).SelectedTab = CType(control("tabLocalSettings"), Janus.Windows.UI.Tab.UITabPage)
            job(control)
            DatabaseTests.AnsweringMessageBoxes(Sub() CType(control("OK_Button"), Button).PerformClick())
        End Using
    End Sub

    <Fact>
    Public Sub CompanyLogoIsSavedInTheUserFolderShownOnReopeningAndDeleted()
        BaseDialogTests.MainWindowDatabase()
        Dim objCulture As DorvaTor.Culture = BaseDialogTests.WithUserFolder(Function() New DorvaTor.Culture())
        Dim strLogo As String = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "CompanyLogo")
        Dim strSource As String = Path.Combine(Path.GetTempPath(), "logo-" & Guid.NewGuid().ToString() & ".png")
        Using bmp As New Bitmap(40, 16)
            Graphics.FromImage(bmp).Clear(Color.Red)
            bmp.Save(strSource, Imaging.ImageFormat.Png)
        End Using

        OptionsWindow(objCulture, Sub(control) CType(control("imgCompanyLogo"), DorvaTor.ImageGallery).AddImage(strSource))
        Assert.True(File.Exists(strLogo))

        ' Reopened, the window shows the saved logo (not the placeholder) and offers no second one.
        OptionsWindow(objCulture, Sub(control)
                                      Dim objBox As PictureBox = control("imgCompanyLogo").Controls(0).Controls.OfType(Of PictureBox)().Single()
                                      Assert.Equal(Color.Red.ToArgb(), CType(objBox.Image, Bitmap).GetPixel(objBox.Width \ 2, objBox.Height \ 2).ToArgb())
                                      Assert.False(control("btnAddLogo").Enabled)
                                      CType(control("btnDeleteLogo"), Button).PerformClick()
                                  End Sub)
        Assert.False(File.Exists(strLogo))
    End Sub

End Class
