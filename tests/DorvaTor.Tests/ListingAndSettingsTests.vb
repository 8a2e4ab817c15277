Imports System.IO
Imports System.Windows.Forms

'The listing dialog (frmListing), the Options window (frmSettings) and the start's database update dialog.
'The Options tests point the user's folder (XDG_CONFIG_HOME) elsewhere.
<Collection("User folder")>
Public Class ListingAndSettingsTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    'Opens the Options window on a Culture of a fresh user folder, lets the job change it, presses OK
    'and returns the message boxes shown.
    Private Shared Function OptionsWindow(ByVal change As Action(Of Form), ByRef objCulture As DorvaTor.Culture, Optional ByVal lists() As String = Nothing) As Integer
        Dim objLists As New DorvaTor.DataAccess(BaseDialogTests.MainWindowDatabase())
        For Each strSQL As String In If(lists, New String() {})
            objLists.blnExecuteSQL(strSQL)
        Next
        objLists.Close()
        objCulture = BaseDialogTests.WithUserFolder(Function() New DorvaTor.Culture())
        Dim intBoxes As Integer
        Using frm As New DorvaTor.frmSettings(objCulture)
            frm.Show()
            change(frm)
            intBoxes = DatabaseTests.AnsweringMessageBoxes(Sub() Find(Of Button)(frm, "OK_Button").PerformClick())
        End Using
        Return intBoxes
    End Function

    <Fact>
    Public Sub OptionsWindowSavesTheChangedSettingsThatANewCultureReadsBack()
        Dim objCulture As DorvaTor.Culture = Nothing
        Dim intBoxes As Integer = OptionsWindow(Sub(frm)
                                                     Find(Of TextBox)(frm, "txtName").Text = "Dana O'Neil"
                                                     Find(Of RadioButton)(frm, "optSMTP").Checked = True
                                                     Find(Of TextBox)(frm, "txtSMTPPort").Text = "2525"
                                                 End Sub, objCulture)

        Assert.Equal(0, intBoxes)
        Dim objNew As New DorvaTor.Culture()
        Assert.Equal("Dana O'Neil", objNew.UserName)
        Assert.Equal(DorvaTor.Enumerations.MailSendMethod.SMTP, objNew.MailSendMethod)
        Assert.Equal(2525, objNew.SMTPPort)
    End Sub

    <Fact>
    Public Sub OptionsWindowSavesTheDefaultCommissionRatesAndACustomPostCodeMask()
        Dim objCulture As DorvaTor.Culture = Nothing
        OptionsWindow(Sub(frm)
                          Find(Of RadioButton)(frm, "optFixedRate").Checked = True
                          Find(Of TextBox)(frm, "txtFixedRate").Text = "2.5"
                          Find(Of TextBox)(frm, "txtCommissionGSTRate").Text = "5"
                          ' Choosing the custom mask opens its box for typing.
                          Find(Of RadioButton)(frm, "optPostCodeOther").Checked = True
                          Assert.True(Find(Of MaskedTextBox)(frm, "txtCustomPostCodeMask").Enabled)
                          Find(Of MaskedTextBox)(frm, "txtCustomPostCodeMask").Text = "LL 000"
                      End Sub, objCulture)

        Dim objNew As New DorvaTor.Culture()
        Assert.True(objNew.CommissionDefaults.IsFixedRate)
        Assert.False(objNew.CommissionDefaults.IsTiered)
        Assert.Equal(2.5, objNew.CommissionDefaults.FixedRate)
        Assert.Equal(5.0, objNew.CommissionGSTRate)
        Assert.Equal("LL 000", objNew.PostCodeMask)
    End Sub

    <Fact>
    Public Sub OptionsWindowListsTheProvincesOfTheCountryChosen()
        Dim objCulture As DorvaTor.Culture = Nothing
        OptionsWindow(Sub(frm)
                          Dim cboCountry As ComboBox = Find(Of ComboBox)(frm, "cboCountryUser")
                          cboCountry.SelectedIndex = cboCountry.FindStringExact("Mexico")
                          Dim cboProvince As ComboBox = Find(Of ComboBox)(frm, "cboProvStateUser")
                          Assert.Equal(New String() {"", "JA - Jalisco"}, cboProvince.Items.Cast(Of Object).Select(Function(o) cboProvince.GetItemText(o)).ToArray())
                          cboProvince.SelectedIndex = 1
                      End Sub, objCulture, {"INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (""mx"", ""Mexico"", ""MX"")",
                                            "INSERT INTO PROVINCE (ID, Name, Abbreviation, CountryID) VALUES (""ja"", ""Jalisco"", ""JA"", ""mx"")"})

        Assert.Equal("JA - Jalisco", New DorvaTor.Culture().UserProvinceAsText)
    End Sub

    <Fact>
    Public Sub OptionsWindowStaysOpenAndSavesNothingWhenACustomMaskIsEmpty()
        Dim objCulture As DorvaTor.Culture = Nothing
        Dim blnOpen As Boolean
        Dim intBoxes As Integer = OptionsWindow(Sub(frm)
                                                     Find(Of TextBox)(frm, "txtName").Text = "Not saved"
                                                     Find(Of RadioButton)(frm, "optTelephoneStyleOther").Checked = True
                                                     Find(Of MaskedTextBox)(frm, "txtCustomTelMask").Text = ""
                                                     AddHandler frm.FormClosed, Sub() blnOpen = False
                                                     blnOpen = True
                                                 End Sub, objCulture)

        Assert.Equal(1, intBoxes)
        Assert.True(blnOpen)
        Assert.NotEqual("Not saved", New DorvaTor.Culture().UserName)
    End Sub

    <Fact>
    Public Sub ListingIsSavedWithItsCommissionRowAndPhotoAndReopensWithThem()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Dim strPhoto As String = Path.Combine(Path.GetTempPath(), "listset-front-" & Guid.NewGuid().ToString() & ".png")
        Using bmp As New Bitmap(8, 8)
            bmp.Save(strPhoto, Imaging.ImageFormat.Png)
        End Using

        Using frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.NewRecord, "client-9")
            frm.Show()
            Find(Of TextBox)(frm, "txtMLSNumHome").Text = "MLS 4411"
            Find(Of CheckBox)(frm, "chkCurrentlyListed").Checked = True
            Find(Of TextBox)(frm, "txtListingPrice").Text = "200000"
            Find(Of CheckBox)(frm, "chkOverride").Checked = True
            Find(Of RadioButton)(frm, "optFixedRate").Checked = True
            Find(Of TextBox)(frm, "txtFixedRate").Text = "2.5"
            Find(Of DorvaTor.ImageGallery)(frm, "homePhotos").AddImage(strPhoto)
            Find(Of Button)(frm, "btnOK").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using

        Dim strListingID As String = DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "ID", "MLSNumbers = ""MLS 4411""", strConnection, "", "")
        Assert.Equal("client-9", DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "CustomerID", "ID = """ & strListingID & """", strConnection, "", ""))
        Assert.Equal("2.5", DorvaTor.Culture.GetTextField("LISTING_COMMISSION", "FixedRate", "ListingID = """ & strListingID & """", strConnection, "", ""))
        Assert.Equal(strPhoto, DorvaTor.Culture.GetTextField("LISTING_HOMEPHOTOS", "ImageFilePath", "ListingID = """ & strListingID & """", strConnection, "", ""))

        ' Reopened, the listing shows its own rates (not the defaults) and its photo.
        Using frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.EditRecord, "client-9", strListingID)
            frm.Show()
            Assert.True(Find(Of RadioButton)(frm, "optFixedRate").Checked)
            Assert.Equal("2.5", Find(Of TextBox)(frm, "txtFixedRate").Text)
            Assert.Equal(New ArrayList From {strPhoto}, Find(Of DorvaTor.ImageGallery)(frm, "homePhotos").Images)
        End Using
    End Sub

    <Fact>
    Public Sub ListingSavedAgainUpdatesItsRowAndReplacesItsPhotoRows()
        Dim strConnection As String = BaseDialogTests.MainWindowDatabase()
        Using frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.NewRecord, "client-8")
            frm.Show()
            Find(Of TextBox)(frm, "txtMLSNumHome").Text = "MLS 5500"
            Find(Of DorvaTor.ImageGallery)(frm, "homePhotos").AddImage("/photos/one.jpg")
            Find(Of Button)(frm, "btnOK").PerformClick()
        End Using
        Dim strListingID As String = DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "ID", "MLSNumbers = ""MLS 5500""", strConnection, "", "")

        Using frm As New DorvaTor.frmListing(DorvaTor.Enumerations.DialogMode.EditRecord, "client-8", strListingID)
            frm.Show()
            Find(Of TextBox)(frm, "txtAddress1").Text = "12 Elm St"
            Find(Of DorvaTor.ImageGallery)(frm, "homePhotos").AddImage("/photos/two.jpg")
            Find(Of Button)(frm, "btnOK").PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
        End Using

        Assert.Equal("12 Elm St", DorvaTor.Culture.GetTextField("CUSTOMER_HOME", "Address", "ID = """ & strListingID & """", strConnection, "", ""))
        Assert.Equal(1L, DorvaTor.Culture.GetRecordCount("CUSTOMER_HOME", "MLSNumbers = ""MLS 5500""", strConnection))
        Assert.Equal(2L, DorvaTor.Culture.GetRecordCount("LISTING_HOMEPHOTOS", "ListingID = """ & strListingID & """", strConnection))
    End Sub

    'The update check asks the update service that the settings name (this machine); here a listener
    'on that address answers as the service would, offering a newer, optional version.
    <Fact>
    Public Sub UpdateCheckShowsTheNewVersionsNotesAndLaterDownloadsNothing()
        Dim objSettings As Object = GetType(DorvaTor.frmMain).Assembly.GetType("DorvaTor.My.MySettings").GetProperty("Default").GetValue(Nothing)
        Dim strSetting As String = objSettings.DorvaTor_AppUpdateSvc_AppUpdate
        Dim objListener As New System.Net.HttpListener()
        objListener.Prefixes.Add(strSetting.Substring(0, strSetting.LastIndexOf("/"c) + 1))
        objListener.Start()
        Dim strRequest As String = ""
        objListener.BeginGetContext(Sub(ar)
                                        Dim ctx = objListener.EndGetContext(ar)
                                        strRequest = New StreamReader(ctx.Request.InputStream).ReadToEnd()
                                        Dim bytes = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body>" &
                                            "<GetNextVersionAvailableResponse xmlns=""http://www.torsavex.com/""><GetNextVersionAvailableResult>99.0.0.0</GetNextVersionAvailableResult>" &
                                            "<MandatoryUpdateFlag>false</MandatoryUpdateFlag><ReleaseNotes>Faster search</ReleaseNotes></GetNextVersionAvailableResponse></soap:Body></soap:Envelope>")
                                        ctx.Response.ContentType = "text/xml; charset=utf-8"
                                        ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                        ctx.Response.Close()
                                    End Sub, Nothing)
        Dim objInstaller As New DorvaTor.AutoUpdateInstaller(New Version(1, 0, 0, 0))
        objInstaller.TargetDestinationPath = Path.Combine(Path.GetTempPath(), "listset-UPDATESETUP-" & Guid.NewGuid().ToString() & ".EXE")
        Dim strNotes As String = Nothing
        Using objTimer As New Timer() With {.Interval = 100}
            AddHandler objTimer.Tick, Sub()
                                          For Each frm As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                              If TypeOf frm Is DorvaTor.frmAutoUpdateNotes Then
                                                  strNotes = Find(Of TextBox)(frm, "txtReleaseNotes").Text
                                                  Find(Of Button)(frm, "btnLater").PerformClick()
                                              End If
                                          Next
                                      End Sub
            objTimer.Start()
            GetType(DorvaTor.AutoUpdateInstaller).GetMethod("GetNextVersion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objInstaller, Nothing)
        End Using
        objListener.Close()

        Assert.Contains("<CurrentVersion>1.0.0.0</CurrentVersion>", strRequest)
        Assert.Equal("Faster search", strNotes)
        Assert.False(File.Exists(objInstaller.TargetDestinationPath))
    End Sub

    <Fact>
    Public Sub UpdateDialogRunsTheUpdateFileOnceAndDeletesIt()
        Dim strConnection As String = DatabaseTests.FreshDatabase()
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "listset-UPDATE-" & Guid.NewGuid().ToString() & ".SQL")
        File.WriteAllText(strFile, "INSERT INTO COUNTRY (ID, Name, Abbreviation) VALUES (""u1"", ""Iceland"", ""IS"");" & vbCrLf & _
                                   "UPDATE COUNTRY" & vbCrLf & "  SET Name = ""Ísland; Iceland""" & vbCrLf & "  WHERE ID = ""u1"";" & vbCrLf)

        Using frm As New DorvaTor.frmUpdateDatabaseDialog(strFile, strConnection)
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
        End Using

        Assert.Equal("Ísland; Iceland", DorvaTor.Culture.GetTextField("COUNTRY", "Name", "ID = ""u1""", strConnection, "", ""))
        Assert.False(File.Exists(strFile))
    End Sub

End Class
