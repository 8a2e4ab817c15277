' Loads the settings dialog's tabs from the shared Culture object and the database, tracks which
' tabs the user changes, and on OK validates and writes the changed tabs back. The Init methods
' copy Culture values into the controls while mblnFormDoneLoading is still False, so the _Changed
' handlers do not mark those assignments as edits; after loading, any edit sets the dirty flag of
' its tab. OK_Button_Click calls SaveSettings, which runs Validation first and then only the Save
' method of each dirty tab; each Save method updates Culture and then persists through
' SaveSettingToDatabase. Logos, photos and the network database choice are handled on every OK,
' each with its own check of what changed.
Imports DorvaTor.Enumerations

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form


#Region "Methods"


    ''' <summary>
    ''' Each image slot is backed by one fixed file under the user's application data folder. When
    ''' that file exists it is loaded as the slot's only image and the Add button is disabled, which
    ''' keeps the one-image-per-slot rule that btnAddImage_Click and SaveLogosAndPhotos rely on.
    ''' When it is absent the slot stays empty and Add is enabled.
    ''' </summary>
    Private Sub InitLogosAndPhotos()
        Dim strAgentPhotoDBLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\AgentPhoto"
        Dim strCompanyLogoDBLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo"
        Dim arrImagesAgentPhoto As New ArrayList, arrImagesCompanyLogo As New ArrayList

        ' Whether the fixed file exists, not the location recorded in Culture, decides what the
        ' slot shows.
        If IO.File.Exists(strAgentPhotoDBLocation) Then
            arrImagesAgentPhoto.Add(strAgentPhotoDBLocation)
            imgAgentPhoto.Images = arrImagesAgentPhoto
            imgAgentPhoto.LoadImages()
            btnAddAgentPhoto.Enabled = False
        Else
            btnAddAgentPhoto.Enabled = True
        End If
        If IO.File.Exists(strCompanyLogoDBLocation) Then
            arrImagesCompanyLogo.Add(strCompanyLogoDBLocation)
            imgCompanyLogo.Images = arrImagesCompanyLogo
            imgCompanyLogo.LoadImages()
            btnAddLogo.Enabled = False
        Else
            btnAddLogo.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the client and property default lists from their lookup tables, then selects the
    ''' default stored in Culture in each list. All lists are read through one BusinessObject, and
    ''' each call also fills the ID list passed with it, in the same order as the combo items.
    ''' </summary>
    Private Sub InitClientDefaultsTab()
        Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)

        ' Every query sorts by its description column, so item positions follow that order. The
        ' stored defaults are positions, so they pick the same entry only while the table's sorted
        ' order stays the same.
        objBO.InitListUI("SELECT ID, TypeDescr FROM CUSTOMERTYPE ORDER BY CUSTOMERTYPE.TypeDescr;", "TypeDescr", cboType, mobjClientTypes, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, PayFreqName FROM PAYFREQ ORDER BY PAYFREQ.PayFreqName;", "PayFreqName", cboPayFreq, mobjPayFreqs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, PROPERTYTYPE FROM PROPERTYTYPE ORDER BY PROPERTYTYPE.PROPERTYTYPE;", "PROPERTYTYPE", cboPropertyType, mobjPropertyTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, HOMESTYLE FROM HOMESTYLE ORDER BY HOMESTYLE.HOMESTYLE;", "HOMESTYLE", cboHomeStyle, mobjHomeStyleTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, HEATTYPE FROM HEATTYPE ORDER BY HEATTYPE.HEATTYPE;", "HEATTYPE", cboHeatType, mobjHeatTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, AIRCONDTYPE FROM AIRCONDTYPE ORDER BY AIRCONDTYPE.AIRCONDTYPE;", "AIRCONDTYPE", cboACType, mobjAirCondTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, BASEMENTTYPE FROM BASEMENTTYPE ORDER BY BASEMENTTYPE.BASEMENTTYPE;", "BASEMENTTYPE", cboBasementType, mobjBasementTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, PARKINGTYPE FROM PARKINGTYPE ORDER BY PARKINGTYPE.PARKINGTYPE;", "PARKINGTYPE", cboParking, mobjParkingTypeIDs, frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, LEGALRELATIONSHIP FROM LEGALRELATIONSHIP ORDER BY LEGALRELATIONSHIP.LEGALRELATIONSHIP;", "LEGALRELATIONSHIP", cboLegalRelationship, mobjLegalRelationshipIDs, frmMain.objCulture.DatabaseConnString, False)
        ' The lists are filled before the defaults are applied below, as a SelectedIndex can only
        ' point at an item that is already in the list.
        objBO = Nothing

        'NOTE: doing these out of DataBinding b/c non existant Items retain old values
        'and it would be difficult to ensure only valid values displayed
        cboType.SelectedIndex = mobjCulture.DefaultClientType
        cboPayFreq.SelectedIndex = mobjCulture.DefaultPayFrequency
        cboPropertyType.SelectedIndex = mobjCulture.DefaultPropertyType
        cboHomeStyle.SelectedIndex = mobjCulture.DefaultHomeStyle
        cboHeatType.SelectedIndex = mobjCulture.DefaultHeatingType
        cboACType.SelectedIndex = mobjCulture.DefaultAirConditioning
        cboBasementType.SelectedIndex = mobjCulture.DefaultBasementType
        cboParking.SelectedIndex = mobjCulture.DefaultParkingType
        cboLegalRelationship.SelectedIndex = mobjCulture.DefaultLegalRelationship
        ' cboGeneralCondition is not filled by any query here, so only its stored index is
        ' applied.
        cboGeneralCondition.SelectedIndex = mobjCulture.DefaultPropertyCondition

    End Sub

    ''' <summary>
    ''' Checks the inputs that the Save methods later convert or depend on, and stops at the first
    ''' failure: it shows a message, moves focus to the offending field where there is one, and
    ''' returns False. Exit Function returns the Boolean default, False, so each check that leaves
    ''' that way fails the save just as Return False does. Only when every check passes does it
    ''' return True, letting SaveSettings go on.
    ''' </summary>
    Private Function Validation() As Boolean
        ' A network database may be chosen only after a file has been picked or created through
        ' the Network tab buttons; a path of Nothing or an empty path both fail. No field gets
        ' focus here because the path is never typed.
        If (optUseNetworkDatabase.Checked = True) AndAlso (mstrNetworkDatabasePath = "" Or mstrNetworkDatabasePath Is Nothing) Then
            MessageBox.Show("Select a networked database file or create a new one to use the 'Use Network Database' option", "No Networked Database Selected", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If
        ' The custom mask boxes are checked only for being non-empty; their content is not
        ' otherwise checked.
        If (optPostCodeOther.Checked = True) And (txtCustomPostCodeMask.Text.Length = 0) Then
            MessageBox.Show("You must type a valid Postal Code mask to use the custom option.", "No Post Code Mask", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCustomPostCodeMask.Select()
            Return False
        End If
        If (optTelephoneStyleOther.Checked = True) And (txtCustomTelMask.Text.Length = 0) Then
            MessageBox.Show("You must type a valid Telephone Code mask to use the custom option.", "No Telephone Code Mask", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCustomTelMask.Select()
            Exit Function
        End If
        'validate commissions tabpage
        'Return False if the field SHOULD be numeric but IS NOT
        If IsNumeric(CommissionRatesCtl.txtFixedRate.Text) = False Then
            MessageBox.Show("Fixed Rate field must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CommissionRatesCtl.txtFixedRate.Select()
            Exit Function
        End If
        If IsNumeric(CommissionRatesCtl.txtFlatRateFee.Text) = False Then
            MessageBox.Show("Flat Rate field must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CommissionRatesCtl.txtFlatRateFee.Select()
            Exit Function
        End If
        If IsNumeric(CommissionRatesCtl.txtTier1Ceiling.Text) = False Then
            MessageBox.Show("Tiered fields must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CommissionRatesCtl.txtTier1Ceiling.Select()
            Exit Function
        End If
        If IsNumeric(CommissionRatesCtl.txtTier1Rate.Text) = False Then
            MessageBox.Show("Tiered fields must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CommissionRatesCtl.txtTier1Rate.Select()
            Exit Function
        End If
        If IsNumeric(CommissionRatesCtl.txtTier2Rate.Text) = False Then
            MessageBox.Show("Tiered fields must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            CommissionRatesCtl.txtTier2Rate.Select()
            Exit Function
        End If
        If IsNumeric(txtCommissionTaxRate.Text) = False Then
            MessageBox.Show("Tax rate field must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommissionTaxRate.Select()
            Exit Function
        End If
        If IsNumeric(txtCommissionGSTRate.Text) = False Then
            MessageBox.Show("GST rate field must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommissionGSTRate.Select()
            Exit Function
        End If
        If IsNumeric(txtCommissionProvStateTaxRate.Text) = False Then
            MessageBox.Show("Prov/State/Sales tax rate field must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCommissionProvStateTaxRate.Select()
            Exit Function
        End If
        'Return False if the field SHOULD be numeric but IS NOT
        If IsNumeric(txtSMTPPort.Text) = False Then
            MessageBox.Show("SMTP Port number must be numeric.", "Non-numeric Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSMTPPort.Select()
            Exit Function
        End If
        ' Reached only when every field above passed.
        Return True
    End Function

    ''' <summary>
    ''' Returns False, which keeps the dialog open, when validation fails; otherwise saves and
    ''' returns True. Each tab is written only when its dirty flag is set, so untouched tabs leave
    ''' Culture and the database as they were.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        If Validation() = False Then
            Return False
        End If
        If mblnGeneralSettingsTabIsDirty = True Then
            SaveGeneralSettingsTab()
        End If
        If mblnScheduleTabIsDirty = True Then
            SaveScheduleTab()
        End If
        If mblnLocalSettingsTabIsDirty = True Then
            SaveLocalSettingsTab()
        End If
        If mblnEmailTabIsDirty = True Then
            SaveEmailTab()
        End If
        ' The rates control keeps its own IsDirty flag, so edits made inside it trigger the
        ' commission save even when no control on this form changed. SaveCommissionTab clears that
        ' flag afterwards.
        If (mblnCommissionTabIsDirty = True) Or (CommissionRatesCtl.IsDirty = True) Then
            SaveCommissionTab()
        End If
        If mblnClientsPropertyDefaultsIsDirty = True Then
            SaveClientAndPropertyDefaultTab()
        End If
        If mblnCustomFieldsTabIsDirty = True Then
            SaveCustomFieldsTab()
        End If
        ' These two run on every OK. SaveLogosAndPhotos rewrites or deletes the image files to
        ' match the current slots, and SaveNetworkTab returns early when the network choice and
        ' path are unchanged.
        SaveLogosAndPhotos()
        SaveNetworkTab()
        Return True
    End Function

    ''' <summary>
    ''' Fills the user's country list and selects the stored country, then lists only that country's
    ''' provinces, so the country has to be selected before the province query is built. The text
    ''' boxes and the two yes/no option pairs are then set from Culture.
    ''' </summary>
    Private Sub InitGeneralTab()
        Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)

        objBO.InitListUI("SELECT ID, NAME FROM COUNTRY ORDER BY COUNTRY.NAME;", "NAME", cboCountryUser, mobjUserCountryIDs, frmMain.objCulture.DatabaseConnString, True)
        ' An index outside 0 to Count-1 falls back to the first entry (the blank row), or to none
        ' if the list is empty.
        Try
            cboCountryUser.SelectedIndex = mobjCulture.UserCountry
            If cboCountryUser.SelectedIndex < 0 Then cboCountryUser.SelectedIndex = 0
        Catch ex As Exception
            If cboCountryUser.Items.Count > 0 Then
                cboCountryUser.SelectedIndex = 0
            Else
                cboCountryUser.SelectedIndex = -1
            End If
        End Try
        ' The country ID is looked up by the combo's selected position in mobjUserCountryIDs and
        ' quoted as text in the WHERE clause. With country index 3, the query lists the provinces
        ' whose COUNTRYID equals the fourth stored ID, ordered by abbreviation.
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE WHERE COUNTRYID = """ & mobjUserCountryIDs(cboCountryUser.SelectedIndex).ToString & """ ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvStateUser, mobjUserProvinceIDs, frmMain.objCulture.DatabaseConnString, True)
        Try
            ' The stored province index is applied only after the province list has been refilled
            ' for the chosen country. An index the list cannot take falls back to the first entry,
            ' or to none when the country has no provinces.
            cboProvStateUser.SelectedIndex = mobjCulture.UserProvince
        Catch ex As Exception
            If cboProvStateUser.Items.Count > 0 Then
                cboProvStateUser.SelectedIndex = 0
            Else
                cboProvStateUser.SelectedIndex = -1
            End If
        End Try

        ' Every list on this tab is filled by this point, so the BusinessObject is no longer
        ' needed.
        objBO = Nothing

        txtAddress.Text = mobjCulture.UserAddress
        txtCellular.Text = mobjCulture.UserCellular
        txtCity.Text = mobjCulture.UserCity
        txtEmail.Text = mobjCulture.UserEmail
        txtFax.Text = mobjCulture.UserFax
        txtName.Text = mobjCulture.UserName
        txtPostCode.Text = mobjCulture.UserPostCode
        txtTelephone.Text = mobjCulture.UserTelephone
        ' Both buttons of each pair are set explicitly, so exactly one is checked whatever state
        ' the designer left them in.
        If mobjCulture.SuppressSaveWarnings = True Then
            optSuppressSaveYes.Checked = True
            optSuppressSaveNo.Checked = False
        Else
            optSuppressSaveNo.Checked = True
            optSuppressSaveYes.Checked = False
        End If
        If mobjCulture.SuppressDashboardOnStartup = True Then
            optSuppressWelcomeYes.Checked = True
            optSuppressWelcomeNo.Checked = False
        Else
            optSuppressWelcomeNo.Checked = True
            optSuppressWelcomeYes.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Loads the captions of the five text and three date custom fields; SaveCustomFieldsTab writes
    ''' the same eight values back.
    ''' </summary>
    Private Sub InitCustomFieldsTab()
        txtText1.Text = mobjCulture.CustomFields.Text1
        txtText2.Text = mobjCulture.CustomFields.Text2
        txtText3.Text = mobjCulture.CustomFields.Text3
        txtText4.Text = mobjCulture.CustomFields.Text4
        txtText5.Text = mobjCulture.CustomFields.Text5
        txtDate1.Text = mobjCulture.CustomFields.Date1
        txtDate2.Text = mobjCulture.CustomFields.Date2
        txtDate3.Text = mobjCulture.CustomFields.Date3
    End Sub

    ''' <summary>
    ''' Shows the stored working-day start and end times and checks the option that matches the
    ''' calendar's default view.
    ''' </summary>
    Private Sub InitScheduleTab()
        '****
        'a bit of circumstancial code here to force the
        'time to snap to the DT_Minutes' Increment
        '****
        dtmStartTime.Value = New Date(dtmStartTime.MinDate.Ticks + mobjCulture.ScheduleStartTime.Ticks)
        ' The stored values are TimeSpans. Adding their ticks to the picker's earliest date gives
        ' a Date on that day at the stored time; a stored 8:30 becomes 8:30 on MinDate's day,
        ' which is inside the picker's range. SaveScheduleTab takes TimeOfDay back, which drops
        ' the date part again.
        dtmEndTime.Value = New Date(dtmEndTime.MinDate.Ticks + mobjCulture.ScheduleEndTime.Ticks)

        ' A default view outside these four leaves every option as it was.
        Select Case mobjCulture.ScheduleToolbarSettings.DefaultView
            Case Janus.Windows.Schedule.ScheduleView.Day
                optDay.Checked = True
                optMonth.Checked = False
                optWorkWeek.Checked = False
                optWeek.Checked = False
            Case Janus.Windows.Schedule.ScheduleView.Month
                optDay.Checked = False
                optMonth.Checked = True
                optWorkWeek.Checked = False
                optWeek.Checked = False
            Case Janus.Windows.Schedule.ScheduleView.Week
                optDay.Checked = False
                optMonth.Checked = False
                optWorkWeek.Checked = False
                optWeek.Checked = True
            Case Janus.Windows.Schedule.ScheduleView.WorkWeek
                optDay.Checked = False
                optMonth.Checked = False
                optWorkWeek.Checked = True
                optWeek.Checked = False
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same steps as InitGeneralTab, but for the defaults of new records: the default
    ''' city, the default country and its provinces, then the postal code and telephone mask
    ''' options.
    ''' </summary>
    Private Sub InitLocalSettingsTab()
        txtDefaultCity.Text = mobjCulture.DefaultCity
        Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)

        objBO.InitListUI("SELECT ID, NAME FROM COUNTRY ORDER BY COUNTRY.NAME;", "NAME", cboCountry, mobjCountryIDs, frmMain.objCulture.DatabaseConnString, True)
        Try
            cboCountry.SelectedIndex = mobjCulture.DefaultCountry
            If cboCountry.SelectedIndex < 0 Then cboCountry.SelectedIndex = 0
        Catch ex As Exception
            If cboCountry.Items.Count > 0 Then
                cboCountry.SelectedIndex = 0
            Else
                cboCountry.SelectedIndex = -1
            End If
        End Try
        ' The province list depends on the country chosen just above; mobjCountryIDs is indexed by
        ' the combo's selected position.
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE WHERE COUNTRYID = """ & mobjCountryIDs(cboCountry.SelectedIndex).ToString & """ ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvState, mobjProvinceIDs, frmMain.objCulture.DatabaseConnString, True)
        Try
            cboProvState.SelectedIndex = mobjCulture.DefaultProvinceState
        Catch ex As Exception
            If cboProvState.Items.Count > 0 Then
                cboProvState.SelectedIndex = 0
            Else
                cboProvState.SelectedIndex = -1
            End If
        End Try
        objBO = Nothing

        ' The mask stored in Culture picks the option. The two known postal masks select USA or
        ' Canada and leave the custom box empty and disabled. Any other value, including a custom
        ' mask saved earlier, selects Other and shows the mask for editing; for example, a stored
        ' "LLL-000" checks Other and fills the box with it.
        If mobjCulture.PostCodeMask = "#####" Then
            optPostCodeUSA.Checked = True
            optPostCodeCanada.Checked = False
            optPostCodeOther.Checked = False
            txtCustomPostCodeMask.Enabled = False
            txtCustomPostCodeMask.Text = ""
        ElseIf mobjCulture.PostCodeMask = "L0L 0L0" Then
            optPostCodeCanada.Checked = True
            optPostCodeUSA.Checked = False
            optPostCodeOther.Checked = False
            txtCustomPostCodeMask.Enabled = False
            txtCustomPostCodeMask.Text = ""
        Else
            optPostCodeOther.Checked = True
            optPostCodeUSA.Checked = False
            optPostCodeCanada.Checked = False
            txtCustomPostCodeMask.Enabled = True
            txtCustomPostCodeMask.Text = mobjCulture.PostCodeMask
        End If

        ' Only the North American mask is recognised; any other telephone mask is shown as a
        ' custom one.
        If mobjCulture.TelephoneMask = "(999) 000-0000" Then
            optTelephoneStyleNorthAm.Checked = True
            optTelephoneStyleOther.Checked = False
            txtCustomTelMask.Enabled = False
            txtCustomTelMask.Text = ""
        Else
            optTelephoneStyleOther.Checked = True
            optTelephoneStyleNorthAm.Checked = False
            txtCustomTelMask.Enabled = True
            txtCustomTelMask.Text = mobjCulture.TelephoneMask
        End If

    End Sub

    ''' <summary>
    ''' Checks the option for the stored send method, then copies the SMTP server, port, default
    ''' sender address, sender name and subject into their boxes.
    ''' </summary>
    Private Sub InitEmailTab()

        'Select the appropriate option for radio buttons
        Select Case mobjCulture.MailSendMethod
            Case MailSendMethod.Outlook
                optOutlook.Checked = True
                optSMTP.Checked = False
            Case MailSendMethod.SMTP
                optSMTP.Checked = True
                optOutlook.Checked = False
            ' For Other both options are cleared, and SaveEmailTab maps the state with neither
            ' checked back to Other.
            Case MailSendMethod.Other
                optOutlook.Checked = False
                optSMTP.Checked = False
        End Select

        'Hostname for SMTP server
        txtSMTPOutServer.Text = mobjCulture.SMTPOutServerName
        'Port number for SMTP server
        txtSMTPPort.Text = mobjCulture.SMTPPort.ToString
        'Email address for SMTP sender
        txtSendAddress.Text = mobjCulture.EmailFromAddressDefault
        'Name of the sender for SMTP
        txtSendName.Text = mobjCulture.EmailNameDefault
        'subject line txt
        txtSubject.Text = mobjCulture.EmailSubjectDefault
    End Sub

    ''' <summary>
    ''' Copies the commission flags and rates into the controls, and enables each rate box and its
    ''' labels only while its include box is checked. CommissionTab_Changed toggles only the text
    ''' boxes later, so the labels keep the state set here.
    ''' </summary>
    Private Sub InitCommissionTab()
        chkCommissionIsTaxable.Checked = mobjCulture.CommissionCalcsIncludeTax
        chkIncludeExpenses.Checked = mobjCulture.CommissionCalcsIncludeExpenses
        chkIncludeStandardFees.Checked = mobjCulture.CommissionCalcsIncludeStandardFees
        chkCommissionIncludeGST.Checked = mobjCulture.CommissionCalcsIncludeGST
        chkCommissionIncludesProvStateTax.Checked = mobjCulture.CommissionCalcsIncludeStateProvTax
        ' The rates are shown with Double.ToString in the current culture's format, which CDbl in
        ' SaveCommissionTab reads back; a rate of 7.5 round-trips as 7.5.
        txtCommissionTaxRate.Text = mobjCulture.CommissionTaxRateDefault.ToString
        txtCommissionGSTRate.Text = mobjCulture.CommissionGSTRate.ToString
        txtCommissionProvStateTaxRate.Text = mobjCulture.CommissionStateProvTaxRate.ToString
        txtCommissionTaxRate.Enabled = chkCommissionIsTaxable.Checked
        lblCommissionTaxRate.Enabled = chkCommissionIsTaxable.Checked
        lblPercent.Enabled = chkCommissionIsTaxable.Checked
        txtCommissionGSTRate.Enabled = chkCommissionIncludeGST.Checked
        lblCommissionIncludesGST.Enabled = chkCommissionIncludeGST.Checked
        lblGSTPercent.Enabled = chkCommissionIncludeGST.Checked
        txtCommissionProvStateTaxRate.Enabled = chkCommissionIncludesProvStateTax.Checked
        lblCommissionIncludesProvStateTax.Enabled = chkCommissionIncludesProvStateTax.Checked
        lblProvStatePercent.Enabled = chkCommissionIncludesProvStateTax.Checked
    End Sub

    ''' <summary>
    ''' For each slot, a single image whose source path is an existing file is copied to the slot's
    ''' fixed application-data file, and that path is recorded in Culture. Anything else, meaning an
    ''' empty slot or an image whose source file is gone, releases the control's resources and then
    ''' deletes the fixed file, so the control is finished with the image before its stored file is
    ''' removed.
    ''' </summary>
    Private Sub SaveLogosAndPhotos()
        Dim strImageDBLocation As String = "", strCompanyLogoDBLocation As String = ""
        ' Exactly one image is expected; btnAddImage_Click lets each slot hold at most one.
        If imgAgentPhoto.Images.Count = 1 Then
            If IO.File.Exists(imgAgentPhoto.Images(0).ToString) = True Then
                strImageDBLocation = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\AgentPhoto"
                imgAgentPhoto.SaveSingleImage(0, strImageDBLocation)
                mobjCulture.AgentPhotoFileLocation = strImageDBLocation
            Else
                imgAgentPhoto.ReleaseResources()
                Try
                    ' A failed delete, such as when no stored file exists, is ignored so that the
                    ' rest of the save continues.
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\AgentPhoto")
                Catch ex As Exception
                    'just means file deleted
                End Try

            End If
        Else
            imgAgentPhoto.ReleaseResources()
            Try
                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\AgentPhoto")
            Catch ex As Exception
                'just means file deleted
            End Try
        End If
        ' The company logo slot follows the same steps as the agent photo above.
        If imgCompanyLogo.Images.Count = 1 Then
            If IO.File.Exists(imgCompanyLogo.Images(0).ToString) = True Then
                strCompanyLogoDBLocation = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo"
                imgCompanyLogo.SaveSingleImage(0, strCompanyLogoDBLocation)
                mobjCulture.CompanyLogoFileLocation = strCompanyLogoDBLocation
            Else
                imgCompanyLogo.ReleaseResources()
                Try
                    ' Here only an IOException is ignored; any other exception from the delete
                    ' leaves SaveLogosAndPhotos and reaches OK_Button_Click.
                    My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")
                Catch ex As IO.IOException
                    'just means file deleted
                End Try

            End If
        Else
            imgCompanyLogo.ReleaseResources()
            Try
                My.Computer.FileSystem.DeleteFile(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")
            Catch ex As Exception
                'just means file deleted
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Copies the picker times and the chosen view into Culture, saves all three with
    ''' SCHEDULESETTINGS as the third argument, and then refreshes the main window's Calendar tab.
    ''' </summary>
    Private Sub SaveScheduleTab()
        ' TimeOfDay drops the date part that InitScheduleTab added, so only the time is stored.
        mobjCulture.ScheduleStartTime = dtmStartTime.Value.TimeOfDay
        mobjCulture.ScheduleEndTime = dtmEndTime.Value.TimeOfDay

        ' If no option is checked, the previous default view is kept.
        If optDay.Checked Then
            mobjCulture.ScheduleToolbarSettings.DefaultView = Janus.Windows.Schedule.ScheduleView.Day
        ElseIf optMonth.Checked = True Then
            mobjCulture.ScheduleToolbarSettings.DefaultView = Janus.Windows.Schedule.ScheduleView.Month
        ElseIf optWorkWeek.Checked Then
            mobjCulture.ScheduleToolbarSettings.DefaultView = Janus.Windows.Schedule.ScheduleView.WorkWeek
        ElseIf optWeek.Checked = True Then
            mobjCulture.ScheduleToolbarSettings.DefaultView = Janus.Windows.Schedule.ScheduleView.Week
        End If

        mobjCulture.SaveSettingToDatabase("ScheduleWorkDayStartTime", mobjCulture.ScheduleStartTime.ToString, "SCHEDULESETTINGS")
        mobjCulture.SaveSettingToDatabase("ScheduleWorkDayEndTime", mobjCulture.ScheduleEndTime.ToString, "SCHEDULESETTINGS")
        ' The view is saved as its integer enum value, not as its name.
        mobjCulture.SaveSettingToDatabase("ScheduleDefaultView", CStr(CInt(mobjCulture.ScheduleToolbarSettings.DefaultView)), "SCHEDULESETTINGS")

        ' Refreshing after the database writes lets the Calendar tab pick up the new hours and
        ' view.
        frmMain.RefreshTab("Calendar")
    End Sub

    ''' <summary>
    ''' The defaults are stored as list positions (SelectedIndex), which InitClientDefaultsTab
    ''' assigns straight back. A list with nothing selected stores -1.
    ''' </summary>
    Private Sub SaveClientAndPropertyDefaultTab()
        'New defaults stored in Culture object
        mobjCulture.DefaultPropertyType = cboPropertyType.SelectedIndex
        mobjCulture.DefaultHomeStyle = cboHomeStyle.SelectedIndex
        mobjCulture.DefaultHeatingType = cboHeatType.SelectedIndex
        mobjCulture.DefaultAirConditioning = cboACType.SelectedIndex
        mobjCulture.DefaultBasementType = cboBasementType.SelectedIndex
        mobjCulture.DefaultParkingType = cboParking.SelectedIndex
        mobjCulture.DefaultPropertyCondition = cboGeneralCondition.SelectedIndex
        mobjCulture.DefaultLegalRelationship = cboLegalRelationship.SelectedIndex
        mobjCulture.DefaultClientType = cboType.SelectedIndex
        mobjCulture.DefaultPayFrequency = cboPayFreq.SelectedIndex

        'save to database for next client or property
        mobjCulture.SaveSettingToDatabase("DefaultAirConditioning", mobjCulture.DefaultAirConditioning.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultBasementType", mobjCulture.DefaultBasementType.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultClientType", mobjCulture.DefaultClientType.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultHeatingType", mobjCulture.DefaultHeatingType.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultHomeStyle", mobjCulture.DefaultHomeStyle.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultLegalRelationship", mobjCulture.DefaultLegalRelationship.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultParkingType", mobjCulture.DefaultParkingType.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultPayFrequency", mobjCulture.DefaultPayFrequency.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultPropertyCondition", mobjCulture.DefaultPropertyCondition.ToString, "")
        mobjCulture.SaveSettingToDatabase("DefaultPropertyType", mobjCulture.DefaultPropertyType.ToString, "")
    End Sub

    ''' <summary>
    ''' For country and province, both the index, which InitGeneralTab restores, and the displayed
    ''' text are kept. The two suppress flags are stored as Boolean.ToString text, "True" or
    ''' "False".
    ''' </summary>
    Private Sub SaveGeneralSettingsTab()
        mobjCulture.UserName = txtName.Text
        mobjCulture.UserAddress = txtAddress.Text
        mobjCulture.UserCity = txtCity.Text
        mobjCulture.UserPostCode = txtPostCode.Text
        mobjCulture.UserEmail = txtEmail.Text
        mobjCulture.UserTelephone = txtTelephone.Text
        mobjCulture.UserFax = txtFax.Text
        mobjCulture.UserCellular = txtCellular.Text
        mobjCulture.UserCountry = cboCountryUser.SelectedIndex
        mobjCulture.UserCountryAsText = cboCountryUser.Text
        mobjCulture.UserProvince = cboProvStateUser.SelectedIndex
        mobjCulture.UserProvinceAsText = cboProvStateUser.Text
        mobjCulture.SuppressSaveWarnings = optSuppressSaveYes.Checked
        mobjCulture.SuppressDashboardOnStartup = optSuppressWelcomeYes.Checked

        mobjCulture.SaveSettingToDatabase(Culture.USERNAME_KEY, mobjCulture.UserName)
        mobjCulture.SaveSettingToDatabase(Culture.USERADDRESS_KEY, mobjCulture.UserAddress)
        mobjCulture.SaveSettingToDatabase(Culture.USERCITY_KEY, mobjCulture.UserCity)
        mobjCulture.SaveSettingToDatabase(Culture.USERPOSTCODE_KEY, mobjCulture.UserPostCode)
        mobjCulture.SaveSettingToDatabase(Culture.USEREMAIL_KEY, mobjCulture.UserEmail)
        mobjCulture.SaveSettingToDatabase(Culture.USERTELEPHONE_KEY, mobjCulture.UserTelephone)
        mobjCulture.SaveSettingToDatabase(Culture.USERFAX_KEY, mobjCulture.UserFax)
        mobjCulture.SaveSettingToDatabase(Culture.USERCELLULAR_KEY, mobjCulture.UserCellular)
        mobjCulture.SaveSettingToDatabase(Culture.USERCOUNTRY_KEY, mobjCulture.UserCountry.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.USERCOUNTRYASTEXT_KEY, mobjCulture.UserCountryAsText)
        mobjCulture.SaveSettingToDatabase(Culture.USERPROVINCE_KEY, mobjCulture.UserProvince.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.USERPROVINCEASTEXT_KEY, mobjCulture.UserProvinceAsText)
        mobjCulture.SaveSettingToDatabase(Culture.SUPPRESSSAVEWARNINGS_KEY, mobjCulture.SuppressSaveWarnings.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.SUPPRESSSTARTPAGE_KEY, mobjCulture.SuppressDashboardOnStartup.ToString)
    End Sub

    ''' <summary>
    ''' Saves the defaults for new records. When neither known postal option is checked, the typed
    ''' custom mask is used, which Validation has already required to be non-empty; the telephone
    ''' mask follows the same rule.
    ''' </summary>
    Private Sub SaveLocalSettingsTab()
        mobjCulture.DefaultCity = txtDefaultCity.Text
        mobjCulture.DefaultCountry = cboCountry.SelectedIndex
        mobjCulture.DefaultProvinceState = cboProvState.SelectedIndex
        If optPostCodeUSA.Checked Then
            mobjCulture.PostCodeMask = Culture.USPOSTCODEMASK
        ElseIf optPostCodeCanada.Checked Then
            mobjCulture.PostCodeMask = Culture.CDNPOSTCODEMASK
        Else
            mobjCulture.PostCodeMask = txtCustomPostCodeMask.Text
        End If
        If optTelephoneStyleNorthAm.Checked Then
            mobjCulture.TelephoneMask = Culture.NTHAMERICAN_TELEPHONE_MASK
        Else
            mobjCulture.TelephoneMask = txtCustomTelMask.Text
        End If

        mobjCulture.SaveSettingToDatabase(Culture.DEFAULTCITY_KEY, mobjCulture.DefaultCity)
        mobjCulture.SaveSettingToDatabase(Culture.DEFAULTCOUNTRY_KEY, mobjCulture.DefaultCountry.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.DEFAULTPROVINCE_KEY, mobjCulture.DefaultProvinceState.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.POSTCODEMASK_KEY, mobjCulture.PostCodeMask)
        mobjCulture.SaveSettingToDatabase(Culture.TELEPHONEMASK_KEY, mobjCulture.TelephoneMask)
    End Sub

    ''' <summary>
    ''' Neither option checked means Other, matching how InitEmailTab shows Other.
    ''' </summary>
    Private Sub SaveEmailTab()
        If optOutlook.Checked Then
            mobjCulture.MailSendMethod = MailSendMethod.Outlook
        ElseIf optSMTP.Checked Then
            mobjCulture.MailSendMethod = MailSendMethod.SMTP
        Else
            mobjCulture.MailSendMethod = MailSendMethod.Other
        End If
        mobjCulture.SMTPOutServerName = txtSMTPOutServer.Text
        ' Validation has already confirmed that the text is numeric. CInt rounds a decimal to the
        ' nearest even integer on a tie, so "587.5" becomes 588.
        mobjCulture.SMTPPort = CInt(txtSMTPPort.Text)
        mobjCulture.EmailFromAddressDefault = txtSendAddress.Text
        mobjCulture.EmailNameDefault = txtSendName.Text
        mobjCulture.EmailSubjectDefault = txtSubject.Text

        ' The method is stored by name, as Culture reads it back with [Enum].Parse.
        mobjCulture.SaveSettingToDatabase(Culture.MAILSENDMETHOD_KEY, mobjCulture.MailSendMethod.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.SMTPOUTSERVER_KEY, mobjCulture.SMTPOutServerName)
        mobjCulture.SaveSettingToDatabase(Culture.SMTPPORT_KEY, mobjCulture.SMTPPort.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.EMAILFROMADDRESSDEFAULT_KEY, mobjCulture.EmailFromAddressDefault)
        mobjCulture.SaveSettingToDatabase(Culture.EMAILNAMEDEFAULT_KEY, mobjCulture.EmailNameDefault)
        mobjCulture.SaveSettingToDatabase(Culture.EMAILSUBJECTDEFAULT_KEY, mobjCulture.EmailSubjectDefault)
    End Sub

    ''' <summary>
    ''' The calculation flags and rates go to CULTURE; the default rates of the rates control go to
    ''' the one COMMISSION_CONFIG row, which CommissionRates.PopulateDefaults reads back.
    ''' </summary>
    Private Sub SaveCommissionTab()
        mobjCulture.CommissionCalcsIncludeTax = chkCommissionIsTaxable.Checked
        mobjCulture.CommissionCalcsIncludeExpenses = chkIncludeExpenses.Checked
        mobjCulture.CommissionCalcsIncludeStandardFees = chkIncludeStandardFees.Checked
        mobjCulture.CommissionCalcsIncludeGST = chkCommissionIncludeGST.Checked
        mobjCulture.CommissionCalcsIncludeStateProvTax = chkCommissionIncludesProvStateTax.Checked
        ' These CDbl calls rely on the IsNumeric checks that Validation ran on the same three
        ' boxes.
        mobjCulture.CommissionTaxRateDefault = CDbl(txtCommissionTaxRate.Text)
        mobjCulture.CommissionGSTRate = CDbl(txtCommissionGSTRate.Text)
        mobjCulture.CommissionStateProvTaxRate = CDbl(txtCommissionProvStateTaxRate.Text)

        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONCALCSINCLUDETAXES_KEY, mobjCulture.CommissionCalcsIncludeTax.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONINCLUDESEXPENSES_KEY, mobjCulture.CommissionCalcsIncludeExpenses.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONINCLUDESSTDFEES_KEY, mobjCulture.CommissionCalcsIncludeStandardFees.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONCALCSINCLUDEGST_KEY, mobjCulture.CommissionCalcsIncludeGST.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONCALCSINCLUDESTATEPROVTAX_KEY, mobjCulture.CommissionCalcsIncludeStateProvTax.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONTAXRATEDEFAULT_KEY, mobjCulture.CommissionTaxRateDefault.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONGSTRATE_KEY, mobjCulture.CommissionGSTRate.ToString)
        mobjCulture.SaveSettingToDatabase(Culture.COMMISSIONSTATEPROVTAXRATE_KEY, mobjCulture.CommissionStateProvTaxRate.ToString)

        ' The rate control's choices are copied into Culture's CommissionDefaults before the same
        ' values are written to the table.
        With mobjCulture.CommissionDefaults
            .IsTiered = CommissionRatesCtl.optTieredRate.Checked
            .IsFixedRate = CommissionRatesCtl.optFixedRate.Checked
            .IsFlatFee = CommissionRatesCtl.optFlatRate.Checked
            .Tier1Ceiling = CDbl(CommissionRatesCtl.txtTier1Ceiling.Text)
            .Tier1Rate = CDbl(CommissionRatesCtl.txtTier1Rate.Text)
            .Tier2Rate = CDbl(CommissionRatesCtl.txtTier2Rate.Text)
            .FixedRate = CDbl(CommissionRatesCtl.txtFixedRate.Text)
            .FlatFee = CDbl(CommissionRatesCtl.txtFlatRateFee.Text)
            ' The currencies are stored as item indexes, as PopulateDefaults reads them.
            .CurrencyFlat = CommissionRatesCtl.cboFlatRateFee.SelectedIndex.ToString
            .CurrencyTiered = CommissionRatesCtl.cboCommissionCurrency.SelectedIndex.ToString
            ' OleDb binds ? parameters by position, not by name, so the array must list the values
            ' in the same order as the SET clause; reordering either one writes values into the
            ' wrong columns. With no WHERE clause, the statement sets every row of
            ' COMMISSION_CONFIG. The Using blocks dispose the command and close the connection
            ' even when ExecuteNonQuery throws.
            Using objConnection As New OleDb.OleDbConnection(mobjCulture.DatabaseConnString)
                Using objCommand As New OleDb.OleDbCommand("UPDATE COMMISSION_CONFIG SET IsTiered = ?, IsFixedRate = ?, IsFlatFee = ?, Tier1Ceiling = ?, Tier1Rate = ?, Tier2Rate = ?, FixedRate = ?, FlatFee = ?, CurrencyFlat = ?, CurrencyTiered = ?", objConnection)
                    For Each objValue As Object In New Object() {.IsTiered, .IsFixedRate, .IsFlatFee, .Tier1Ceiling, .Tier1Rate, .Tier2Rate, .FixedRate, .FlatFee, .CurrencyFlat, .CurrencyTiered}
                        objCommand.Parameters.AddWithValue("?", objValue)
                    Next
                    objConnection.Open()
                    objCommand.ExecuteNonQuery()
                End Using
            End Using
        End With
        ' Clears the control's own flag so that SaveSettings does not treat the rates as changed
        ' on a later OK.
        CommissionRatesCtl.IsDirty = False
    End Sub

    ''' <summary>
    ''' Writes the eight captions into Culture and the database.
    ''' </summary>
    Private Sub SaveCustomFieldsTab()
        mobjCulture.CustomFields.Text1 = txtText1.Text
        mobjCulture.CustomFields.Text2 = txtText2.Text
        mobjCulture.CustomFields.Text3 = txtText3.Text
        mobjCulture.CustomFields.Text4 = txtText4.Text
        mobjCulture.CustomFields.Text5 = txtText5.Text
        mobjCulture.CustomFields.Date1 = txtDate1.Text
        mobjCulture.CustomFields.Date2 = txtDate2.Text
        mobjCulture.CustomFields.Date3 = txtDate3.Text

        mobjCulture.SaveSettingToDatabase(Culture.TEXT1FIELD_KEY, txtText1.Text)
        mobjCulture.SaveSettingToDatabase(Culture.TEXT2FIELD_KEY, txtText2.Text)
        mobjCulture.SaveSettingToDatabase(Culture.TEXT3FIELD_KEY, txtText3.Text)
        mobjCulture.SaveSettingToDatabase(Culture.TEXT4FIELD_KEY, txtText4.Text)
        mobjCulture.SaveSettingToDatabase(Culture.TEXT5FIELD_KEY, txtText5.Text)
        mobjCulture.SaveSettingToDatabase(Culture.DATE1FIELD_KEY, txtDate1.Text)
        mobjCulture.SaveSettingToDatabase(Culture.DATE2FIELD_KEY, txtDate2.Text)
        mobjCulture.SaveSettingToDatabase(Culture.DATE3FIELD_KEY, txtDate3.Text)

        ' The custom fields tab shows these captions as its column headers.
        frmMain.RefreshTab("Custom")
    End Sub

    ''' <summary>
    ''' The choice lives in the user's settings, which Culture reads at start; a network file is
    ''' reached through the UDL file, which is rewritten when the file changes. The new database is
    ''' opened at the next start.
    ''' </summary>
    Private Sub SaveNetworkTab()
        ' Nothing is written when both the checked state and the path still match mblnIsNetworkDB
        ' and mstrOldNetworkDatabasePath, so an OK without a network change shows no restart
        ' message.
        If optUseNetworkDatabase.Checked = mblnIsNetworkDB AndAlso mstrNetworkDatabasePath = mstrOldNetworkDatabasePath Then Exit Sub
        ' The UDL file in the settings folder is rewritten only when a network file is chosen;
        ' turning the option off leaves the file unchanged.
        If optUseNetworkDatabase.Checked Then
            NetworkDatabase.UpdateUDLConnString(mstrNetworkDatabasePath, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & Culture.DORVATORSETTINGSFOLDERNAME & "\" & Culture.UDLFILE)
        End If
        mobjCulture.UseNetworkDB = optUseNetworkDatabase.Checked
        mobjCulture.NetworkDBPath = mstrNetworkDatabasePath
        ' Saving My.Settings stores the choice outside the database, where it can be read before
        ' any database is opened.
        My.Settings.UseNetworkDatabase = optUseNetworkDatabase.Checked
        My.Settings.NetworkDBPath = mstrNetworkDatabasePath
        My.Settings.Save()
        ' Shown for every change that got past the early exit, including switching back to the
        ' local database.
        MessageBox.Show("The database change takes effect the next time DorvaTor Accelerator starts.", "Database Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' When SaveSettings returns False the dialog stays open, so the user can correct the field
    ''' that Validation pointed at.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If SaveSettings() Then
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Closes without saving anything to Culture or the database.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' A change made after the form has loaded marks its tab for saving.
    ''' </summary>
    Private Sub GeneralTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged, txtAddress.TextChanged, txtCity.TextChanged, txtPostCode.TextChanged, txtEmail.TextChanged, txtTelephone.TextChanged, txtFax.TextChanged, txtCellular.TextChanged, cboCountryUser.SelectedItemChanged, cboProvStateUser.SelectedItemChanged, optSuppressSaveYes.CheckedChanged, optSuppressSaveNo.CheckedChanged, optSuppressWelcomeYes.CheckedChanged, optSuppressWelcomeNo.CheckedChanged
        ' Option pairs raise CheckedChanged for both buttons when the choice flips, which only
        ' sets the same flag twice.
        If mblnFormDoneLoading Then mblnGeneralSettingsTabIsDirty = True
    End Sub

    Private Sub ScheduleTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtmStartTime.ValueChanged, dtmEndTime.ValueChanged, optDay.CheckedChanged, optWeek.CheckedChanged, optWorkWeek.CheckedChanged, optMonth.CheckedChanged
        ' The picker and option assignments in InitScheduleTab happen before loading finishes, so
        ' they do not count as edits.
        If mblnFormDoneLoading Then mblnScheduleTabIsDirty = True
    End Sub

    Private Sub LocalSettingsTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultCity.TextChanged, cboCountry.SelectedItemChanged, cboProvState.SelectedItemChanged, optPostCodeUSA.CheckedChanged, optPostCodeCanada.CheckedChanged, optPostCodeOther.CheckedChanged, txtCustomPostCodeMask.TextChanged, optTelephoneStyleNorthAm.CheckedChanged, optTelephoneStyleOther.CheckedChanged, txtCustomTelMask.TextChanged
        ' The custom mask boxes follow their Other options on every event, including the ones
        ' raised while loading.
        txtCustomPostCodeMask.Enabled = optPostCodeOther.Checked
        txtCustomTelMask.Enabled = optTelephoneStyleOther.Checked
        If mblnFormDoneLoading Then mblnLocalSettingsTabIsDirty = True
    End Sub

    Private Sub EmailTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optOutlook.CheckedChanged, optSMTP.CheckedChanged, txtSMTPOutServer.TextChanged, txtSMTPPort.TextChanged, txtSendAddress.TextChanged, txtSendName.TextChanged, txtSubject.TextChanged
        ' txtSMTPPort text changes also mark this tab, which makes SaveEmailTab convert the port
        ' again.
        If mblnFormDoneLoading Then mblnEmailTabIsDirty = True
    End Sub

    Private Sub CommissionTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCommissionIsTaxable.CheckedChanged, chkIncludeExpenses.CheckedChanged, chkIncludeStandardFees.CheckedChanged, chkCommissionIncludeGST.CheckedChanged, chkCommissionIncludesProvStateTax.CheckedChanged, txtCommissionTaxRate.TextChanged, txtCommissionGSTRate.TextChanged, txtCommissionProvStateTaxRate.TextChanged
        ' The rate boxes follow their include boxes; the labels keep the state that
        ' InitCommissionTab gave them.
        txtCommissionTaxRate.Enabled = chkCommissionIsTaxable.Checked
        txtCommissionGSTRate.Enabled = chkCommissionIncludeGST.Checked
        txtCommissionProvStateTaxRate.Enabled = chkCommissionIncludesProvStateTax.Checked
        If mblnFormDoneLoading Then mblnCommissionTabIsDirty = True
    End Sub

    Private Sub ClientDefaultsTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged, cboPayFreq.SelectedIndexChanged, cboPropertyType.SelectedIndexChanged, cboHomeStyle.SelectedIndexChanged, cboHeatType.SelectedIndexChanged, cboACType.SelectedIndexChanged, cboBasementType.SelectedIndexChanged, cboParking.SelectedIndexChanged, cboLegalRelationship.SelectedIndexChanged, cboGeneralCondition.SelectedIndexChanged
        ' These are standard SelectedIndexChanged events, so the selections applied by
        ' InitClientDefaultsTab fire them before loading finishes.
        If mblnFormDoneLoading Then mblnClientsPropertyDefaultsIsDirty = True
    End Sub

    Private Sub CustomFieldsTab_Changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtText1.TextChanged, txtText2.TextChanged, txtText3.TextChanged, txtText4.TextChanged, txtText5.TextChanged, txtDate1.TextChanged, txtDate2.TextChanged, txtDate3.TextChanged
        ' Any caption edit marks the tab, so all eight captions are saved together.
        If mblnFormDoneLoading Then mblnCustomFieldsTabIsDirty = True
    End Sub

    ''' <summary>
    ''' The network database buttons are open while the network database is chosen.
    ''' </summary>
    Private Sub optUseNetworkDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseNetworkDatabase.CheckedChanged
        ' The buttons follow the option every time it changes, including when
        ' btnSelectExistingNetworkDBFile_Click checks it.
        btnNewNetworkDBFile.Enabled = optUseNetworkDatabase.Checked
        btnSelectExistingNetworkDBFile.Enabled = optUseNetworkDatabase.Checked
    End Sub

    ''' <summary>
    ''' A country chosen after loading lists its own provinces or states, as the Init methods do.
    ''' </summary>
    Private Sub cboCountry_SelectedItemChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboCountryUser.SelectedItemChanged, cboCountry.SelectedItemChanged
        ' During loading, the Init methods refill the province lists themselves.
        If Not mblnFormDoneLoading Then Exit Sub
        If sender Is cboCountryUser Then
            ' The selected country's ID goes to frmClientsV2.ListProvinces together with the
            ' province combo and the ID list that it refills.
            frmClientsV2.ListProvinces(mobjUserCountryIDs(cboCountryUser.SelectedIndex).ToString, cboProvStateUser, mobjUserProvinceIDs)
        Else
            frmClientsV2.ListProvinces(mobjCountryIDs(cboCountry.SelectedIndex).ToString, cboProvState, mobjProvinceIDs)
        End If
    End Sub

    ''' <summary>
    ''' Each slot holds one image: Add is open only while the slot is empty. SaveLogosAndPhotos
    ''' writes the slots on OK.
    ''' </summary>
    Private Sub btnAddImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAgentPhoto.Click, btnAddLogo.Click
        ' A cancelled file dialog changes nothing.
        If openImageFile.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        If sender Is btnAddAgentPhoto Then
            imgAgentPhoto.AddImage(openImageFile.FileName)
            btnAddAgentPhoto.Enabled = False
        Else
            imgCompanyLogo.AddImage(openImageFile.FileName)
            btnAddLogo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected image and reopens Add only once the slot is empty; the stored file is
    ''' removed later by SaveLogosAndPhotos on OK.
    ''' </summary>
    Private Sub btnDeleteImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAgentPhoto.Click, btnDeleteLogo.Click
        If sender Is btnDeleteAgentPhoto Then
            imgAgentPhoto.DeleteImage(imgAgentPhoto.SelectedImage)
            btnAddAgentPhoto.Enabled = (imgAgentPhoto.Images.Count = 0)
        Else
            imgCompanyLogo.DeleteImage(imgCompanyLogo.SelectedImage)
            btnAddLogo.Enabled = (imgCompanyLogo.Images.Count = 0)
        End If
    End Sub

    ''' <summary>
    ''' Opens a modal viewer on the slot's selected image.
    ''' </summary>
    Private Sub btnZoomImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomAgentPhoto.Click, btnZoomLogo.Click
        Dim frm As frmImageViewer
        If sender Is btnZoomAgentPhoto Then
            frm = New frmImageViewer(imgAgentPhoto.SelectedImage)
        Else
            frm = New frmImageViewer(imgCompanyLogo.SelectedImage)
        End If
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Points the Network tab at an existing shared database file, or at a new one that the network
    ''' database wizard has made (a copy of the current data or a blank database); SaveNetworkTab
    ''' writes it.
    ''' </summary>
    Private Sub btnSelectExistingNetworkDBFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExistingNetworkDBFile.Click, btnNewNetworkDBFile.Click
        ' The New button builds a NetworkDatabase helper and runs the wizard. A cancelled wizard,
        ' or a copy or creation that returns False, leaves the path and the option untouched.
        If sender Is btnNewNetworkDBFile Then
            mobjNetworkMgr = New NetworkDatabase(mobjCulture)
            If New frmWizard(mobjCulture, mobjNetworkMgr).ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            ' The wizard's copy type chooses between copying the local data to the chosen file and
            ' creating an empty database there.
            If mobjNetworkMgr.NetworkDBCopyType = NetworkDatabase.DATABASECOPYTYPE.TYPE_COPY_EXISTING_DATA Then
                mblnIsNewNetworkDBFile = mobjNetworkMgr.CopyLocalDatabaseToNetworkLocation(mobjNetworkMgr.NetworkDatabaseFile)
            Else
                mblnIsNewNetworkDBFile = mobjNetworkMgr.CreateBlankNetworkDatabase(mobjNetworkMgr.NetworkDatabaseFile)
            End If
            If Not mblnIsNewNetworkDBFile Then Exit Sub
            mstrNetworkDatabasePath = mobjNetworkMgr.NetworkDatabaseFile
        ElseIf dlgOpenNetworkedDBFile.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            mstrNetworkDatabasePath = dlgOpenNetworkedDBFile.FileName
        Else
            Exit Sub
        End If
        ' The label and its tooltip both show the full path, so a long path that the label cuts
        ' off can still be read.
        lblNetworkDBPath.Text = mstrNetworkDatabasePath
        ToolTip1.SetToolTip(lblNetworkDBPath, mstrNetworkDatabasePath)
        lblNetworkDBPath.Visible = True
        ' Checking the option enables the network buttons through
        ' optUseNetworkDatabase_CheckedChanged, and Validation will now find a path present.
        optUseNetworkDatabase.Checked = True
    End Sub

#End Region

End Class
