Imports System.IO
Imports System.Windows.Forms

'The Options window (frmSettings) and the start's database update dialog.
'The Options tests point the user's folder (XDG_CONFIG_HOME) elsewhere.
<Collection("User folder")>
Public Class ListingAndSettingsTests

    Private Shared Function Find(Of T As Control)(ByVal frm As Form, ByVal strName As String) As T
        Return DirectCast(frm.Controls.Find(strName, True)(0), T)
    End Function

    'Opens the Options window on a Culture of a fresh user folder, lets the job change it, presses OK
    'and returns the message boxes shown.
    Private Shared Function OptionsWindow(ByVal change As Action(Of Form), ByRef objCulture As DorvaTor.Culture) As Integer
        BaseDialogTests.MainWindowDatabase()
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
