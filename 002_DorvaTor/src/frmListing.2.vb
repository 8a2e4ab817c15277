Partial Public Class frmListing
    Inherits dlgBaseDialog

#Region " Fields "

    'These arraylists maintain the PropertyTypeIDs of each of the items on the tab 1
    'drop downs/checklistboxes (so we could delete, change, reports, etc. off of them)

    'Use this variable as a flag that when the form closes if we will need to reFIRE the events to update the calculations...

#End Region

#Region " Controls "

#End Region

    ''' <summary>
    ''' Opens a new listing of the given client, or the listing argListingID. Without a client the
    ''' dialog shows its client picker. The lists are filled first, then the record or the default
    ''' values, and only then the loading flag, as in frmClientsV2.
    ''' </summary>
    Public Sub New(ByVal argMode As Enumerations.DialogMode, ByVal argClientID As String, Optional ByVal argListingID As String = Nothing)
        ' The mode given to the base dialog is what Save reads back through Mode to decide between
        ' inserting a new listing and updating an existing one.
        MyBase.New(argMode, "Property Listing")
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Form_Closing is attached in code rather than with Handles, and it runs on every close
        ' path, including Cancel_Button_Click and the Close call made after a successful OK.
        AddHandler Me.Closing, AddressOf Form_Closing

        mobjClientID = argClientID
        ' A null or empty client ID means the dialog must ask for a client. When one is supplied,
        ' the picker controls stay hidden and mobjClientID is what gets saved, because ReSave
        ' reads cboClient only when mblnShowClientUI is True.
        mblnShowClientUI = String.IsNullOrEmpty(argClientID)
        cboClient.Visible = mblnShowClientUI
        lblClient.Visible = mblnShowClientUI
        btnNewClient.Visible = mblnShowClientUI
        ' Both the defaults below and PopulateData select items by position in lists that this
        ' call fills. A SelectedIndex set before the lists exist would be out of range.
        PopulateComboBoxes()

        If argMode = Enumerations.DialogMode.NewRecord Then
            ' The culture defaults are used as list positions, not IDs, so each one picks whatever
            ' item sits at that place in the alphabetical order of its lookup query.
            cboPropertyType.SelectedIndex = frmMain.objCulture.DefaultPropertyType
            cboHomeStyle.SelectedIndex = frmMain.objCulture.DefaultHomeStyle
            cboHeatType.SelectedIndex = frmMain.objCulture.DefaultHeatingType
            cboACType.SelectedIndex = frmMain.objCulture.DefaultAirConditioning
            cboBasementType.SelectedIndex = frmMain.objCulture.DefaultBasementType
            cboParking.SelectedIndex = frmMain.objCulture.DefaultParkingType
            cboLegalRelationship.SelectedIndex = frmMain.objCulture.DefaultLegalRelationship
            cboGeneralCondition.SelectedIndex = frmMain.objCulture.DefaultPropertyCondition
            txtCity.Text = frmMain.objCulture.DefaultCity
            ' Only the mask is set for a new listing; the postcode text starts empty and is fitted
            ' to this culture mask as the user types.
            txtPostCode.Mask = frmMain.objCulture.PostCodeMask
            ' The dates start at today, as the client window's do; a listing expires 60 days after it is listed.
            cboListingDate.Value = Today : cboSaleDate.Value = Today : cboPossessionDate.Value = Today
            cboListingExpiryDate.Value = Today.AddDays(60)
        Else
            ' mobjObjectID is assigned only for an existing listing. It is the key that
            ' LoadClientCommissionTable, RefreshFeesGrid, ReSave's WHERE clause and SaveImages all
            ' use.
            mobjObjectID = argListingID
            PopulateData(argListingID)
        End If
        ' chkOverride_CheckedChanged also sets this, but it fires only when PopulateData changes
        ' the box. This line covers a new listing, where the box is never touched.
        ListingCommissionCtl.Enabled = chkOverride.Checked

        ' This flag is raised only now, so a chkOverride_CheckedChanged fired during PopulateData
        ' skips LoadClientCommissionTable, and the table is loaded once, by the next call.
        mblnCommissionReadyToCalculate = True
        LoadClientCommissionTable(mobjObjectID)
        ' The fees grid is filled with the Listing_Sale fees for this listing's ID, using the grid
        ' routine from the client window.
        frmClientsV2.RefreshFeesGrid(gridFees, Enumerations.FeeType.Listing_Sale, mobjObjectID, True)
        SetFeesDisabledLabelMessage()
        ' Handlers that ran while the record was loading saw this flag as False, so they neither
        ' marked the form dirty nor set the commission-changed flags.
        mblnDoneLoading = True

        ' OK reruns RealRemind for the dates whose box differs from these loaded values.
        mblnTMPRealRemind_ListingDateEnabled = chkRealRemindListingDate.Checked
        mblnTMPRealRemind_SaleDateEnabled = chkRealRemindDateofSale.Checked
        mblnTMPRealRemind_PossessionDateEnabled = chkRealRemindPossessionDate.Checked
    End Sub

    ''' <summary>
    ''' The rest of the form treats each ID list as parallel to its combo box: item i of the box has
    ''' the ID at position i of the list. PopulateData reads the lists with IndexOf and ReSave reads
    ''' them with Item(SelectedIndex).
    ''' </summary>
    Private Sub PopulateComboBoxes()
        Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER_HOME", frmMain.objCulture.DatabaseConnString)
        Dim strConn As String = frmMain.objCulture.DatabaseConnString
        ' Fresh lists are made on every call, so the ID lists start empty each time they are
        ' filled.
        mobjPropertyTypeIDs = New ArrayList : mobjHomeStyleTypeIDs = New ArrayList : mobjHeatTypeIDs = New ArrayList
        mobjAirCondTypeIDs = New ArrayList : mobjBasementTypeIDs = New ArrayList : mobjParkingTypeIDs = New ArrayList
        mobjLegalRelationshipIDs = New ArrayList : mobjRegionIDs = New ArrayList : mobjNeighbourhoodIDs = New ArrayList
        mobjCountryIDs = New ArrayList : mobjProvinceIDs = New ArrayList : mobjClientIDs = New ArrayList : mobjDoubleEndedClientIDs = New ArrayList

        objBO.InitListUI("SELECT ID, PROPERTYTYPE FROM PROPERTYTYPE ORDER BY PROPERTYTYPE.PROPERTYTYPE;", "PROPERTYTYPE", cboPropertyType, mobjPropertyTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, HOMESTYLE FROM HOMESTYLE ORDER BY HOMESTYLE.HOMESTYLE;", "HOMESTYLE", cboHomeStyle, mobjHomeStyleTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, HEATTYPE FROM HEATTYPE ORDER BY HEATTYPE.HEATTYPE;", "HEATTYPE", cboHeatType, mobjHeatTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, AIRCONDTYPE FROM AIRCONDTYPE ORDER BY AIRCONDTYPE.AIRCONDTYPE;", "AIRCONDTYPE", cboACType, mobjAirCondTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, BASEMENTTYPE FROM BASEMENTTYPE ORDER BY BASEMENTTYPE.BASEMENTTYPE;", "BASEMENTTYPE", cboBasementType, mobjBasementTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, PARKINGTYPE FROM PARKINGTYPE ORDER BY PARKINGTYPE.PARKINGTYPE;", "PARKINGTYPE", cboParking, mobjParkingTypeIDs, strConn, False)
        objBO.InitListUI("SELECT ID, LEGALRELATIONSHIP FROM LEGALRELATIONSHIP ORDER BY LEGALRELATIONSHIP.LEGALRELATIONSHIP;", "LEGALRELATIONSHIP", cboLegalRelationship, mobjLegalRelationshipIDs, strConn, False)
        objBO.InitListUI("SELECT ID, NeighbourhoodLevel1Name FROM NEIGHBOURHOOD_LEVEL1 ORDER BY NeighbourhoodLevel1Name;", "NeighbourhoodLevel1Name", cboRegion, mobjRegionIDs, strConn, False)
        objBO.InitListUI("SELECT ID, NeighbourhoodLevel2Name FROM NEIGHBOURHOOD_LEVEL2 ORDER BY NeighbourhoodLevel2Name;", "NeighbourhoodLevel2Name", cboNeighbourhood, mobjNeighbourhoodIDs, strConn, False)
        objBO.InitListUI("SELECT ID, NAME FROM COUNTRY ORDER BY COUNTRY.NAME;", "NAME", cboCountry, mobjCountryIDs, strConn, False)
        ' The display column is the alias PROV, built with & concatenation, so each entry reads as
        ' the abbreviation, " - ", then the name, and entries are sorted by abbreviation.
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvState, mobjProvinceIDs, strConn, False)
        ' The client and double-ended client boxes run the same query but keep separate ID lists,
        ' so each box's selection maps through its own list.
        objBO.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName", cboClient, mobjClientIDs, strConn, False)
        objBO.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName", cboDoubleEndedClient, mobjDoubleEndedClientIDs, strConn, False)
        objBO = Nothing
    End Sub

    ''' <summary>
    ''' Shows the CUSTOMER_HOME row and its photos. Each lookup is selected by the position of its
    ''' ID in the list, so an ID that is no longer listed leaves the box empty.
    ''' </summary>
    Private Sub PopulateData(ByVal argListingID As String)
        Dim objHomeInfo As New Client_HomeInfo(frmMain.objCulture)
        ' When GetRecord returns Nothing, the method leaves before the photo query, so the photo
        ' control is not loaded either.
        Dim dr As System.Data.OleDb.OleDbDataReader = objHomeInfo.GetRecord(argListingID)
        If dr Is Nothing Then Exit Sub
        ' If the ID matches no row, the boxes keep the state PopulateComboBoxes left, and the
        ' photos are still loaded below.
        If dr.Read Then
            ' The record's CustomerID replaces any client ID given to the constructor, so the
            ' listing stays with the client stored on it.
            mobjClientID = DataAccess.DBNz(dr("CustomerID"))
            ' IndexOf returns -1 for an ID that is not in the list, and a SelectedIndex of -1
            ' clears the box.
            If mblnShowClientUI Then cboClient.SelectedIndex = mobjClientIDs.IndexOf(mobjClientID)
            cboRegion.SelectedIndex = mobjRegionIDs.IndexOf(DataAccess.DBNz(dr("RegionID")))
            cboNeighbourhood.SelectedIndex = mobjNeighbourhoodIDs.IndexOf(DataAccess.DBNz(dr("NeighbourhoodID")))
            cboHomeStyle.SelectedIndex = mobjHomeStyleTypeIDs.IndexOf(DataAccess.DBNz(dr("HomeStyleID")))
            cboHeatType.SelectedIndex = mobjHeatTypeIDs.IndexOf(DataAccess.DBNz(dr("HeatTypeID")))
            cboACType.SelectedIndex = mobjAirCondTypeIDs.IndexOf(DataAccess.DBNz(dr("ACTypeID")))
            cboBasementType.SelectedIndex = mobjBasementTypeIDs.IndexOf(DataAccess.DBNz(dr("BasementTypeID")))
            cboParking.SelectedIndex = mobjParkingTypeIDs.IndexOf(DataAccess.DBNz(dr("ParkingTypeID")))
            cboLegalRelationship.SelectedIndex = mobjLegalRelationshipIDs.IndexOf(DataAccess.DBNz(dr("LegalRelationshipID")))
            cboPropertyType.SelectedIndex = mobjPropertyTypeIDs.IndexOf(DataAccess.DBNz(dr("PropertyTypeID")))
            cboCountry.SelectedIndex = mobjCountryIDs.IndexOf(DataAccess.DBNz(dr("CountryID")))
            cboProvState.SelectedIndex = mobjProvinceIDs.IndexOf(DataAccess.DBNz(dr("ProvStateID")))
            cboDoubleEndedClient.SelectedIndex = mobjDoubleEndedClientIDs.IndexOf(DataAccess.DBNz(dr("DoubleEndedClientID")))
            ' Condition and PlanningToSell are stored as their display text and matched against
            ' the box items directly, not through an ID list.
            cboGeneralCondition.SelectedItem = DataAccess.DBNz(dr("Condition"))
            cboPlanningToSell.SelectedItem = DataAccess.DBNz(dr("PlanningToSell"))
            txtYearBuilt.Text = DataAccess.DBNz(dr("YearBuilt"))
            txtSquareFootage.Text = DataAccess.DBNz(dr("SquareFootage"))
            txtNumBedrooms.Text = DataAccess.DBNz(dr("NumBedrooms"))
            txtNumFullBathrooms.Text = DataAccess.DBNz(dr("NumFullBath"))
            txtNumHalfBathrooms.Text = DataAccess.DBNz(dr("NumHalfBath"))
            txtMovingTo.Text = DataAccess.DBNz(dr("MovingTo"))
            txtLotSize.Text = DataAccess.DBNz(dr("LotSize"))
            txtMLSNumHome.Text = DataAccess.DBNz(dr("MLSNumbers"))
            txtHomeSaleNotes.Text = DataAccess.DBNz(dr("HomeSaleNotes"))
            txtSalePrice.Text = DataAccess.DBNz(dr("HomeSalePrice"))
            txtListingPrice.Text = DataAccess.DBNz(dr("ListingPrice"))
            txtAddress1.Text = DataAccess.DBNz(dr("Address"))
            txtCity.Text = DataAccess.DBNz(dr("City"))
            ' The saved mask is applied before the text, so the stored postcode is laid into the
            ' mask it was saved with, not the culture default.
            txtPostCode.Mask = DataAccess.DBNz(dr("PostCodeMask"))
            txtPostCode.Text = DataAccess.DBNz(dr("PostCode"))
            ' These task IDs are not shown on the form. ReSave writes them back unchanged.
            mstrNextOpenHouseTaskID = DataAccess.DBNz(dr("NextOpenHouseTaskID"))
            mstrNextShowingTaskID = DataAccess.DBNz(dr("NextShowingTaskID"))
            ' CBool needs these columns to hold a value; a DBNull here would raise
            ' InvalidCastException.
            chkPrimaryResidence.Checked = CBool(dr("PrimaryResidence"))
            ' If both flags are stored as True, Sold wins. Checking Listed first clears Sold,
            ' which was already False. Checking Sold then clears Listed through
            ' chkCurrentlySold_CheckChanged.
            chkCurrentlyListed.Checked = CBool(dr("CurrentlyListed"))
            chkCurrentlySold.Checked = CBool(dr("CurrentlySold"))
            chkDoubleEnded.Checked = CBool(dr("IsDoubleEnded"))
            ' These assignments fire CheckboxStatus_CheckedChanged, but mblnDoneLoading is still
            ' False, so the form is not marked dirty. The constructor snapshots the results
            ' afterwards for btnOK_Click.
            chkRealRemindListingDate.Checked = CBool(dr("RealRemindListingDate"))
            chkRealRemindDateofSale.Checked = CBool(dr("RealRemindSaleDate"))
            chkRealRemindPossessionDate.Checked = CBool(dr("RealRemindPossessionDate"))
            ' This fires chkOverride_CheckedChanged, which enables the commission control and sets
            ' mblnUseCustomCommission. It skips the table reload because
            ' mblnCommissionReadyToCalculate is not yet True.
            chkOverride.Checked = CBool(dr("UseCustomCommission"))
            optOverrideStdFees.Checked = CBool(dr("OverrideStandardFees"))
            ' The two options form a pair, so exactly one of them ends up checked from the single
            ' stored flag.
            optUseStandardFees.Checked = Not optOverrideStdFees.Checked
            ' A null date leaves the picker at whatever value it already held.
            If Not IsDBNull(dr("HomeListingDate")) Then cboListingDate.Value = CDate(dr("HomeListingDate"))
            If Not IsDBNull(dr("ListingExpiryDate")) Then cboListingExpiryDate.Value = CDate(dr("ListingExpiryDate"))
            If Not IsDBNull(dr("HomeSaleDate")) Then cboSaleDate.Value = CDate(dr("HomeSaleDate"))
            If Not IsDBNull(dr("PossessionDate")) Then cboPossessionDate.Value = CDate(dr("PossessionDate"))
        End If
        ' The record reader is closed before the same variable is reused for the photo query.
        dr.Close()

        Dim arrPhotos As New ArrayList
        ' The listing ID sits inside a double-quoted literal, so any embedded quote is doubled to
        ' keep the literal closed.
        dr = New DataAccess(frmMain.objCulture.DatabaseConnString).blnExecuteSQL("SELECT ImageFilePath FROM LISTING_HOMEPHOTOS WHERE ListingID = """ & Replace(argListingID, """", """""") & """;", False)
        If dr IsNot Nothing Then
            Do While dr.Read
                arrPhotos.Add(DataAccess.DBNz(dr("ImageFilePath")))
            Loop
            dr.Close()
        End If
        ' The list is assigned even when it is empty, so the control is always given a list before
        ' LoadImages runs.
        homePhotos.Images = arrPhotos
        homePhotos.LoadImages()
    End Sub

    ''' <summary>
    ''' A new listing is inserted, an existing one updated. Once saved, the dialog is clean, so
    ''' closing it asks nothing.
    ''' </summary>
    Protected Overrides Function Save() As Boolean
        ' Mode comes from the base dialog, set by the constructor's argMode.
        If Mode = Enumerations.DialogMode.NewRecord Then
            Save = SaveListing()
        Else
            Save = ReSave()
        End If
        ' The function name is its own result. It stays False when the chosen save fails, and then
        ' the dialog stays dirty.
        If Save Then mblnDirty = False
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' RealRemind runs only after a successful save, so it works from the dates just stored.
        If Save() Then
            mblnRealRemind_ListingDateEnabled = chkRealRemindListingDate.Checked
            mblnRealRemind_SaleDateEnabled = chkRealRemindDateofSale.Checked
            mblnRealRemind_PossessionDateEnabled = chkRealRemindPossessionDate.Checked
            ' RunRealRemind takes its date flags by position: listing, possession, sale, purchase.
            If mblnTMPRealRemind_ListingDateEnabled <> mblnRealRemind_ListingDateEnabled Then RealRemind.RunRealRemind(mobjClientID, frmMain.objCulture.DatabaseConnString, mblnRealRemind_ListingDateEnabled, False, False, False)
            ' Each call passes True only in the slot of the date whose box changed, and only when
            ' that box is now checked. For example, turning the sale box on gives one call with
            ' False, False, True, False; turning a box off passes False in every slot.
            If mblnTMPRealRemind_SaleDateEnabled <> mblnRealRemind_SaleDateEnabled Then RealRemind.RunRealRemind(mobjClientID, frmMain.objCulture.DatabaseConnString, False, False, mblnRealRemind_SaleDateEnabled, False)
            If mblnTMPRealRemind_PossessionDateEnabled <> mblnRealRemind_PossessionDateEnabled Then RealRemind.RunRealRemind(mobjClientID, frmMain.objCulture.DatabaseConnString, False, mblnRealRemind_PossessionDateEnabled, False, False)
            ' Save has already cleared mblnDirty, so the Close below goes through Form_Closing
            ' without a prompt.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    ''' <summary>A number the numeric check accepted, such as "250,000", as an invariant SQL literal.</summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        ' IsNumeric and CDec both read the text in the current culture, so text that passed the
        ' check converts here. The invariant output has no group separators and uses a period for
        ' decimals; for example, "1,234.5" under a comma-grouping culture becomes 1234.5.
        Return CDec(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Function ValidateNumericFields() As Boolean

        ' Blank boxes are set to "0" in the form itself, so an empty field is saved as zero and
        ' SqlNumber never receives empty text, which CDec would reject.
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

            ' Each box's Tag holds the field name used in the message. The first failing box stops
            ' the check, and nothing is saved.
            If Not IsNumeric(txbTextBox.Text) Then
                MessageBox.Show("The " & txbTextBox.Tag & " field requires a numeric entry.", "Numeric Data Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return False
            End If

        Next
        Return True
    End Function


    ''' <summary>
    ''' The existing commission rows are deleted and then written again from the commission control.
    ''' For any basis other than CommissionOnSale, or when Delete fails, nothing is written and the
    ''' function returns its default False, which makes ReSave return False.
    ''' </summary>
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

    ''' <summary>
    ''' The values are sent as one comma-separated string in this order: listing ID; the tiered,
    ''' fixed and flat option flags as unquoted True/False; then the tier 1 ceiling, tier 1 rate,
    ''' tier 2 rate, fixed rate, flat fee, flat-fee choice and currency. Each text value is quoted,
    ''' with embedded quotes doubled.
    ''' </summary>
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


    ''' <summary>
    ''' The prompt appears only when the dialog is dirty and the culture does not suppress save
    ''' warnings. Yes saves, and a failed save cancels the close so the user can correct the entry.
    ''' No closes without saving. Cancel keeps the dialog open.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        If mblnDirty And Not frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this Property Listing record have not been saved.  Do you wish to save your changes?", "Save Property Listing", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If Save() Then
                        ' Setting DialogResult to OK tells the caller the record was saved, even
                        ' when the close began from Cancel.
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
        ' Any text that is not a number, such as "abc", is replaced by "0" before the commission
        ' figures are recalculated.
        If Not IsNumeric(txtSalePrice.Text) Or txtSalePrice.Text = "" Then
            txtSalePrice.Text = "0"
        End If
        RefreshCommissionCalculations()
    End Sub

    Private Sub txtListingPrice_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtListingPrice.Leave
        If Not IsNumeric(txtListingPrice.Text) Or txtListingPrice.Text = "" Then
            txtListingPrice.Text = "0"
        End If
        ' This flag tells the commission logic that the listing price changed. It is set only
        ' after loading, so values filled in by the constructor do not count as changes.
        If mblnDoneLoading = True Then
            mblnListingCommissionValueResultsChanged = True
        End If

        RefreshCommissionCalculations()

    End Sub

    ''' <summary>
    ''' chkCurrentlyListed and chkOverride also have their own handlers for the same event. This one
    ''' only records that the user changed something after loading.
    ''' </summary>
    Private Sub CheckboxStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPrimaryResidence.CheckedChanged, chkDoubleEnded.CheckedChanged, chkRealRemindListingDate.CheckedChanged, chkCurrentlyListed.CheckedChanged, chkRealRemindPossessionDate.CheckedChanged, chkRealRemindDateofSale.CheckedChanged, chkCurrentlySold.CheckedChanged, chkOverride.CheckedChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    ''' <summary>
    ''' Listed and Sold exclude each other. Checking Listed clears Sold, and that change runs
    ''' chkCurrentlySold_CheckChanged, which disables the sale fields and clears the sale and
    ''' possession reminders.
    ''' </summary>
    Private Sub chkCurrentlyListed_CheckChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCurrentlyListed.CheckedChanged
        If chkCurrentlyListed.Checked Then
            chkCurrentlySold.Checked = False
        End If

        ' The listing date, expiry, price and reminder box can be edited only while the listing is
        ' current. This handler also runs when PopulateData sets the box, so a loaded record gets
        ' the same enabled state.
        cboListingDate.Enabled = chkCurrentlyListed.Checked
        cboListingExpiryDate.Enabled = chkCurrentlyListed.Checked
        txtListingPrice.Enabled = chkCurrentlyListed.Checked
        chkRealRemindListingDate.Enabled = chkCurrentlyListed.Checked

        If chkCurrentlyListed.Checked = True Then
            txtListingPrice.BackColor = Color.White

        Else
            txtListingPrice.BackColor = Color.WhiteSmoke
            ' The listing reminder is cleared while the suppression flag is raised, so code that
            ' reads mSuppressMasterTasksWarning can tell this change came from here. At OK the
            ' cleared box differs from the loaded snapshot, so RealRemind runs again for the
            ' listing date.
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

    ''' <summary>
    ''' This mirrors the Listed handler. For example, with Listed checked, checking Sold clears
    ''' Listed, which disables the listing date, expiry and price and clears the listing reminder,
    ''' while the sale price, sale date, possession date and their reminders become editable.
    ''' </summary>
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

        ' The commission figures are recalculated immediately, because the sale state changed.
        RefreshCommissionCalculations()

    End Sub

    Private Sub chkOverride_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOverride.CheckedChanged

        Me.ListingCommissionCtl.Enabled = chkOverride.Checked
        ' mblnUseCustomCommission is what ReSave checks to decide whether the custom commission
        ' rows are rewritten.
        mblnUseCustomCommission = chkOverride.Checked

        ' The table is reloaded only after the constructor has finished its own load, so loading a
        ' record does not reload it twice.
        If mblnCommissionReadyToCalculate = True Then
            Me.LoadClientCommissionTable(mobjObjectID)
        End If

    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Close goes through Form_Closing, so cancelling a dirty dialog still offers to save.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Date pickers report ValueChanged and the region boxes report SelectedIndexChanged, so one
    ''' handler covers several event kinds. Like the others, it marks the form dirty only after
    ''' loading.
    ''' </summary>
    Private Sub ComboBoxes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDoubleEndedClient.TextChanged, cboListingExpiryDate.ValueChanged, cboListingDate.ValueChanged, cboPossessionDate.TextChanged, cboSaleDate.TextChanged, cboNeighbourhood.SelectedIndexChanged, cboRegion.SelectedIndexChanged
        If mblnDoneLoading = True Then
            mblnDirty = True
        End If
    End Sub

    ''' <summary>
    ''' The update is checked first, then each selected item is mapped to its ID through the
    ''' parallel lists, the SET clause is built, and the row is updated. After that come the
    ''' commission rows and the images. Every early exit returns False.
    ''' </summary>
    Private Function ReSave() As Boolean
        Dim strNeighbourhoodID As String = ""
        Dim strDoubleEndedClientID As String = ""
        Dim strProvStateID As String = ""
        Dim strCountryID As String = ""
        Dim strRegionID As String = ""
        Dim objClient As Client_HomeInfo

        ' Either an MLS number or an address is enough. A client is required only when the picker
        ' is shown, because otherwise the client ID is already known.
        If txtMLSNumHome.Text.Length = 0 And txtAddress1.Text.Length = 0 Then
            MessageBox.Show("An MLS # or Address is required for property listings.", "MLS # / Address Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        ElseIf mblnShowClientUI = True AndAlso cboClient.SelectedIndex < 0 Then
            MessageBox.Show("You must select a Client to assign this Listing to.", "Client Required for Listing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Function
        End If


        ' This runs after the text checks and also turns blank numeric boxes into "0", which
        ' SqlNumber needs.
        If Not ValidateNumericFields() Then Return False

        ' For the optional lookups, no selection is stored as an empty quoted string rather than
        ' an ID.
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
            ' The check above guarantees a client is selected here. Without the picker, the ID
            ' from the constructor or the loaded record is kept.
            mobjClientID = mobjClientIDs.Item(cboClient.SelectedIndex).ToString
        End If

        Dim strSQL As String

        ' Text values are quoted with embedded quotes doubled, lookup IDs are quoted as taken from
        ' the lists, numbers go through SqlNumber unquoted (for example, "1,850" becomes 1850),
        ' and checkboxes are written as True or False. Dates are passed to CDATE as short-date
        ' strings in the current culture. The string starts at SET, and Client_HomeInfo.ReSave
        ' receives it in that form.
        strSQL = "SET " & _
            "NeighbourhoodID = """ & strNeighbourhoodID & """, " & _
            "HomeStyleID = """ & mobjHomeStyleTypeIDs.Item(cboHomeStyle.SelectedIndex).ToString & """, " & _
            "RegionID = """ & strRegionID & """, " & _
            "YearBuilt = """ & Replace(txtYearBuilt.Text, """", """""") & """, " & _
            "SquareFootage = " & SqlNumber(txtSquareFootage.Text) & ", " & _
            "NumBedrooms = " & SqlNumber(txtNumBedrooms.Text) & ", " & _
            "NumFullBath = " & SqlNumber(txtNumFullBathrooms.Text) & ", " & _
            "NumHalfBath = " & SqlNumber(txtNumHalfBathrooms.Text) & ", " & _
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
            "HomeSalePrice = " & SqlNumber(txtSalePrice.Text) & ", " & _
            "LotSize = """ & Replace(txtLotSize.Text, """", """""") & """, " & _
            "PropertyTypeID = """ & mobjPropertyTypeIDs.Item(cboPropertyType.SelectedIndex).ToString & """, " & _
            "MLSNumbers = """ & Replace(txtMLSNumHome.Text, """", """""") & """, " & _
            "HomeSaleNotes = """ & Replace(txtHomeSaleNotes.Text, """", """""") & """, " & _
            "CurrentlySold = " & chkCurrentlySold.Checked & ", " & _
            "IsDoubleEnded = " & chkDoubleEnded.Checked & ", " & _
            "DoubleEndedClientID = """ & strDoubleEndedClientID & """, " & _
            "ListingPrice = " & SqlNumber(txtListingPrice.Text) & ", " & _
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
        ' If the row update fails, the commission rows and images are left untouched and the save
        ' reports failure.
        If Not objClient.ReSave(strSQL) Then Return False

        objClient = Nothing

        ' When the custom commission is off, the existing commission rows are neither deleted nor
        ' changed.
        If mblnUseCustomCommission Then
            'We have to delete the commission values as the user has selected Custom commission and we need to add lines to DB
            If Not ReSaveListingCommission(Enumerations.ClientCommissionBasedOnType.CommissionOnSale, mobjObjectID) Then
                Return False
            End If

        End If

        ' Images are saved against the listing ID last. The method then reports success regardless
        ' of what SaveImages does.
        Me.SaveImages(Me.mobjObjectID)

        Return True
    End Function


End Class
