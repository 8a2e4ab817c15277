Partial Public Class frmListing
    Inherits dlgBaseDialog

#Region " Fields "

    'These arraylists maintain the PropertyTypeIDs of each of the items on the tab 1
    'drop downs/checklistboxes (so we could delete, change, reports, etc. off of them)

    'Use this variable as a flag that when the form closes if we will need to reFIRE the events to update the calculations...

#End Region

#Region " Controls "

#End Region

    Private Function ValidateNumericFields() As Boolean

        For Each txbTextBox As TextBox In New TextBox() {txtSquareFootage, txtNumBedrooms, txtNumFullBathrooms, _
            txtNumHalfBathrooms, txtSalePrice, txtListingPrice, ListingCommissionCtl.txtFixedRate, _
            ListingCommissionCtl.txtFlatRateFee, ListingCommissionCtl.txtTier1Ceiling, _
            ListingCommissionCtl.txtTier1Rate, ListingCommissionCtl.txtTier2Rate}

            If txbTextBox.Text.Length = 0 Then
                txbTextBox.Text = "0"
            End If

        Next

        ' Must be numeric.
        For Each txbTextBox As TextBox In New TextBox() {txtSquareFootage, txtNumBedrooms, txtNumFullBathrooms, _
            txtNumHalfBathrooms, txtSalePrice, txtListingPrice, ListingCommissionCtl.txtFixedRate, _
            ListingCommissionCtl.txtFlatRateFee, ListingCommissionCtl.txtTier1Ceiling, _
            ListingCommissionCtl.txtTier1Rate, ListingCommissionCtl.txtTier2Rate}

            If Not IsNumeric(txbTextBox.Text) Then
                MessageBox.Show("The " & txbTextBox.Tag & " field requires a numeric entry.", "Numeric Data Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

        Next
        Return True
    End Function


    Private Function ReSaveListingCommission(ByVal argCommissionOn As Enumerations.ClientCommissionBasedOnType, ByVal ListingID As String) As Boolean
        Dim objListing_Commission As Listing_Commission

        Select Case argCommissionOn
            Case Enumerations.ClientCommissionBasedOnType.CommissionOnSale
                objListing_Commission = New Listing_Commission(frmMain.objCulture)
                If objListing_Commission.Delete(frmMain.objCulture.DatabaseConnString, ListingID) Then
                    Return SaveListingCommission(argCommissionOn, ListingID)
                End If
        End Select

    End Function

    Private Function SaveListingCommission(ByVal argCommissionOn As Enumerations.ClientCommissionBasedOnType, ByVal ListingID As String) As Boolean

        Dim objListing_Commission As Object = Nothing
        Select Case argCommissionOn
            Case Enumerations.ClientCommissionBasedOnType.CommissionOnSale
                objListing_Commission = New Listing_Commission(frmMain.objCulture)
                If Not objListing_Commission Is Nothing Then
                    Return objListing_Commission.Save("""" & Replace(ListingID, """", """""") & """," & ListingCommissionCtl.optTieredRate.Checked & "," & ListingCommissionCtl.optFixedRate.Checked & "," & ListingCommissionCtl.optFlatRate.Checked & ",""" & Replace(ListingCommissionCtl.txtTier1Ceiling.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.txtTier1Rate.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.txtTier2Rate.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.txtFixedRate.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.txtFlatRateFee.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.cboFlatRateFee.Text, """", """""") & """,""" & Replace(ListingCommissionCtl.cboCommissionCurrency.Text, """", """""") & """")
                End If
        End Select

    End Function


    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this Property Listing record have not been saved.  Do you wish to save your changes?", "Save Property Listing", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If Save() Then
                        DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        e.Cancel = True
                    End If
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub txtSalePrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSalePrice.Leave
        If Not IsNumeric(txtSalePrice.Text) Or txtSalePrice.Text = "" Then
            txtSalePrice.Text = "0"
        End If
        RefreshCommissionCalculations()
    End Sub

    Private Sub txtListingPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtListingPrice.Leave
        If Not IsNumeric(txtListingPrice.Text) Or txtListingPrice.Text = "" Then
            txtListingPrice.Text = "0"
        End If
        If mblnDoneLoading = True Then
            mblnListingCommissionValueResultsChanged = True
        End If

        RefreshCommissionCalculations()

    End Sub

    Private Sub CheckboxStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrimaryResidence.CheckedChanged, chkDoubleEnded.CheckedChanged, chkRealRemindListingDate.CheckedChanged, chkCurrentlyListed.CheckedChanged, chkRealRemindPossessionDate.CheckedChanged, chkRealRemindDateofSale.CheckedChanged, chkCurrentlySold.CheckedChanged, chkOverride.CheckedChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    Private Sub chkCurrentlyListed_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentlyListed.CheckedChanged
        If chkCurrentlyListed.Checked Then
            chkCurrentlySold.Checked = False
        End If

        cboListingDate.Enabled = chkCurrentlyListed.Checked
        cboListingExpiryDate.Enabled = chkCurrentlyListed.Checked
        txtListingPrice.Enabled = chkCurrentlyListed.Checked
        chkRealRemindListingDate.Enabled = chkCurrentlyListed.Checked

        If chkCurrentlyListed.Checked = True Then
            txtListingPrice.BackColor = Color.White

        Else
            txtListingPrice.BackColor = Color.WhiteSmoke
            mSuppressMasterTasksWarning = True
            chkRealRemindListingDate.Checked = False
            mSuppressMasterTasksWarning = False
        End If

        If mblnDoneLoading Then
            mblnListingCommissionValueResultsChanged = True
        End If

        If mblnDoneLoading Then
            mblnCommissionResultsChanged = True
        End If


    End Sub

    Private Sub chkCurrentlySold_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentlySold.CheckedChanged

        If chkCurrentlySold.Checked Then
            chkCurrentlyListed.Checked = False
        End If

        txtSalePrice.Enabled = chkCurrentlySold.Checked
        cboSaleDate.Enabled = chkCurrentlySold.Checked
        chkRealRemindDateofSale.Enabled = chkCurrentlySold.Checked
        chkRealRemindPossessionDate.Enabled = chkCurrentlySold.Checked
        cboPossessionDate.Enabled = chkCurrentlySold.Checked

        If chkCurrentlySold.Checked = True Then
            txtSalePrice.BackColor = Color.White

        Else
            txtSalePrice.BackColor = Color.WhiteSmoke
            mSuppressMasterTasksWarning = True
            chkRealRemindDateofSale.Checked = False
            chkRealRemindPossessionDate.Checked = False
            mSuppressMasterTasksWarning = False
        End If

        If mblnDoneLoading Then
            mblnCommissionResultsChanged = True
        End If

        RefreshCommissionCalculations()

    End Sub

    Private Sub chkOverride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverride.CheckedChanged

        Me.ListingCommissionCtl.Enabled = chkOverride.Checked
        mblnUseCustomCommission = chkOverride.Checked

        If mblnCommissionReadyToCalculate = True Then
            Me.LoadClientCommissionTable(mobjObjectID)
        End If

    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub ComboBoxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDoubleEndedClient.TextChanged, cboListingExpiryDate.ValueChanged, cboListingDate.ValueChanged, cboPossessionDate.TextChanged, cboSaleDate.TextChanged, cboNeighbourhood.SelectedIndexChanged, cboRegion.SelectedIndexChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    Private Function ReSave() As Boolean
        Dim strNeighbourhoodID As String = ""
        Dim strDoubleEndedClientID As String = ""
        Dim strProvStateID As String = ""
        Dim strCountryID As String = ""
        Dim strRegionID As String = ""
        Dim objClient As Client_HomeInfo

        If txtMLSNumHome.Text.Length = 0 And txtAddress1.Text.Length = 0 Then
            MessageBox.Show("An MLS # or Address is required for property listings.", "MLS # / Address Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        ElseIf mblnShowClientUI = True AndAlso cboClient.SelectedIndex < 0 Then
            MessageBox.Show("You must select a Client to assign this Listing to.", "Client Required for Listing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If


        If Not ValidateNumericFields() Then Return False

        If cboDoubleEndedClient.SelectedIndex = -1 Then
            strDoubleEndedClientID = ""
        Else
            strDoubleEndedClientID = mobjDoubleEndedClientIDs.Item(cboDoubleEndedClient.SelectedIndex).ToString
        End If

        If cboNeighbourhood.SelectedIndex = -1 Then
            strNeighbourhoodID = ""
        Else
            strNeighbourhoodID = mobjNeighbourhoodIDs.Item(cboNeighbourhood.SelectedIndex).ToString
        End If

        If cboRegion.SelectedIndex < 0 Then
            strRegionID = ""
        Else
            strRegionID = mobjRegionIDs.Item(cboRegion.SelectedIndex).ToString
        End If

        If cboProvState.SelectedIndex < 0 Then
            strProvStateID = ""
        Else
            strProvStateID = mobjProvinceIDs.Item(cboProvState.SelectedIndex).ToString
        End If

        If cboCountry.SelectedIndex < 0 Then
            strCountryID = ""
        Else
            strCountryID = mobjCountryIDs.Item(cboCountry.SelectedIndex).ToString
        End If

        If mblnShowClientUI = True Then
            mobjClientID = mobjClientIDs.Item(cboClient.SelectedIndex).ToString
        End If

        Dim strSQL As String

        strSQL = "SET " & _
            "NeighbourhoodID = """ & strNeighbourhoodID & """, " & _
            "HomeStyleID = """ & mobjHomeStyleTypeIDs.Item(cboHomeStyle.SelectedIndex).ToString & """, " & _
            "RegionID = """ & strRegionID & """, " & _
            "YearBuilt = """ & Replace(txtYearBuilt.Text, """", """""") & """, " & _
            "SquareFootage = " & txtSquareFootage.Text & ", " & _
            "NumBedrooms = " & txtNumBedrooms.Text & ", " & _
            "NumFullBath = " & txtNumFullBathrooms.Text & ", " & _
            "NumHalfBath = " & txtNumHalfBathrooms.Text & ", " & _
            "HeatTypeID = """ & mobjHeatTypeIDs.Item(cboHeatType.SelectedIndex).ToString & """, " & _
            "ACTypeID = """ & mobjAirCondTypeIDs.Item(cboACType.SelectedIndex).ToString & """, " & _
            "BasementTypeID = """ & mobjBasementTypeIDs.Item(cboBasementType.SelectedIndex).ToString & """, " & _
            "ParkingTypeID = """ & mobjParkingTypeIDs.Item(cboParking.SelectedIndex).ToString & """, " & _
            "Condition = """ & cboGeneralCondition.SelectedItem & """, " & _
            "PrimaryResidence = " & chkPrimaryResidence.Checked & ", " & _
            "LegalRelationshipID = """ & mobjLegalRelationshipIDs.Item(cboLegalRelationship.SelectedIndex).ToString & """, " & _
            "PlanningToSell = """ & cboPlanningToSell.SelectedItem & """, " & _
            "MovingTo = """ & Replace(txtMovingTo.Text, """", """""") & """, " & _
            "CurrentlyListed = " & chkCurrentlyListed.Checked & ", " & _
            "HomeListingDate = CDATE(""" & cboListingDate.Value.ToShortDateString & """), " & _
            "ListingExpiryDate = CDATE(""" & cboListingExpiryDate.Value.ToShortDateString & """), " & _
            "HomeSaleDate = CDATE(""" & cboSaleDate.Value.ToShortDateString & """), " & _
            "HomeSalePrice = " & txtSalePrice.Text & ", " & _
            "LotSize = """ & Replace(txtLotSize.Text, """", """""") & """, " & _
            "PropertyTypeID = """ & mobjPropertyTypeIDs.Item(cboPropertyType.SelectedIndex).ToString & """, " & _
            "MLSNumbers = """ & Replace(txtMLSNumHome.Text, """", """""") & """, " & _
            "HomeSaleNotes = """ & Replace(txtHomeSaleNotes.Text, """", """""") & """, " & _
            "CurrentlySold = " & chkCurrentlySold.Checked & ", " & _
            "IsDoubleEnded = " & chkDoubleEnded.Checked & ", " & _
            "DoubleEndedClientID = """ & strDoubleEndedClientID & """, " & _
            "ListingPrice = " & txtListingPrice.Text & ", " & _
            "RealRemindListingDate = " & chkRealRemindListingDate.Checked & ", " & _
            "RealRemindSaleDate = " & chkRealRemindDateofSale.Checked & ", " & _
            "RealRemindPossessionDate = " & chkRealRemindPossessionDate.Checked & ", " & _
            "PossessionDate = CDATE(""" & cboPossessionDate.Value.ToShortDateString & """), " & _
            "UseCustomCommission = " & chkOverride.Checked.ToString & ", " & _
            "Address = """ & Replace(txtAddress1.Text, """", """""") & """, " & _
            "ProvStateID = """ & strProvStateID & """, " & _
            "City = """ & Replace(txtCity.Text, """", """""") & """, " & _
            "PostCode = """ & Replace(txtPostCode.Text, """", """""") & """, " & _
            "PostCodeMask = """ & txtPostCode.Mask & """, " & _
             "CountryID = """ & strCountryID & """, " & _
             "CustomerID = """ & mobjClientID & """, " & _
            "NextOpenHouseTaskID = """ & mstrNextOpenHouseTaskID & """, " & _
            "NextShowingTaskID = """ & mstrNextShowingTaskID & """, " & _
            "OverrideStandardFees = " & optOverrideStdFees.Checked.ToString & " " & _
                "WHERE ID = """ & mobjObjectID & """"

        objClient = New Client_HomeInfo(frmMain.objCulture)
        If Not objClient.ReSave(strSQL) Then Return False

        objClient = Nothing

        If mblnUseCustomCommission Then
            'We have to delete the commission values as the user has selected Custom commission and we need to add lines to DB
            If Not ReSaveListingCommission(Enumerations.ClientCommissionBasedOnType.CommissionOnSale, mobjObjectID) Then
                Return False
            End If

        End If

        Me.SaveImages(Me.mobjObjectID)

        Return True
    End Function


End Class
