' Edits one client record in a dialog: the buyer profile, the purchase commission settings, and
' links out to related tabs. ReSave writes the client row first, then the buyer row, and then any
' custom commission rows, stopping at the first failure. Each step builds SQL text with quotes
' doubled and numbers made culture-neutral. The purchase commission panel is either loaded from
' the database or taken from the culture defaults, and it is recalculated live as its inputs
' change. Change handlers set the dirty flag only after loading has finished. The OK handler
' saves, re-runs RealRemind for any reminder flag that changed, and refreshes the main window's
' tabs.
Imports DorvaTor.Enumerations
Imports System.ComponentModel
Imports System.Data.OleDb
Imports DorvaTor.General
Imports Microsoft.Office.Interop
Imports Janus.Windows.EditControls
Imports DorvaTor.Structures

Partial Public Class frmClientsV2
    Inherits dlgBaseDialog

#Region "Private Methods"

    ''' <summary>
    ''' Updates an existing client in three stages: the client row, the CUSTOMER_BUYER row for the
    ''' same ID, then commission rows when custom commission is on. A failing stage returns False,
    ''' and later stages are not attempted.
    ''' </summary>
    Private Function ReSave() As Boolean
        Dim returnID As String = ""
        If txtLastName.Text.Length = 0 Then
            MessageBox.Show("A Last Name is required for a Client record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            ' Exit Function in a Boolean function returns False, so a missing last name stops the
            ' save with no update issued.
            Exit Function
        ElseIf txtFirstName.Text.Length = 0 Then
            MessageBox.Show("A First Name is required for a Client record", "Required Field", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function

        Else

            ' Numeric boxes are checked before any SQL is built, so SqlNumber below only meets
            ' text that passed this check or is empty.
            If ValidateNumericFields() = False Then Return False

            ' No province selected (-1) writes an empty ProvStateID rather than indexing the ID
            ' list with -1.
            If cboProvState.SelectedIndex = -1 Then
                returnID = ""
            Else
                ' mobjProvinceIDs is parallel to the combo items, so the selected index picks the
                ' stored ID, not the displayed name.
                returnID = mobjProvinceIDs.Item(cboProvState.SelectedIndex).ToString()
            End If

            Dim objClient As New Client(frmMain.objCulture)
            ' The update text starts at SET and ends with a WHERE on the record ID. Text values
            ' sit in double quotes with embedded quotes doubled, so O"Brien becomes O""Brien.
            ' Booleans concatenate as True/False. Dates go through CDATE on the short-date string.
            ' LastUpdatedUser is written as the literal shown.
            Dim sql As String = "SET FirstName = """ & Replace(txtFirstName.Text, """", """""") _
                 & """, LastName = """ & Replace(txtLastName.Text, """", """""") _
                 & """, TypeID = """ & mobjClientTypes.Item(cboType.SelectedIndex).ToString _
                 & """, Address1 = """ & Replace(txtAddress1.Text, """", """""") _
                 & """, Address2 = """ & Replace(txtAddress2.Text, """", """""") _
                 & """, City = """ & Replace(txtCity.Text, """", """""") _
                 & """, CountryID = """ & mobjCountryIDs.Item(cboCountry.SelectedIndex).ToString _
                 & """, ProvStateID = """ & returnID _
                 & """, PostCode = """ & Replace(txtPostCode.Text, """", """""") _
                 & """, Telephone = """ & Replace(txtTelephone.Text, """", """""") _
                 & """, DateOfBirth = CDATE(""" & cboDateOfBirth.Value.ToShortDateString _
                 & """), EmailAddress = """ & Replace(txtEmailAddress.Text, """", """""") _
                 & """, ClientNum = """ & Replace(txtClientNum.Text, """", """""") _
                 & """, PayFrequencyID = """ & mobjPayFreqs.Item(cboPayFreq.SelectedIndex).ToString _
                 & """, Salary = " & SqlNumber(txtSalary.Text) _
                 & ", Cellular = """ & Replace(txtCell.Text, """", """""") _
                 & """, LastUpdatedDate = CDATE(""" & Now().ToString _
                 & """), LastUpdatedUser = ""USERNAME"", PostCodeMask = """ & txtPostCode.Mask _
                 & """, TelephoneMask = """ & txtTelephone.Mask _
                 & """, CellularMask = """ & txtCell.Mask _
                 & """, UseCustomCommissionPurchase = " & chkOverridePurchase.Checked _
                 & ", HotProspect = " & chkHotProspect.Checked _
                 & ", ActiveFlag = " & chkActiveStatus.Checked _
                 & ", FaxNumber = """ & Replace(txtFax.Text, """", """""") _
                 & """, FaxMask = """ & txtFax.Mask _
                 & """, EmployerCompany = """ & Replace(txtEmployerOrCompany.Text, """", """""") _
                 & """, SharingStatus = " & CStr(CInt(mSharingStatus)) _
                 & " WHERE ID = """ & mobjObjectID & """"

            ' The buyer update is only attempted once the client row has saved.
            If objClient.ReSave(sql) = False Then
                Return False
            Else
                objClient = Nothing
            End If

            ' The buyer row is keyed by CustomerID rather than ID. It reuses the same quoting and
            ' SqlNumber rules as the client update.
            sql = "SET CUSTOMER_BUYER.PrimaryCity = """ & Replace(txtPrimaryCity.Text, """", """""") _
                & """, CUSTOMER_BUYER.PrimaryProvStateID = """ & mobjProvincePrimaryIDs.Item(cboProvStatePrimary.SelectedIndex).ToString _
                & """, CUSTOMER_BUYER.SecondaryCity = """ & Replace(txtSecondaryCity.Text, """", """""") _
                & """, CUSTOMER_BUYER.SecondaryProvStateID = """ & mobjProvinceSecondaryIDs.Item(cboProvStateSecondary.SelectedIndex).ToString _
                & """, CUSTOMER_BUYER.Neighbourhood = """ & Replace(txtNeighbourhoodBuyer.Text, """", """""") _
                & """, CUSTOMER_BUYER.MLSAreas = """ & Replace(txtMLSAreas.Text, """", """""") _
                & """, CUSTOMER_BUYER.SchoolDistrict = """ & Replace(txtSchoolDistrict.Text, """", """""") _
                & """, CUSTOMER_BUYER.MinPrice = " & SqlNumber(txtMinPrice.Text) _
                & ", CUSTOMER_BUYER.MaxPrice = " & SqlNumber(txtMaxPrice.Text) _
                & ", CUSTOMER_BUYER.PropertyTypeID = """ & mobjPropertyTypeBuyerIDs.Item(cboPropTypeBuyer.SelectedIndex).ToString _
                & """, CUSTOMER_BUYER.LotSize = """ & Replace(txtLotSizeBuyer.Text, """", """""") _
                & """, CUSTOMER_BUYER.BuyerNotes = """ & Replace(txtBuyerNotes.Text, """", """""") _
                & """, CUSTOMER_BUYER.SquareFeet = " & SqlNumber(txtSquareFootageBuyer.Text) _
                & ", CUSTOMER_BUYER.MinBedrooms = " & SqlNumber(txtNumBedroomsBuyer.Text) _
                & ", CUSTOMER_BUYER.MinFullBathrooms = " & SqlNumber(txtNumFullBathBuyer.Text) _
                & ", CUSTOMER_BUYER.MinHalfBathrooms = " & SqlNumber(txtNumHalfBathBuyer.Text) _
                & ", CUSTOMER_BUYER.ParkingTypeID = """ & mobjParkingTypeBuyerIDs.Item(cboParkingBuyer.SelectedIndex).ToString _
                & """, CUSTOMER_BUYER.RentOrOwn = """ & cboRentOrOwnBuyer.SelectedItem _
                & """, CUSTOMER_BUYER.PlanningToBuy = """ & cboPlanningToBuy.SelectedItem _
                & """, CUSTOMER_BUYER.PurchaseDate = CDATE(""" & cboPurchaseDate.Value.ToShortDateString _
                & """), CUSTOMER_BUYER.PurchasePrice = " & SqlNumber(txtPurchasePrice.Text) _
                & ", CUSTOMER_BUYER.PreQualified = " & (cboPrequalified.SelectedItem.ToString.ToUpper = "YES") _
                & ", CUSTOMER_BUYER.LoanOfficerName = """ & Replace(txtLoanOfficer.Text, """", """""") _
                & """, CUSTOMER_BUYER.CompanyName = """ & Replace(txtLoanCompanyName.Text, """", """""") _
                & """, CUSTOMER_BUYER.CompanyAddress = """ & Replace(txtLoanCompanyAddress.Text, """", """""") _
                & """, CUSTOMER_BUYER.BusinessTelephone = """ & Replace(txtLoanCompanyTelephone.Text, """", """""") _
                & """, CUSTOMER_BUYER.BusinessFax = """ & Replace(txtLoanCompanyFax.Text, """", """""") _
                & """, CUSTOMER_BUYER.EmailAddress = """ & Replace(txtLoanCompanyEmail.Text, """", """""") _
                & """, CUSTOMER_BUYER.HomeStyleID = """ & mobjHomeStyleTypeBuyerIDs.Item(cboHomeStyleBuyer.SelectedIndex).ToString _
                & """, CUSTOMER_BUYER.HomePurchaseNotes = """ & Replace(txtHomePurchaseNotes.Text, """", """""") _
                & """, CUSTOMER_BUYER.IsPurchased = " & chkIsPurchased.Checked _
                & ", CUSTOMER_BUYER.RealRemindPurchaseDate = " & chkRealRemindPurchaseDate.Checked _
                & ", CUSTOMER_BUYER.OverrideStandardFees = " & optOverrideStdFees.Checked _
                & " " _
                & "WHERE CustomerID = """ & mobjObjectID & """"

            ' A separate object performs the buyer update. Its failure returns False even though
            ' the client row has already been written.
            Dim objBuyer As New Client_BuyerInfo(frmMain.objCulture)
            If objBuyer.ReSave(sql) = False Then
                Return False
            Else
                objBuyer = Nothing
            End If

            'Client Commission
            If mblnUseCustomCommission Then
                ' The commission rows are replaced rather than updated: delete first, then insert
                ' fresh values from the commission control.
                If Not Me.ReSaveClientCommission(ClientCommissionBasedOnType.CommissionOnSale, mobjObjectID) Then
                    Return False
                End If
            End If

            If mblnUseCustomCommissionPurchase Then
                If Not Me.ReSaveClientCommission(ClientCommissionBasedOnType.CommissionOnPurchase, mobjObjectID) Then
                    Return False
                End If
            End If

            Return True
        End If
    End Function

    ''' <summary>
    ''' Deletes all commission rows of the chosen kind for the client, then saves new ones. If
    ''' Delete reports failure, nothing is saved and the function falls through to its default
    ''' False.
    ''' </summary>
    Private Function ReSaveClientCommission(ByVal argCommissionOn As Enumerations.ClientCommissionBasedOnType, ByVal ClientID As String) As Boolean

        Select Case argCommissionOn
            Case ClientCommissionBasedOnType.CommissionOnSale
                Dim objClientComm As New Client_Commission(frmMain.objCulture)
                If objClientComm.Delete(frmMain.objCulture.DatabaseConnString, ClientID) Then
                    Return SaveClientCommission(argCommissionOn, ClientID)
                End If
            Case ClientCommissionBasedOnType.CommissionOnPurchase
                Dim objClientComm As New Client_CommissionPurchase(frmMain.objCulture)
                If objClientComm.Delete(frmMain.objCulture.DatabaseConnString, ClientID) Then
                    Return SaveClientCommission(argCommissionOn, ClientID)
                End If
        End Select

    End Function
    ''' <summary>
    ''' Inserts one purchase commission row built from the ClientCommissionCtlPurchase control. The
    ''' argument list is the client ID, three option-button states, then the rate and fee texts,
    ''' each quoted with embedded quotes doubled.
    ''' </summary>
    Private Function SaveClientCommission(ByVal argCommissionOn As Enumerations.ClientCommissionBasedOnType, ByVal ClientID As String) As Boolean

        ' Declared As Object, so the Save call below is late-bound.
        Dim objClientComCtl As Object = Nothing

        Select Case argCommissionOn
            Case ClientCommissionBasedOnType.CommissionOnPurchase
                'purchase part of save
                objClientComCtl = New Client_CommissionPurchase(frmMain.objCulture)
                If objClientComCtl IsNot Nothing Then
                    Return objClientComCtl.Save("""" & ClientID & """," _
                       & Me.ClientCommissionCtlPurchase.optTieredRate.Checked & "," _
                       & Me.ClientCommissionCtlPurchase.optFixedRate.Checked & "," _
                       & Me.ClientCommissionCtlPurchase.optFlatRate.Checked & "," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.txtTier1Ceiling.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.txtTier1Rate.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.txtTier2Rate.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.txtFixedRate.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.txtFlatRateFee.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.cboFlatRateFee.Text, """", """""") & """," _
                       & """" & Replace(Me.ClientCommissionCtlPurchase.cboCommissionCurrency.Text, """", """""") & """")
                End If
        End Select
    End Function

    ''' <summary>
    ''' Turns user-typed numeric text into a SQL number literal in invariant culture. For example,
    ''' "1,234.5" under an English culture passes IsNumeric, CDbl gives 1234.5, and "1234.5" is
    ''' returned. Non-numeric or empty text returns an empty string.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        If IsNumeric(value) Then
            Return CDbl(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
        End If
        Return String.Empty
    End Function

#End Region

#Region "Event Handlers"

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Save decides whether anything after it runs. The dirty flag is cleared and the purchase
        ' reminder state is copied from its checkbox only on success.
        If Me.Save Then
            mblnDirty = False
            mblnRealRemind_PurchaseDateEnabled = chkRealRemindPurchaseDate.Checked

            ' Each TMP field holds the reminder state to compare against. RealRemind is re-run
            ' only for a flag that differs, with that flag alone in its position and False in the
            ' other three.
            If mblnTMPRealRemind_ListingDateEnabled <> mblnRealRemind_ListingDateEnabled Then
                RealRemind.RunRealRemind(Me.mobjObjectID, frmMain.objCulture.DatabaseConnString, mblnRealRemind_ListingDateEnabled, False, False, False)
            End If

            If mblnTMPRealRemind_SaleDateEnabled <> mblnRealRemind_SaleDateEnabled Then
                RealRemind.RunRealRemind(Me.mobjObjectID, frmMain.objCulture.DatabaseConnString, False, False, mblnRealRemind_SaleDateEnabled, False)
            End If

            If mblnTMPRealRemind_PossessionDateEnabled <> mblnRealRemind_PossessionDateEnabled Then
                RealRemind.RunRealRemind(Me.mobjObjectID, frmMain.objCulture.DatabaseConnString, False, mblnRealRemind_PossessionDateEnabled, False, False)
            End If

            If mblnTMPRealRemind_PurchaseDateEnabled <> mblnRealRemind_PurchaseDateEnabled Then
                RealRemind.RunRealRemind(Me.mobjObjectID, frmMain.objCulture.DatabaseConnString, False, False, False, mblnRealRemind_PurchaseDateEnabled)
            End If

            ' These tabs are refreshed after every successful save. The commission groups below
            ' are refreshed only when a commission-affecting change was flagged during editing.
            frmMain.RefreshTab("Hot Prospects List")
            frmMain.RefreshTab("Listed")
            frmMain.RefreshTab("Sold")
            frmMain.RefreshTab("Purchased")
            frmMain.RefreshTab("Custom")

            If mblnCommissionResultsChanged Then
                frmMain.RefreshTab("Commission")
                frmMain.RefreshTab("Commission This Month")
                frmMain.RefreshTab("Commission YTD")
            End If
            If mblnListingCommissionValueResultsChanged Then
                frmMain.RefreshTab("Commission Value")
                frmMain.RefreshTab("Commission Value This Month")
                frmMain.RefreshTab("Commission Value YTD")
            End If

            ' DialogResult is set before Close so the caller sees OK.
            DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Replaces a non-numeric or empty purchase price with "0" on leaving the box, so the
    ''' commission recalculation that follows always sees a number.
    ''' </summary>
    Private Sub txtPurchasePrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPurchasePrice.Leave

        'validate entry as numeric
        If Not IsNumeric(txtPurchasePrice.Text) Or txtPurchasePrice.Text = "" Then
            txtPurchasePrice.Text = "0"
        End If

        RefreshCommissionPurchaseCalculations()

    End Sub

    ''' <summary>
    ''' Shared Validating handler for the numeric boxes. Each box's Tag serves as its label in the
    ''' message, or as the opt-out marker "[IgnoreValidation]".
    ''' </summary>
    Private Sub NumericFieldRequired_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSalary.Validating, txtMinPrice.Validating, txtMaxPrice.Validating, txtNumBedroomsBuyer.Validating, txtNumHalfBathBuyer.Validating, txtNumFullBathBuyer.Validating, txtSquareFootageBuyer.Validating, txtPurchasePrice.Validating
        If sender.tag = "[IgnoreValidation]" Then Exit Sub
        Dim sMessage As String = ""

        ' Empty text passes. Non-numeric text cancels the focus change, so the user cannot leave
        ' the box. With Tag "Salary" the message reads "The Salary field requires a numerical
        ' entry."
        If Not IsNumeric(sender.Text) And sender.Text <> "" Then
            sMessage = "The " & sender.Tag & " field requires a numerical entry."
            e.Cancel = True
        End If

        ' An empty message clears both the hint label and the error icon, so a corrected entry
        ' removes a previous error.
        lblHintOrError.Text = sMessage

        Me.ErrorProvider1.SetIconPadding(CType(sender, Control), 5)
        Me.ErrorProvider1.SetIconAlignment(CType(sender, Control), System.Windows.Forms.ErrorIconAlignment.MiddleRight)
        Me.ErrorProvider1.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.AlwaysBlink
        Me.ErrorProvider1.SetError(CType(sender, Control), sMessage)

    End Sub

    ''' <summary>
    ''' Closes without saving. The dirty flag and DialogResult are left as they are.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The mblnDoneLoading guard keeps values filled in while the form loads from marking the
    ''' record dirty.
    ''' </summary>
    Private Sub ComboBoxes_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDateOfBirth.ValueChanged, cboType.TextChanged, cboPayFreq.TextChanged, cboCountry.TextChanged, cboProvState.TextChanged, cboPurchaseDate.ValueChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    Private Sub TextFieldsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmployerOrCompany.TextChanged, txtSalary.TextChanged, txtCell.TextChanged, txtTelephone.TextChanged, txtClientNum.TextChanged, txtEmailAddress.TextChanged, txtLastName.TextChanged, txtAddress1.TextChanged, txtPostCode.TextChanged, txtAddress2.TextChanged, txtFirstName.TextChanged, txtCity.TextChanged, txtBuyerNotes.TextChanged, txtMinPrice.TextChanged, txtSchoolDistrict.TextChanged, txtMaxPrice.TextChanged, txtNumBedroomsBuyer.TextChanged, txtNumHalfBathBuyer.TextChanged, txtNumFullBathBuyer.TextChanged, txtNeighbourhoodBuyer.TextChanged, txtMLSAreas.TextChanged, txtLotSizeBuyer.TextChanged, txtSecondaryCity.TextChanged, txtPrimaryCity.TextChanged, txtSquareFootageBuyer.TextChanged, txtLoanCompanyName.TextChanged, txtHomePurchaseNotes.TextChanged, txtLoanCompanyFax.TextChanged, txtPurchasePrice.TextChanged, txtLoanOfficer.TextChanged, txtLoanCompanyTelephone.TextChanged, txtLoanCompanyAddress.TextChanged, txtLoanCompanyEmail.TextChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    ''' <summary>
    ''' chkIsPurchased is also handled by chkIsPurchased_CheckedChanged below, so one click runs
    ''' both handlers.
    ''' </summary>
    Private Sub CheckboxStatus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkActiveStatus.CheckedChanged, chkHotProspect.CheckedChanged, chkRealRemindPurchaseDate.CheckedChanged, chkIsPurchased.CheckedChanged
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    ''' <summary>
    ''' Purchase date, price and the purchase reminder only apply to a purchased client. They are
    ''' enabled together, and the price box is greyed when disabled.
    ''' </summary>
    Private Sub chkIsPurchased_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIsPurchased.CheckedChanged
        Me.cboPurchaseDate.Enabled = Me.chkIsPurchased.Checked
        txtPurchasePrice.Enabled = Me.chkIsPurchased.Checked
        chkRealRemindPurchaseDate.Enabled = Me.chkIsPurchased.Checked

        If Me.chkIsPurchased.Checked Then
            txtPurchasePrice.BackColor = Color.White
        Else
            txtPurchasePrice.BackColor = Color.WhiteSmoke
            ' The suppress flag is raised only around this programmatic uncheck and lowered right
            ' after, so it covers only that one change.
            mSuppressMasterTasksWarning = True
            chkRealRemindPurchaseDate.Checked = False
            mSuppressMasterTasksWarning = False
        End If

        ' Marks commission results as changed so the OK handler refreshes the Commission tabs. It
        ' is guarded so the initial load does not set it.
        If mblnDoneLoading Then
            mblnCommissionResultsChanged = True
        End If

    End Sub

    ''' <summary>
    ''' The control's enabled state and mblnUseCustomCommissionPurchase always follow the checkbox.
    ''' The panel is reloaded only once mblnCommissionReadyToCalculate allows it.
    ''' </summary>
    Private Sub chkOverridePurchase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverridePurchase.CheckedChanged
        Me.ClientCommissionCtlPurchase.Enabled = Me.chkOverridePurchase.Checked
        mblnUseCustomCommissionPurchase = Me.chkOverridePurchase.Checked

        If mblnCommissionReadyToCalculate Then
            LoadClientCommissionTablePurchase(Me.mobjObjectID)
        End If
    End Sub

    ''' <summary>
    ''' Fills the purchase commission panel and recalculates it, from the client's own rows when
    ''' custom commission is on, otherwise from the culture defaults.
    ''' </summary>
    Private Sub LoadClientCommissionTablePurchase(ByVal argObjectId As String)

        Dim sharedDr As System.Data.IDataReader
        If Me.mblnUseCustomCommissionPurchase Then
            Dim objClientPurchaseCom As New Client_CommissionPurchase(frmMain.objCulture)
            ' For a shared client, the shared copy is read only when mSharedRecordIsNewer says it
            ' is newer. Every other case reads the local child rows by CLIENTID.
            If Me.mSharingStatus = ClientSharingStatus.SharedByMe Or Me.mSharingStatus = ClientSharingStatus.SharedToMe Then
                If Me.mSharedRecordIsNewer Then
                    sharedDr = objClientPurchaseCom.GetSharedRecord(argObjectId)
                Else
                    sharedDr = objClientPurchaseCom.GetChildRecord("CLIENTID", argObjectId)
                End If
            Else
                sharedDr = objClientPurchaseCom.GetChildRecord("CLIENTID", argObjectId)
            End If

            ' A Nothing reader leaves the panel unpopulated and skips the calculation.
            If Not IsNothing(sharedDr) Then
                ' Each row overwrites the same object's properties, so if several rows come back
                ' the last one read is what the panel shows.
                Do While sharedDr.Read
                    objClientPurchaseCom.CurrencyTiered = DataAccess.DBNz(sharedDr("CurrencyTiered"))
                    objClientPurchaseCom.CurrencyFlat = DataAccess.DBNz(sharedDr("CurrencyFlat"))
                    objClientPurchaseCom.FixedRate = CDbl(sharedDr("FixedRate"))
                    objClientPurchaseCom.FlatFee = CDbl(sharedDr("FlatFee"))
                    objClientPurchaseCom.IsFixedRate = CBool(sharedDr("IsFixedRate"))
                    objClientPurchaseCom.IsFlatFee = CBool(sharedDr("IsFlatFee"))
                    objClientPurchaseCom.IsTiered = CBool(sharedDr("IsTiered"))
                    ' A failure reading ID is swallowed, and the object keeps whatever ObjectID it
                    ' had.
                    Try
                        objClientPurchaseCom.ObjectID = DataAccess.DBNz(sharedDr("ID"))
                    Catch ex As Exception
                    End Try
                    objClientPurchaseCom.Tier1Ceiling = CDbl(sharedDr("Tier1Ceiling"))
                    objClientPurchaseCom.Tier1Rate = CDbl(sharedDr("Tier1Rate"))
                    objClientPurchaseCom.Tier2Rate = CDbl(sharedDr("Tier2Rate"))

                Loop
                ' The reader is closed before the UI is populated, so the connection is not held
                ' while the controls update.
                sharedDr.Close()
                sharedDr = Nothing

                'Common Code
                Me.PopulateCommissionUI(Me.ClientCommissionCtlPurchase, objClientPurchaseCom)
                Me.CalculateCommission(objClientPurchaseCom, CommissionOnWhat.Purchase)

            End If
        Else
            ' The same populate-and-calculate pair runs on the shared defaults object instead of a
            ' per-client one.
            Me.PopulateCommissionUI(Me.ClientCommissionCtlPurchase, frmMain.objCulture.CommissionDefaults)
            Me.CalculateCommission(frmMain.objCulture.CommissionDefaults, CommissionOnWhat.Purchase)

        End If

    End Sub

    ''' <summary>
    ''' Recalculates purchase commission from the current screen values without saving anything. It
    ''' does nothing unless the control's numeric fields validate, which keeps the CDbl conversions
    ''' below from failing.
    ''' </summary>
    Private Sub RefreshCommissionPurchaseCalculations()

        If Me.ClientCommissionCtlPurchase.ValidateNumericFields Then
            If Me.mblnUseCustomCommissionPurchase Then
                ' A transient object is filled straight from the control's text boxes and options,
                ' and is used only for the calculation.
                Dim objClientComm As New Client_CommissionPurchase(frmMain.objCulture)
                objClientComm.CurrencyFlat = Me.ClientCommissionCtlPurchase.cboFlatRateFee.Text
                objClientComm.CurrencyTiered = Me.ClientCommissionCtlPurchase.cboCommissionCurrency.Text
                objClientComm.FixedRate = CDbl(Me.ClientCommissionCtlPurchase.txtFixedRate.Text)
                objClientComm.FlatFee = CDbl(Me.ClientCommissionCtlPurchase.txtFlatRateFee.Text)
                objClientComm.IsFixedRate = Me.ClientCommissionCtlPurchase.optFixedRate.Checked
                objClientComm.IsFlatFee = Me.ClientCommissionCtlPurchase.optFlatRate.Checked
                objClientComm.IsTiered = Me.ClientCommissionCtlPurchase.optTieredRate.Checked
                objClientComm.Tier1Ceiling = CDbl(Me.ClientCommissionCtlPurchase.txtTier1Ceiling.Text)
                objClientComm.Tier1Rate = CDbl(Me.ClientCommissionCtlPurchase.txtTier1Rate.Text)
                objClientComm.Tier2Rate = CDbl(Me.ClientCommissionCtlPurchase.txtTier2Rate.Text)

                Me.CalculateCommission(objClientComm, CommissionOnWhat.Purchase)

            Else
                Me.CalculateCommission(frmMain.objCulture.CommissionDefaults, CommissionOnWhat.Purchase)

            End If

            ' Set whenever a recalculation ran, so a save refreshes the Commission tabs.
            mblnCommissionResultsChanged = True

        End If

    End Sub
    ''' <summary>
    ''' Raised by the commission control when any of its parameters change, keeping the calculation
    ''' in step with the inputs.
    ''' </summary>
    Private Sub ClientCommissionCtlPurchase_CommissionParametersChangedEvent() Handles ClientCommissionCtlPurchase.CommissionParametersChangedEvent
        Me.RefreshCommissionPurchaseCalculations()
    End Sub

    ''' <summary>
    ''' The "More..." menu shows one of the main window's tabs for this client and closes this screen.
    ''' </summary>
    Private Sub ShowClientTab(ByVal argTab As tabTabBase, ByVal argColor As Color)
        frmMain.ShowTab(argTab, argColor, False)
        Me.Close()
    End Sub

    Private Sub TasksForThisClientsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TasksForThisClientsToolStripMenuItem.Click
        ' Each menu item opens a tab filtered to this client's ObjectID in its own colour, and
        ' closing this dialog goes with it.
        ShowClientTab(New tabTasks(Enumerations.TaskTypeGroups.All, ObjectID), TabColors.TASKSREMINDERSTABSCOLOR)
    End Sub

    Private Sub DocumentsForThisClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DocumentsForThisClientToolStripMenuItem.Click
        ShowClientTab(New tabDocuments(ObjectID), TabColors.DOCUMENTSTABCOLOR)
    End Sub

    Private Sub IncomeFromThisClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IncomeFromThisClientToolStripMenuItem.Click
        ShowClientTab(New tabAccountingEntriesIncome(ObjectID), TabColors.ACCOUNTINGTABSCOLOR)
    End Sub

    Private Sub ExpensesForThisClientToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpensesForThisClientToolStripMenuItem.Click
        ShowClientTab(New tabAccountingEntriesExpense(ObjectID), TabColors.ACCOUNTINGTABSCOLOR)
    End Sub

    Private Sub btnEditClientGroups_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditClientGroups.Click
        ' SavedBeforeAdding gates the group editor. The label is re-read from the database only
        ' when the group dialog returns OK.
        If Not SavedBeforeAdding("Group Memberships") Then Exit Sub
        If New frmGroupAssignment(ObjectID).ShowDialog() = Windows.Forms.DialogResult.OK Then lblAssignedToGroups.Text = Client.GetGroupAssignments(ObjectID)
    End Sub

    Private Sub btnChangeTelFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeTelFormat.Click
        ' The picker receives the box itself and its current mask. Whatever mask it leaves on the
        ' box is what ReSave later stores in TelephoneMask.
        Call New frmFormatPickerTelephone(txtTelephone, txtTelephone.Mask).ShowDialog()
    End Sub

    Private Sub btnChangeCellFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeCellFormat.Click
        ' Same picker as telephone. The result is stored in CellularMask on save.
        Call New frmFormatPickerTelephone(txtCell, txtCell.Mask).ShowDialog()
    End Sub

    Private Sub btnChangeFaxFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeFaxFormat.Click
        ' Same picker as telephone. The result is stored in FaxMask on save.
        Call New frmFormatPickerTelephone(txtFax, txtFax.Mask).ShowDialog()
    End Sub

    Private Sub btnChangePostCodeFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePostCodeFormat.Click
        ' Post codes use their own picker. The resulting mask is stored in PostCodeMask on save.
        Call New frmFormatPickerPostCode(txtPostCode, txtPostCode.Mask).ShowDialog()
    End Sub
#End Region

End Class
