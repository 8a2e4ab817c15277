Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

'The update check and Help > Register against the stand-in web services (stubs/WebServices), each
'started here on a free port of this machine, with the program's setting pointed at it.
<Collection("User folder")>
Public Class WebServiceJobsTests

    'Runs the job with the setting pointed at the service, listening on a free port.
    Private Shared Sub WithService(ByVal objService As WebServices.SoapService, ByVal strSetting As String, ByVal job As Action)
        Dim objPort As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        objPort.Start()
        Dim strAddress As String = "http://localhost:" & CType(objPort.LocalEndpoint, Net.IPEndPoint).Port & "/"
        objPort.Stop()
        objService.Start(strAddress)
        Dim objSettings As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim strBefore As String = objSettings.Item(strSetting)
        objSettings.Item(strSetting) = strAddress & "Service.asmx"
        Try
            job()
        Finally
            objSettings.Item(strSetting) = strBefore
            objService.Close()
        End Try
    End Sub

    <Fact>
    Public Sub UpdateDownloadsTheNewerReleasesInstallerToTheSettingsFolder()
        DatabaseTests.ProgramDatabase()
        Dim strReleases As String = Path.Combine(Path.GetTempPath(), "dorvator-releases-" & Guid.NewGuid().ToString())
        Directory.CreateDirectory(Path.Combine(strReleases, "DORVATOR", "9.9.9.9"))
        File.WriteAllText(Path.Combine(strReleases, "DORVATOR", "9.9.9.9", "notes.txt"), "Faster labels")
        File.WriteAllText(Path.Combine(strReleases, "DORVATOR", "9.9.9.9", "setup.exe"), "installer 9.9.9.9")
        Dim strTarget As String = Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "UPDATESETUP.EXE")
        Dim strNotes As String = Nothing
        'The check as the program's start runs it, but on the thread of a window of its own: Update closes
        'all the windows of the program and ends that thread's message loop.
        Dim objThread As New Threading.Thread(
            Sub()
                Dim objInstaller As New DorvaTor.AutoUpdateInstaller(GetType(DorvaTor.frmMain).Assembly.GetName().Version)
                Using objTimer As New Timer() With {.Interval = 100}, frmWindow As New Form()
                    AddHandler objTimer.Tick, Sub()
                                                  For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                                      If TypeOf frm Is DorvaTor.frmAutoUpdateNotes Then
                                                          strNotes = frm.Controls.Find("txtReleaseNotes", True)(0).Text
                                                          CType(frm.Controls.Find("btnUpdate", True)(0), Button).PerformClick()
                                                      ElseIf frm.GetType().Name = "MessageBoxForm" Then
                                                          frm.Close() 'the installer here is no program to start
                                                      End If
                                                  Next
                                              End Sub
                    AddHandler frmWindow.Shown, Sub()
                                                    objTimer.Start()
                                                    GetType(DorvaTor.AutoUpdateInstaller).GetMethod("GetNextVersion", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(objInstaller, Nothing)
                                                    frmWindow.Close() 'closed already when the installer started
                                                End Sub
                    Application.Run(frmWindow)
                End Using
            End Sub)
        objThread.SetApartmentState(Threading.ApartmentState.STA)
        WithService(New WebServices.UpdateService(strReleases), "DorvaTor_AppUpdateSvc_AppUpdate", Sub()
                                                                                                    objThread.Start()
                                                                                                    objThread.Join()
                                                                                                End Sub)
        Assert.Equal("Faster labels", strNotes)
        Assert.Equal("installer 9.9.9.9", File.ReadAllText(strTarget))
        File.Delete(strTarget)
    End Sub

    <Fact>
    Public Sub RegisterRefusedWritesNoLicenceAndTheProgramStaysTrial()
        Dim objCulture As DorvaTor.Culture = BaseDialogTests.WithUserFolder(Function() New DorvaTor.Culture())
        Dim strMessage As String = Nothing
        WithService(New WebServices.LicenseService(), "DorvaTor_LicensingWebSvc_LicenseService",
            Sub()
                Using frm As New DorvaTor.frmRegister(objCulture), objTimer As New Timer() With {.Interval = 100}
                    AddHandler objTimer.Tick, Sub()
                                                  Dim objBox As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                                                  If objBox Is Nothing Then Return
                                                  strMessage = objBox.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(objBox)
                                                  objBox.Close()
                                              End Sub
                    frm.Show()
                    frm.Controls.Find("txtName", True)(0).Text = "A. Agent"
                    frm.Controls.Find("txtLicenseKey", True)(0).Text = "ANY-KEY-1234"
                    objTimer.Start()
                    CType(frm.Controls.Find("btnRegister", True)(0), Button).PerformClick()
                End Using
            End Sub)
        Assert.StartsWith("The licence key was not accepted.", strMessage)
        Assert.False(File.Exists(Path.Combine(Environment.GetEnvironmentVariable("XDG_CONFIG_HOME"), "DorvaTor", "DorvaTor.lic")))
        Assert.True(GetType(DorvaTor.Culture).GetProperty("VersionInfo", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(New DorvaTor.Culture()).IsVersionTrial)
    End Sub

End Class
