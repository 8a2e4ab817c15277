' Saves a property listing with its photos and optional custom commission, computes a commission
' breakdown for display, and handles the dialog's events for double-ended clients, scheduling,
' photos, clients, countries and fees. SaveListing builds one comma-separated value list from the
' controls and passes it to Client_HomeInfo.Save, then stores the new object ID in mobjObjectID,
' which commission rows, photo rows, expense lookups and fee commands all key on. Commission
' display runs from RefreshCommissionCalculations to CalculateCommission, which sets
' mdblTotalGrossCommission, and then to RefreshCommissionGrid, which reads that field, so the
' total must be set before the grid is built. Most handlers check mblnDoneLoading, so control
' changes made while the form is loading neither mark it dirty nor trigger a recalculation.
Imports System.Text
Imports DorvaTor.Enumerations
Imports HTMLEditorControl
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop.Word
Imports DorvaTor.CommonApplication
Imports FormsContracts

Partial Public Class frmListing
    Inherits dlgBaseDialog
    ''' <summary>
    ''' Saves the listing contained in the dialog.
    ''' </summary>
    ''' <returns>True if saved successfully; False otherwise.</returns>
    Public Function SaveListing() As Boolean

        Dim objHomeInfo As Client_HomeInfo
        Dim sbSQL As System.Text.StringBuilder

        ' Either the MLS number or the first address line is enough; the listing is rejected only
        ' when both are empty.
        If txtMLSNumHome.Text.Length = 0 And txtAddress1.Text.Length = 0 Then
            MessageBox.Show("An MLS # or Address is required for property listings.", "MLS # / Address Required", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        ' A client is demanded only when the client picker is shown; otherwise mobjClientID keeps
        ' whatever value it already holds.
        If mblnShowClientUI AndAlso cboClient.SelectedIndex < 0 Then
            MessageBox.Show("You must select a Client to assign this Listing to.", "Client Required for Listing", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End If

        '''''''''''''''''''''''''''''''''''''''
        ' SAVE HOME INFORMATION TO THE DATABASE
        '''''''''''''''''''''''''''''''''''''''
        Dim lId As String = ""
        Dim nId As String = ""
        Dim rId As String = ""
        Dim sId As String = ""
        Dim cId As String = ""

        ' Numeric fields are checked before any ID lookup or value building, so a failure here
        ' leaves nothing saved.
        If Not ValidateNumericFields() Then
            Return False
        End If

        ' Each optional combo maps its selected index into its parallel ID list, so index 2 in
        ' cboRegion picks item 2 of mobjRegionIDs; with no selection the ID is an empty string and
        ' is written as an empty quoted value.
        If cboDoubleEndedClient.SelectedIndex = -1 Then
            lId = ""
        Else
            lId = mobjDoubleEndedClientIDs.Item(cboDoubleEndedClient.SelectedIndex).ToString
        End If

        If cboRegion.SelectedIndex < 0 Then
            rId = ""
        Else
            rId = mobjRegionIDs.Item(cboRegion.SelectedIndex).ToString
        End If

        If cboNeighbourhood.SelectedIndex < 0 Then
            nId = ""
        Else
            nId = mobjNeighbourhoodIDs.Item(cboNeighbourhood.SelectedIndex).ToString
        End If

        If cboProvState.SelectedIndex < 0 Then
            sId = ""
        Else
            sId = mobjProvinceIDs.Item(cboProvState.SelectedIndex).ToString
        End If

        If cboCountry.SelectedIndex < 0 Then
            cId = ""
        Else
            cId = mobjCountryIDs.Item(cboCountry.SelectedIndex).ToString
        End If

        Dim strEmptyId As String = "IMPORT"

        If mblnShowClientUI Then
            ' The client ID is refreshed from the combo only when the picker is shown; the
            ' validation above guarantees an index of 0 or more here.
            mobjClientID = mobjClientIDs.Item(cboClient.SelectedIndex).ToString
        End If

        objHomeInfo = New Client_HomeInfo(frmMain.objCulture)

        ' Values are appended in the fixed order that Save expects. Text is double-quoted with
        ' embedded quotes doubled by EscapeSqlText, numbers pass through SqlNumber unquoted, and
        ' dates are wrapped in CDATE. Inserting, removing or moving one value shifts every value
        ' after it.
        sbSQL = New System.Text.StringBuilder
        sbSQL.Append("""" & mobjClientID & """, ")
        sbSQL.Append("""" & rId & """, ")
        sbSQL.Append("""" & nId & """, ")

        ' The home style, heat, air conditioning, basement, parking, legal relationship and
        ' property type combos are indexed without a -1 check, so each must have a selection
        ' before saving.
        sbSQL.Append("""" & mobjHomeStyleTypeIDs.Item(cboHomeStyle.SelectedIndex).ToString & """, ")

        sbSQL.Append("""" & EscapeSqlText(txtYearBuilt.Text) & """, " & SqlNumber(txtSquareFootage.Text) & ", ")
        sbSQL.Append(SqlNumber(txtNumBedrooms.Text) & ", " & SqlNumber(txtNumFullBathrooms.Text) & ", " & SqlNumber(txtNumHalfBathrooms.Text) & ", ")

        sbSQL.Append("""" & mobjHeatTypeIDs.Item(cboHeatType.SelectedIndex).ToString & """, ")
        sbSQL.Append("""" & mobjAirCondTypeIDs.Item(cboACType.SelectedIndex).ToString & """, ")
        sbSQL.Append("""" & mobjBasementTypeIDs.Item(cboBasementType.SelectedIndex).ToString & """, ")
        sbSQL.Append("""" & mobjParkingTypeIDs.Item(cboParking.SelectedIndex).ToString & """, """ & EscapeSqlText(cboGeneralCondition.SelectedItem) & """, ")
        ' A Boolean concatenated into a string becomes True or False, which is how every check box
        ' value here is written.
        sbSQL.Append(chkPrimaryResidence.Checked & ", ")
        sbSQL.Append("""" & mobjLegalRelationshipIDs.Item(cboLegalRelationship.SelectedIndex).ToString & """, """ & EscapeSqlText(cboPlanningToSell.SelectedItem) & """, """ & EscapeSqlText(txtMovingTo.Text) & """, ")
        ' ToShortDateString follows the current culture, so the date text inside CDATE is in the
        ' user's short date format.
        sbSQL.Append(chkCurrentlyListed.Checked.ToString & ", CDATE(""" & cboListingDate.Value.ToShortDateString & """), ")
        sbSQL.Append("CDATE(""" & cboSaleDate.Value.ToShortDateString & """), ")

        sbSQL.Append(SqlNumber(txtSalePrice.Text) & ", """ & EscapeSqlText(txtLotSize.Text) & """, ")
        sbSQL.Append("""" & mobjPropertyTypeIDs.Item(cboPropertyType.SelectedIndex).ToString & """, ")
        sbSQL.Append("""" & EscapeSqlText(txtMLSNumHome.Text) & """, """ & EscapeSqlText(txtHomeSaleNotes.Text) & """, ")
        sbSQL.Append(chkCurrentlySold.Checked & ", ")
        sbSQL.Append(chkDoubleEnded.Checked & ", """ & lId & """, ")
        sbSQL.Append(SqlNumber(txtListingPrice.Text) & ", ")
        sbSQL.Append(chkRealRemindListingDate.Checked & ", ")
        sbSQL.Append(chkRealRemindDateofSale.Checked & ", ")
        sbSQL.Append(chkRealRemindPossessionDate.Checked & ", CDATE(""" & cboPossessionDate.Value.ToShortDateString & """), ")
        sbSQL.Append("CDATE(""" & cboListingExpiryDate.Value.ToShortDateString & """), ")

        sbSQL.Append(chkOverride.Checked.ToString & ", """ & EscapeSqlText(txtAddress1.Text) & """, """ & sId & """, ")
        sbSQL.Append("""" & EscapeSqlText(txtCity.Text) & """, ")
        sbSQL.Append("""" & EscapeSqlText(txtPostCode.Text) & """, ")
        ' The postal code's mask is saved next to its text, so the format chosen through
        ' btnChangePostCodeFormat is stored together with the value.
        sbSQL.Append("""" & EscapeSqlText(txtPostCode.Mask) & """, ")
        ' These task IDs come from ScheduleIt; a field that is still Nothing concatenates as an
        ' empty string, giving an empty quoted value.
        sbSQL.Append("""" & mstrNextOpenHouseTaskID & """, ")
        sbSQL.Append("""" & mstrNextShowingTaskID & """, ")
        sbSQL.Append("""" & cId & """, ")
        ' The last value has no trailing comma, so any value added after it needs a separator.
        sbSQL.Append(optOverrideStdFees.Checked.ToString)

        ' On failure the method returns False and mobjObjectID keeps its previous value.
        If Not objHomeInfo.Save(sbSQL.ToString) Then
            objHomeInfo = Nothing
            Return False
        End If
        ' The commission rows and the photos below belong to the listing just saved.
        mobjObjectID = objHomeInfo.ObjectID

        ' The custom commission row is written only when the override is on. If it fails, False is
        ' returned even though the home row has already been saved.
        If mblnUseCustomCommission Then
            If Not SaveListingCommission(ClientCommissionBasedOnType.CommissionOnSale, mobjObjectID) Then
                Return False
            End If
        End If

        'Always save house photos if any are shown.
        SaveImages(objHomeInfo.ObjectID)

        Return True
    End Function

    ''' <summary>
    ''' Doubles each double quote so a value stays inside its quoted field: 12" wide becomes 12""
    ''' wide. Nothing becomes an empty string.
    ''' </summary>
    Private Shared Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("""", """""")
    End Function

    ''' <summary>
    ''' Recalculates only when the commission control's numeric fields validate. With the override
    ''' on, the rates are copied from that control into a Listing_Commission; otherwise the culture
    ''' defaults are used. Currently Listed takes precedence over Currently Sold. When neither is
    ''' checked, nothing is calculated, but mblnCommissionResultsChanged is still set.
    ''' </summary>
    Private Sub RefreshCommissionCalculations()

        If ListingCommissionCtl.ValidateNumericFields Then

            If mblnUseCustomCommission Then
                Dim objCommission As New Listing_Commission(frmMain.objCulture)

                objCommission.CurrencyFlat = ListingCommissionCtl.cboFlatRateFee.Text
                objCommission.CurrencyTiered = ListingCommissionCtl.cboCommissionCurrency.Text
                objCommission.FixedRate = ListingCommissionCtl.txtFixedRate.Text
                objCommission.FlatFee = ListingCommissionCtl.txtFlatRateFee.Text
                objCommission.IsFixedRate = ListingCommissionCtl.optFixedRate.Checked
                objCommission.IsFlatFee = ListingCommissionCtl.optFlatRate.Checked
                objCommission.IsTiered = ListingCommissionCtl.optTieredRate.Checked
                objCommission.Tier1Ceiling = ListingCommissionCtl.txtTier1Ceiling.Text
                objCommission.Tier1Rate = ListingCommissionCtl.txtTier1Rate.Text
                objCommission.Tier2Rate = ListingCommissionCtl.txtTier2Rate.Text
                If chkCurrentlyListed.Checked Then
                    CalculateCommission(objCommission, CommissionOnWhat.Listing)
                ElseIf chkCurrentlySold.Checked Then
                    CalculateCommission(objCommission, CommissionOnWhat.Sale)
                End If
            Else
                If chkCurrentlyListed.Checked Then
                    CalculateCommission(frmMain.objCulture.CommissionDefaults, CommissionOnWhat.Listing)
                ElseIf chkCurrentlySold.Checked Then
                    CalculateCommission(frmMain.objCulture.CommissionDefaults, CommissionOnWhat.Sale)
                End If
            End If

            mblnCommissionResultsChanged = True
        End If

    End Sub

    Private Sub CalculateCommission(ByVal Commission As ICommission, _
                                    ByVal argCommissionType As Enumerations.CommissionOnWhat)
        ' An empty or non-numeric price is replaced by 0 in the text box itself, so the user sees
        ' the 0 and the CDbl calls below get valid text.
        If Not (IsNumeric(txtSalePrice.Text) = True) Or txtSalePrice.Text = "" Then
            txtSalePrice.Text = "0"
        End If
        If Not (IsNumeric(txtListingPrice.Text) = True) Or txtListingPrice.Text = "" Then
            txtListingPrice.Text = "0"
        End If
        ' The base price is the sale price for Sale and the list price for Listing; any other
        ' value of argCommissionType leaves the total and the grid unchanged.
        If CommissionOnWhat.Sale = argCommissionType Then
            If IsNumeric(txtSalePrice.Text) Then
                Dim objCommissionCalculator As CommissionCalculator
                objCommissionCalculator = New CommissionCalculator(Commission, CDbl(txtSalePrice.Text))

                ' The structure is tiered, then fixed rate, then flat fee, in that order of
                ' precedence. A flat fee is the gross regardless of price. If no flag is set,
                ' mdblTotalGrossCommission keeps its earlier value and the grid is not rebuilt.
                If Commission.IsTiered Then
                    mdblTotalGrossCommission = objCommissionCalculator.GetTieredCommission()
                    RefreshCommissionGrid(gridCommission, CDbl(txtSalePrice.Text), Commission, CommissionType.Tiered, argCommissionType)
                ElseIf Commission.IsFixedRate Then
                    mdblTotalGrossCommission = objCommissionCalculator.GetFixedRateCommission()
                    RefreshCommissionGrid(gridCommission, CDbl(txtSalePrice.Text), Commission, CommissionType.FixedRate, argCommissionType)
                ElseIf Commission.IsFlatFee Then
                    mdblTotalGrossCommission = Commission.FlatFee
                    RefreshCommissionGrid(gridCommission, CDbl(txtSalePrice.Text), Commission, CommissionType.FlatFee, argCommissionType)
                End If
            End If
        ElseIf CommissionOnWhat.Listing = argCommissionType Then
            If IsNumeric(txtListingPrice.Text) Then
                Dim objCommissionCalculator As CommissionCalculator
                objCommissionCalculator = New CommissionCalculator(Commission, CDbl(txtListingPrice.Text))

                If Commission.IsTiered Then
                    mdblTotalGrossCommission = objCommissionCalculator.GetTieredCommission()
                    RefreshCommissionGrid(gridCommission, CDbl(txtListingPrice.Text), Commission, CommissionType.Tiered, argCommissionType)
                ElseIf Commission.IsFixedRate Then
                    mdblTotalGrossCommission = objCommissionCalculator.GetFixedRateCommission()
                    RefreshCommissionGrid(gridCommission, CDbl(txtListingPrice.Text), Commission, CommissionType.FixedRate, argCommissionType)
                ElseIf Commission.IsFlatFee Then
                    mdblTotalGrossCommission = Commission.FlatFee
                    RefreshCommissionGrid(gridCommission, CDbl(txtListingPrice.Text), Commission, CommissionType.FlatFee, argCommissionType)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The radio button is chosen with the same precedence as CalculateCommission (tiered, fixed,
    ''' flat); if no flag is set, the radios are left as they were. All rate fields are filled
    ''' whichever structure is active, and the currency combos are selected by value.
    ''' </summary>
    Friend Shared Sub PopulateCommissionUI(ByRef objUI As CommissionRates, _
                                               ByVal Commission As ICommission)
        If Commission.IsTiered Then
            objUI.optTieredRate.Checked = True
        ElseIf Commission.IsFixedRate Then
            objUI.optFixedRate.Checked = True
        ElseIf Commission.IsFlatFee Then
            objUI.optFlatRate.Checked = True
        End If

        objUI.txtTier1Ceiling.Text = Commission.Tier1Ceiling
        objUI.txtTier1Rate.Text = Commission.Tier1Rate
        objUI.txtTier2Rate.Text = Commission.Tier2Rate
        objUI.txtFixedRate.Text = Commission.FixedRate
        objUI.txtFlatRateFee.Text = Commission.FlatFee
        objUI.cboFlatRateFee.SelectedValue = Commission.CurrencyFlat
        objUI.cboCommissionCurrency.SelectedValue = Commission.CurrencyTiered
    End Sub

    ''' <summary>
    ''' Rebuilds the grid from a new DataTable whose rows run: base price, commission lines, gross,
    ''' optional GST and other tax, expenses, fees, net, taxes, total. The gross comes from
    ''' mdblTotalGrossCommission, so CalculateCommission must have set it first.
    ''' </summary>
    Private Overloads Sub RefreshCommissionGrid(ByRef argGridUI As Janus.Windows.GridEX.GridEX, _
                                                ByVal dblBasePrice As Double, _
                                                ByRef Commission As ICommission, _
                                                ByVal CommissionType As CommissionType, _
                                                ByVal CommissionOnWhat As CommissionOnWhat)

        ' The old structure is cleared before new data is bound, so columns and format conditions
        ' are built fresh on each call.
        argGridUI.ClearStructure()

        Dim dblExpenses As Double
        Dim dblTaxes As Double
        Dim dblTax As Double
        Dim dblNetRemuneration As Double
        Dim dblTotalRemuneration As Double
        Dim dblOtherTax As Double

        Dim dtCommissionGrid As DataTable = New DataTable("CommissionGrid")
        Dim dblTier2Ceiling As Double

        ' The amount above the first tier's ceiling: a price of 500,000 with a ceiling of 100,000
        ' leaves 400,000. A price below the ceiling gives a negative value, which later produces
        ' the No Remainder row.
        dblTier2Ceiling = dblBasePrice - Commission.Tier1Ceiling

        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        ' GET EXPENSES
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Select Case CommissionOnWhat
            Case CommissionOnWhat.AllOrNotApplicable
                dblExpenses = Client_HomeInfo.GetExpensesForListing(mobjObjectID, CommissionOnWhat.AllOrNotApplicable)
            Case CommissionOnWhat.Purchase
                dblExpenses = Client_HomeInfo.GetExpensesForListing(mobjObjectID, CommissionOnWhat.Purchase)
            ' Expenses for a sale add the listing's sale-stage and listing-stage expenses
            ' together.
            Case CommissionOnWhat.Sale
                dblExpenses = Client_HomeInfo.GetExpensesForListing(mobjObjectID, CommissionOnWhat.Sale)
                'Now try the listings.  This part is new and untested.
                dblExpenses += Client_HomeInfo.GetExpensesForListing(mobjObjectID, CommissionOnWhat.Listing)
            Case CommissionOnWhat.Listing
                dblExpenses = Client_HomeInfo.GetExpensesForListing(mobjObjectID, CommissionOnWhat.Listing)
        End Select

        dblNetRemuneration = 0
        dblTaxes = 0
        dblTotalRemuneration = 0
        dblTax = 0
        dblOtherTax = 0

        With dtCommissionGrid.Columns
            .AddRange(New DataColumn() {New DataColumn("Description", GetType(String)), _
                                        New DataColumn("Amount", GetType(Double)), _
                                        New DataColumn("Comments", GetType(String))})
        End With

        ' Only Listing is labelled as list price; every other case is treated as a closing price.
        Select Case CommissionOnWhat
            Case CommissionOnWhat.Listing
                dtCommissionGrid.Rows.Add("List Price", dblBasePrice, "Based on List Price")
                lblRemunerationOn.Text = "Commission on Current List Price"
            Case Else
                dtCommissionGrid.Rows.Add("Closing Price", dblBasePrice, "")
                lblRemunerationOn.Text = "Commission on Sale"
        End Select

        Select Case CommissionType
            Case CommissionType.FixedRate
                dtCommissionGrid.Rows.Add("Fixed Rate @ " & Commission.FixedRate & "%", _
                                          mdblTotalGrossCommission, "")
                dtCommissionGrid.Rows.Add("Gross Remuneration", mdblTotalGrossCommission, "")
            Case CommissionType.FlatFee
                dtCommissionGrid.Rows.Add("Flat Fee", mdblTotalGrossCommission, "")
                dtCommissionGrid.Rows.Add("Gross Remuneration", mdblTotalGrossCommission, "")
            Case CommissionType.Tiered
                ' The tier 1 amount is computed from the rate, ceiling and base price, while the
                ' gross row shows the stored total, so the tier rows are informational lines
                ' beside that total.
                dtCommissionGrid.Rows.Add("First " & Format(Commission.Tier1Ceiling, "C") & " @ " & CStr(Commission.Tier1Rate) & "%", _
                                      CommissionCalculator.GetTier1Commission(Commission.Tier1Rate, Commission.Tier1Ceiling, dblBasePrice), "")
                If dblTier2Ceiling >= 0 Then
                    dtCommissionGrid.Rows.Add("Remaining " & Format(dblTier2Ceiling, "C") & " @ " & CStr(Commission.Tier2Rate) & "%", _
         CommissionCalculator.GetTier2Commission(dblTier2Ceiling, Commission.Tier2Rate), "")
                Else
                    dtCommissionGrid.Rows.Add("No Remainder @ " & CStr(Commission.Tier2Rate) & " %", 0.0, "")
                End If
                dtCommissionGrid.Rows.Add("Gross Remuneration", mdblTotalGrossCommission, "")
        End Select

        ' GST and the other tax are shown as amounts on the gross but are not subtracted from net
        ' remuneration; at 5% on a gross of 10,000 the GST row shows 500.
        If frmMain.objCulture.CommissionCalcsIncludeGST Then
            'Gross Remuneration
            dblTax = frmMain.objCulture.CommissionGSTRate / 100 * mdblTotalGrossCommission
            dtCommissionGrid.Rows.Add("GST on Gross @ " & CStr(frmMain.objCulture.CommissionGSTRate) & " %", _
                                      dblTax, "")
        End If

        If frmMain.objCulture.CommissionCalcsIncludeStateProvTax Then
            'Gross Remuneration
            dblOtherTax = frmMain.objCulture.CommissionStateProvTaxRate / 100 * mdblTotalGrossCommission
            dtCommissionGrid.Rows.Add("Other Tax on Gross @ " & CStr(frmMain.objCulture.CommissionStateProvTaxRate) & " %", _
                                      dblOtherTax, "")
        End If

        'Less Expenses
        If frmMain.objCulture.CommissionCalcsIncludeExpenses Then
            dtCommissionGrid.Rows.Add("Less Expenses", dblExpenses, "")
        End If

        'Less Fees
        Dim dblStdFees As Double = 0
        ' Fees are computed only when included; otherwise dblStdFees stays 0. The override option
        ' is passed so the calculation can choose the listing's own fees over the standard ones.
        If frmMain.objCulture.CommissionCalcsIncludeStandardFees Then
            dblStdFees = CommissionCalculator.GetTotalFeesForListing(optOverrideStdFees.Checked, mobjObjectID, mdblTotalGrossCommission)
        End If

        If frmMain.objCulture.CommissionCalcsIncludeStandardFees Then
            dtCommissionGrid.Rows.Add("Less Fees", dblStdFees, "")
        End If
        'Net Remuneration
        dblNetRemuneration = mdblTotalGrossCommission - dblExpenses - dblStdFees

        If frmMain.objCulture.CommissionCalcsIncludeTax Then
            dtCommissionGrid.Rows.Add("Net Remuneration", dblNetRemuneration, "")
        Else
            dtCommissionGrid.Rows.Add("Net Remuneration (Not-Taxable)", dblNetRemuneration, "")
        End If

        ' Continuing that example at a 30% tax rate, taxes are 3,000 and the total is 7,000. When
        ' tax is not included, dblTaxes stays 0 and the total equals net.
        If frmMain.objCulture.CommissionCalcsIncludeTax Then
            'Taxes
            dblTaxes = frmMain.objCulture.CommissionTaxRateDefault / 100 * dblNetRemuneration
            dtCommissionGrid.Rows.Add("Less Taxes @ " & CStr(frmMain.objCulture.CommissionTaxRateDefault) & "%", dblTaxes, "")
        End If

        'Total Rem After Taxes
        dblTotalRemuneration = dblNetRemuneration - dblTaxes

        If frmMain.objCulture.CommissionCalcsIncludeTax Then
            dtCommissionGrid.Rows.Add("Total Remuneration After Taxes", dblTotalRemuneration, "")
        Else
            dtCommissionGrid.Rows.Add("Total Remuneration", dblTotalRemuneration, "")
        End If

        ' RetrieveStructure builds the grid columns from the bound table, so the column settings
        ' below must follow it.
        argGridUI.SetDataBinding(dtCommissionGrid, "")
        argGridUI.RetrieveStructure()

        ' Only Comments can be edited, and it is unbound, so edits there do not go into the
        ' DataTable. Amounts are read-only and shown right-aligned in currency format.
        argGridUI.CurrentTable.Columns("Comments").Bound = False
        argGridUI.CurrentTable.Columns("Comments").EditType = Janus.Windows.GridEX.EditType.TextBox
        argGridUI.CurrentTable.Columns("Amount").EditType = Janus.Windows.GridEX.EditType.NoEdit
        argGridUI.CurrentTable.Columns("Description").EditType = Janus.Windows.GridEX.EditType.NoEdit

        argGridUI.CurrentTable.Columns("Amount").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        argGridUI.CurrentTable.Columns("Amount").FormatString = "C"
        'Bold a number of the column headers.

        ' Create a column object to easily refer to the field 
        ' of interest.
        Dim col As Janus.Windows.GridEX.GridEXColumn = _
        argGridUI.RootTable.Columns("Description")
        ' Format conditions match the Description text, either exactly or by prefix for labels
        ' that end in a rate. A row label changed above must be changed here too, or its styling
        ' is lost.
        Dim f As New Janus.Windows.GridEX.GridEXFormatCondition( _
            col, Janus.Windows.GridEX.ConditionOperator.Equal, "Gross Remuneration")
        ' Modify the format style to show the value in a
        ' bolded font.
        f.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.Equal, "Net Remuneration")
        f.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.Equal, "Net Remuneration (Not-Taxable)")
        f.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.Equal, "Total Remuneration After Taxes")
        f.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.FormatStyle.BackColor = System.Drawing.Color.LightBlue

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.Equal, "Total Remuneration")
        f.FormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.PreviewRowFormatStyle.FontBold = Janus.Windows.GridEX.TriState.True
        f.FormatStyle.BackColor = System.Drawing.Color.LightBlue

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.Equal, "Less Expenses")
        f.FormatStyle.ForeColor = Color.Red

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.BeginsWith, "Less Taxes")
        f.FormatStyle.ForeColor = Color.Red

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.BeginsWith, "GST on Gross")
        f.FormatStyle.ForeColor = Color.Blue

        argGridUI.RootTable.FormatConditions.Add(f)

        f = New Janus.Windows.GridEX.GridEXFormatCondition(col, Janus.Windows.GridEX.ConditionOperator.BeginsWith, "Other Tax on Gross")
        f.FormatStyle.ForeColor = Color.Blue

        argGridUI.RootTable.FormatConditions.Add(f)

    End Sub

    ''' <summary>
    ''' Fills the listing's commission control from its stored LISTING_COMMISSION row when the
    ''' override is on, or from the culture defaults when it is off, then recalculates. If the
    ''' reader is Nothing, the control is left as it was.
    ''' </summary>
    Private Sub LoadClientCommissionTable(ByVal argObjectId As String)
        If mblnUseCustomCommission Then
            Dim objListingCom As New Listing_Commission(frmMain.objCulture)
            Dim dr As System.Data.IDataReader = objListingCom.GetChildRecord("ListingID", argObjectId)
            ' A missing reader leaves the control unchanged and also skips the recalculation at
            ' the end.
            If dr Is Nothing Then Exit Sub
            ' If several rows come back, the last one read wins.
            Do While dr.Read
                objListingCom.CurrencyTiered = DataAccess.DBNz(dr("CurrencyTiered"))
                objListingCom.CurrencyFlat = DataAccess.DBNz(dr("CurrencyFlat"))
                objListingCom.FixedRate = CDbl(dr("FixedRate"))
                objListingCom.FlatFee = CDbl(dr("FlatFee"))
                objListingCom.IsFixedRate = CBool(dr("IsFixedRate"))
                objListingCom.IsFlatFee = CBool(dr("IsFlatFee"))
                objListingCom.IsTiered = CBool(dr("IsTiered"))
                objListingCom.ObjectID = DataAccess.DBNz(dr("ID"))
                objListingCom.Tier1Ceiling = CDbl(dr("Tier1Ceiling"))
                objListingCom.Tier1Rate = CDbl(dr("Tier1Rate"))
                objListingCom.Tier2Rate = CDbl(dr("Tier2Rate"))
            Loop
            dr.Close()
            ' The control is filled before RefreshCommissionCalculations because that method reads
            ' its rates back from the control.
            Me.PopulateCommissionUI(Me.ListingCommissionCtl, objListingCom)
        Else
            Me.PopulateCommissionUI(Me.ListingCommissionCtl, frmMain.objCulture.CommissionDefaults)
        End If
        RefreshCommissionCalculations()
    End Sub

    ''' <summary>
    ''' Replaces the listing's LISTING_HOMEPHOTOS rows with one row per photo in the gallery, in
    ''' gallery order. The photos stay where they are; the rows hold their paths.
    ''' </summary>
    Private Sub SaveImages(ByVal argListingID As String)
        ' Deleting first makes a save replace the listing's photo rows rather than add to them,
        ' and each inserted row gets a fresh GUID as its ID.
        Using objConnection As New OleDb.OleDbConnection(frmMain.objCulture.DatabaseConnString)
            objConnection.Open()
            Using objCommand As New OleDb.OleDbCommand("DELETE FROM LISTING_HOMEPHOTOS WHERE ListingID = ?", objConnection)
                objCommand.Parameters.AddWithValue("?", argListingID)
                objCommand.ExecuteNonQuery()
            End Using
            For Each strPath As String In homePhotos.Images
                Using objCommand As New OleDb.OleDbCommand("INSERT INTO LISTING_HOMEPHOTOS (ID, ListingID, ImageFilePath) VALUES (?, ?, ?)", objConnection)
                    objCommand.Parameters.AddWithValue("?", Guid.NewGuid.ToString)
                    objCommand.Parameters.AddWithValue("?", argListingID)
                    objCommand.Parameters.AddWithValue("?", strPath)
                    objCommand.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Sub ListingCommissionCtl_CommissionParametersChangedEvent() Handles ListingCommissionCtl.CommissionParametersChangedEvent
        ' Any change to the commission control's parameters recalculates the breakdown at once.
        Me.RefreshCommissionCalculations()
    End Sub

    Private Sub chkDoubleEnded_CheckedChanged(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles chkDoubleEnded.CheckedChanged
        ' The double-ended client picker and its button are usable only while the box is checked.
        ' SaveListing still reads lId from the combo's selection either way.
        cboDoubleEndedClient.Enabled = chkDoubleEnded.Checked
        btnOpenDblEndedClient.Enabled = chkDoubleEnded.Checked
    End Sub

    Private Sub btnOpenDblEndedClient_Click(ByVal sender As Object, _
                                            ByVal e As System.EventArgs) Handles btnOpenDblEndedClient.Click
        ' Nothing opens without a selected, non-empty client. The client is opened modally in edit
        ' mode, with its ID taken from the parallel ID list.
        If cboDoubleEndedClient.SelectedIndex = -1 Then Exit Sub
        If cboDoubleEndedClient.SelectedItem = "" Then Exit Sub

        Dim frmClient As frmClientsV2
        frmClient = New frmClientsV2(Nothing, DialogMode.EditExistingRecord, frmMain.tabBaseCollection, mobjDoubleEndedClientIDs(cboDoubleEndedClient.SelectedIndex).ToString, False)
        frmClient.ShowDialog()
    End Sub


    Private Sub btnScheduleNextShowing_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduleNextShowing.Click
        ' The current task ID is passed in so that cancelling keeps it. The returned ID is written
        ' into the listing's values by SaveListing.
        mstrNextShowingTaskID = ScheduleIt(SHOWINGTITLE, SHOWINGHEADER, mstrNextShowingTaskID)
    End Sub

    Private Sub btnScheduleNextOpenHouse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScheduleNextOpenHouse.Click
        mstrNextOpenHouseTaskID = ScheduleIt(OPENHOUSETITLE, OPENHOUSEHEADER, mstrNextOpenHouseTaskID)
    End Sub

    ''' <summary>
    ''' Opens the appointment form on a new appointment and task of the listing's client, titled and
    ''' described for this listing. Returns the new task's ID, or argTaskID when nothing was saved.
    ''' </summary>
    Private Function ScheduleIt(ByVal argTitle As String, ByVal argHeader As String, ByVal argTaskID As String) As String
        ' When a schedule already exists, its appointments are loaded first; if loading fails, the
        ' task ID is returned unchanged and nothing is opened.
        Dim objSchedule As New Janus.Windows.Schedule.Schedule
        If ScheduleHelper.ScheduleExists() AndAlso Not ScheduleHelper.GetAppointments(objSchedule) Then Return argTaskID
        ' Starts at the next full hour: at 14:20, Now.Date.AddHours(15) gives 15:00; at 23:40 it
        ' rolls over to 00:00 of the next day. Each appointment lasts 30 minutes.
        Dim datStart As Date = Now.Date.AddHours(Now.Hour + 1)
        Dim objAppointment As New Janus.Windows.Schedule.ScheduleAppointment(datStart, datStart.AddMinutes(30))
        objAppointment.Text = argTitle
        ' The description is the header followed by the address and MLS number, trimmed so that a
        ' missing part leaves no stray space at either end.
        objAppointment.Description = argHeader & Trim(txtAddress1.Text & " " & txtMLSNumHome.Text)
        objAppointment.SetValue("ClientID", If(mobjClientID, ""))
        objAppointment.SetValue("Category", AppointmentCategories.AppointmentsMeetings)
        Dim frm As New AppointmentForm
        frm.chkCreateTask.Checked = True
        ' The form is asked to create a task with the appointment. Anything other than OK returns
        ' the old ID without saving the schedule.
        If frm.CreateAppointmentForm(objSchedule, datStart, objAppointment.Duration, objAppointment, True) <> DialogResult.OK Then Return argTaskID
        ScheduleHelper.SaveSchedule(objSchedule)
        ' The dialog is marked dirty so the new task ID is saved with the listing.
        mblnDirty = True
        Return objAppointment.Key
    End Function

    Private Sub btnChangePostCodeFormat_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangePostCodeFormat.Click
        ' The picker receives the postal code box and its current mask.
        Dim frm As New frmFormatPickerPostCode(txtPostCode, txtPostCode.Mask)
        frm.ShowDialog()
    End Sub

    Private Sub btnAddImage_Click(ByVal sender As Object, _
                                  ByVal e As System.EventArgs) Handles btnAddImage.Click
        ' An image is added only when a file is picked and confirmed.
        If openImageFile.ShowDialog() = DialogResult.OK Then
            homePhotos.AddImage(openImageFile.FileName)
        End If
    End Sub

    Private Sub btnDeleteImage_Click(ByVal sender As Object, _
                                     ByVal e As System.EventArgs) Handles btnDeleteImage.Click
        homePhotos.DeleteImage(homePhotos.SelectedImage)
    End Sub

    Private Sub btnZoom_Click(ByVal sender As Object, _
                              ByVal e As System.EventArgs) Handles btnZoom.Click
        Dim frm As frmImageViewer
        frm = New frmImageViewer(homePhotos.SelectedImage)
        frm.ShowDialog()
    End Sub

    Private Sub cboListingDate_ValueChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cboListingDate.ValueChanged
        ' After loading, changing the listing date flags the listing commission and moves the
        ' expiry date to 60 days later. Setting the expiry date raises its own ValueChanged, which
        ' sets the same flag.
        If mblnDoneLoading Then
            mblnListingCommissionValueResultsChanged = True
        End If

        If mblnDoneLoading Then
            cboListingExpiryDate.Value = cboListingDate.Value.AddDays(60)
        End If
    End Sub

    Private Sub cboListingExpiryDate_ValueChanged(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles cboListingExpiryDate.ValueChanged
        If mblnDoneLoading Then
            mblnListingCommissionValueResultsChanged = True
        End If
    End Sub

    Private Sub cboSaleDate_ValueChanged(ByVal sender As Object, _
       ByVal e As System.EventArgs) Handles cboSaleDate.ValueChanged
        ' The sale date sets a different flag from the listing dates:
        ' mblnCommissionResultsChanged.
        If mblnDoneLoading Then
            mblnCommissionResultsChanged = True
        End If
    End Sub

    ''' <summary>
    ''' A new client made from "..." is added to the client list and chosen.
    ''' </summary>
    Private Sub btnNewClient_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewClient.Click
        ' Only a confirmed new client reloads the client combo and its parallel IDs, sorted by
        ' last name and then first name. The new client is selected by ID; if the ID is not in the
        ' list, IndexOf gives -1 and nothing is selected. Setting SelectedIndex raises cboClient's
        ' handler, which updates mobjClientID.
        Using frmClient As New frmClientsV2(Nothing, DialogMode.NewRecord, frmMain.tabBaseCollection, Nothing, False)
            If frmClient.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER_HOME", frmMain.objCulture.DatabaseConnString)
            objBO.InitListUI("SELECT ID, LastName & ', ' & FirstName As ClientName FROM CUSTOMER ORDER BY LastName, FirstName;", "ClientName", cboClient, mobjClientIDs, frmMain.objCulture.DatabaseConnString, False)
            cboClient.SelectedIndex = mobjClientIDs.IndexOf(frmClient.ObjectID)
        End Using
    End Sub

    ''' <summary>
    ''' The listing belongs to the client chosen at once, so a showing or open house scheduled before
    ''' saving is the chosen client's.
    ''' </summary>
    Private Sub cboClient_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboClient.SelectedIndexChanged
        ' Ignored when the picker is hidden or the selection is cleared. The client ID is taken
        ' even during loading, but only a change made after loading marks the dialog dirty.
        If Not mblnShowClientUI OrElse cboClient.SelectedIndex < 0 Then Exit Sub
        mobjClientID = mobjClientIDs(cboClient.SelectedIndex).ToString
        If mblnDoneLoading Then mblnDirty = True
    End Sub

    ''' <summary>
    ''' A country chosen after loading lists its own provinces or states, as in the client window.
    ''' </summary>
    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        If Not mblnDoneLoading OrElse cboCountry.SelectedIndex < 0 Then Exit Sub
        ' The province combo and its ID list are reloaded for the chosen country, so a province
        ' picked earlier no longer applies.
        frmClientsV2.ListProvinces(mobjCountryIDs(cboCountry.SelectedIndex).ToString, cboProvState, mobjProvinceIDs)
        mblnDirty = True
    End Sub

    Private Sub homePhotos_PicturesHaveChanged(ByVal ImagesArray As ArrayList) Handles homePhotos.PicturesHaveChanged
        ' Adding or deleting photos after loading marks the dialog dirty so they are saved.
        If mblnDoneLoading Then mblnDirty = True
    End Sub

#Region " Fees on Sale tab "
    ''' <summary>
    ''' New, Edit (or a double-click), Delete and Duplicate Standard Fees on this listing's own fees,
    ''' as in the client window; a new listing is saved before fees are added to it.
    ''' </summary>
    Private Sub FeeCommand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewFee.Click, btnEditFee.Click, gridFees.RowDoubleClick, btnDeleteFee.Click, btnDuplicateStdFees.Click
        ' New and Duplicate need a saved listing whose ID the fees can refer to; declining, or a
        ' failed Save, stops the command. After saving, the dialog switches to EditRecord. Edit,
        ' Delete and a double-click go straight to the command.
        If mobjObjectID Is Nothing AndAlso (sender Is btnNewFee OrElse sender Is btnDuplicateStdFees) Then
            If MessageBox.Show("This Property Listing must be saved before adding Fees to it.  Do you want to save it now?", "Save Property Listing", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes OrElse Not Save() Then Exit Sub
            Mode = DialogMode.EditRecord
        End If
        ' The grid and the commission are refreshed only when the command reports a change, since
        ' fees count toward net remuneration.
        If frmClientsV2.RunFeeCommand(sender, gridFees, FeeType.Listing_Sale, mobjObjectID) Then
            frmClientsV2.RefreshFeesGrid(gridFees, FeeType.Listing_Sale, mobjObjectID, False)
            RefreshCommissionCalculations()
        End If
    End Sub

    Private Sub SetFeesDisabledLabelMessage()
        ' A shared helper shows or disables the fee grid, the label and the buttons according to
        ' the override option.
        frmClientsV2.ShowFeesOverride(optOverrideStdFees.Checked, gridFees, lblFeesDisabled, btnNewFee, btnEditFee, btnDeleteFee, btnDuplicateStdFees)
    End Sub

    Private Sub optOverrideStdFees_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optOverrideStdFees.CheckedChanged
        ' The label and buttons follow the option even while loading; marking the dialog dirty and
        ' recalculating happen only after loading.
        SetFeesDisabledLabelMessage()
        If Not mblnDoneLoading Then Exit Sub
        mblnDirty = True
        RefreshCommissionCalculations()
    End Sub

    Private Sub gridFees_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridFees.FormattingRow
        ' Fee rows are formatted the same way as in the client window.
        frmClientsV2.FormatFeeRow(e)
    End Sub

    Private Sub lblFeesDisabled_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblFeesDisabled.LinkClicked
        ' After the fee settings are shown, the label and the commission are refreshed so they
        ' reflect any change made there.
        frmClientsV2.ShowFeesSettings()
        SetFeesDisabledLabelMessage()
        RefreshCommissionCalculations()
    End Sub
#End Region

End Class
