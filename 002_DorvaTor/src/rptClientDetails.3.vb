' Fills the client details report one reader row at a time. The FetchData handler advances mobjDR,
' copies its columns into the report's text boxes, check boxes and custom-field labels, and
' signals end of data when Read returns False. Field wraps the reader so that nullable columns
' from the joined listing and purchase tables can be formatted or converted without a DBNull
' error. ReportEnd closes mobjDA once the run finishes. Option Strict Off lets the reader's Object
' values be compared, and assigned to Text, without explicit casts.
Option Strict Off

#Region "Namespaces"

Imports DataDynamics.ActiveReports
Imports System.Data.OleDb

#End Region

Partial Public Class rptClientDetails
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region "Class Members"

    ''' <summary>
    ''' A column of the reader, or Nothing where it is null, as the listing's and the purchase's
    ''' columns are for a client who has none: Nothing formats as "" and converts to False.
    ''' </summary>
    Private Function Field(ByVal argName As String) As Object
        ' The reader is indexed by name on each call, so a misspelled column name throws instead
        ' of returning Nothing.
        If IsDBNull(mobjDR(argName)) Then Return Nothing
        Return mobjDR(argName)
    End Function

#End Region

#Region "Events"

    ''' <summary>
    ''' Runs once per detail row and consumes one row from mobjDR, so the report follows the
    ''' reader's row order; nothing here sorts or filters.
    ''' </summary>
    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to True before any box is touched ends the report, so an empty reader yields
        ' no detail rows.
        If Not mobjDR.Read Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' Plain columns use ToString, which gives an empty string for DBNull, so a null value
        ' prints blank. The table-qualified names choose between same-named columns of joined
        ' tables, such as CUSTOMER.EmailAddress here and CUSTOMER_BUYER.EmailAddress for the
        ' lender.
        txtEmail.Text = mobjDR("CUSTOMER.EmailAddress").ToString
        txtTelephone.Text = mobjDR("Telephone").ToString
        ' The space is added unconditionally, so a client with only a first name still gets a
        ' trailing space.
        txtClientName.Text = mobjDR("FirstName").ToString & " " & mobjDR("LastName").ToString
        txtClientNum.Text = mobjDR("ClientNum").ToString
        txtAddress1.Text = mobjDR("Address1").ToString
        txtAddress2.Text = mobjDR("Address2").ToString
        txtCity.Text = mobjDR("CUSTOMER.City").ToString
        txtProvState.Text = mobjDR("Province.Name").ToString
        txtPostcode.Text = mobjDR("CUSTOMER.PostCode").ToString
        txtCountry.Text = mobjDR("Country.Name").ToString
        txtCellular.Text = mobjDR("Cellular").ToString
        txtFax.Text = mobjDR("FaxNumber").ToString
        txtCompanyEmployer.Text = CStr(Field("EmployerCompany"))
        ' Dates and amounts go through Field and Format, so month names and the currency symbol
        ' follow the current culture, and a null DateOfBirth or Salary prints blank.
        txtDateOfBirth.Text = Format(Field("DateOfBirth"), "dd-MMM-yyyy")
        txtSalary.Text = Format(Field("Salary"), "C")
        txtPayFreq.Text = mobjDR("PayFreqName").ToString
        txtType.Text = mobjDR("TypeDescr").ToString

        ' ActiveFlag and HotProspect are never null; the other flags come from the joined listing
        ' and purchase, and read as False where the client has none.
        If CBool(mobjDR("ActiveFlag")) Then
            txtIsActive.Text = "Yes"
        Else
            txtIsActive.Text = "No"
        End If

        If CBool(mobjDR("HotProspect")) Then
            txtIsHotProspect.Text = "Yes"
        Else
            txtIsHotProspect.Text = "No"
        End If

        ' Listed takes precedence over sold. A row with both CurrentlyListed and CurrentlySold
        ' true checks only chkCurrentlyListed, so the two boxes are never both checked.
        If CBool(Field("CurrentlyListed")) Then
            chkCurrentlyListed.Checked = True
            chkCurrentlySold.Checked = False
        ElseIf CBool(Field("CurrentlySold")) Then
            chkCurrentlySold.Checked = True
            chkCurrentlyListed.Checked = False
        Else
            chkCurrentlyListed.Checked = False
            chkCurrentlySold.Checked = False
        End If

        txtLenderEmail.Text = mobjDR("CUSTOMER_BUYER.EmailAddress").ToString
        txtLenderTelephone.Text = mobjDR("BusinessTelephone").ToString
        txtLenderFax.Text = mobjDR("BusinessFax").ToString

        If CBool(Field("IsPurchased")) Then
            chkPurchasedCompleted.Checked = True
        Else
            chkPurchasedCompleted.Checked = False
        End If

        txtRegion.Text = DataAccess.DBNz(mobjDR("NeighbourhoodLevel1Name"))
        txtNeighbourhood.Text = DataAccess.DBNz(mobjDR("NeighbourhoodLevel2Name"))
        txtPropertyType.Text = mobjDR("PROPERTYTYPE.PropertyType").ToString
        txtHomeStyle.Text = mobjDR("HOMESTYLE.HomeStyle").ToString
        txtYearBuilt.Text = mobjDR("YearBuilt").ToString
        txtMLSNum.Text = mobjDR("MLSNumbers").ToString

        If CBool(Field("PrimaryResidence")) Then
            txtPrimaryResidence.Text = "Yes"
        Else
            txtPrimaryResidence.Text = "No"
        End If

        If CBool(Field("IsDoubleEnded")) Then
            txtDoubleEnded.Text = "Yes"
            ' The other client's name is not in this row, so a separate lookup runs for each
            ' double-ended row. It queries CUSTOMER with a criterion on ID, built from
            ' DoubleEndedClientID wrapped in double quotes, over frmMain's connection string.
            txtProspectiveBuyerName.Text = Culture.GetTextField("CUSTOMER", "FirstName & ' ' & LastName AS CName", "ID = """ & mobjDR("DoubleEndedClientID").ToString & """", frmMain.objCulture.DatabaseConnString, "CName", "")
        Else
            txtDoubleEnded.Text = "No"
            ' Cleared explicitly so that a name found for an earlier row does not remain on this
            ' one.
            txtProspectiveBuyerName.Text = ""
        End If
        txtSquareFootage.Text = mobjDR("SquareFootage").ToString
        txtNumBedrooms.Text = mobjDR("NumBedrooms").ToString
        txtNumBathroomsFull.Text = mobjDR("NumFullBath").ToString
        txtNumBathroomsHalf.Text = mobjDR("NumHalfBath").ToString
        txtNumFireplaces.Text = mobjDR("NumFireplaces").ToString
        txtLotSize.Text = mobjDR("CUSTOMER_HOME.LotSize").ToString
        txtPool.Text = mobjDR("Pool").ToString
        txtHeatingType.Text = mobjDR("HeatType").ToString
        txtAirConditioning.Text = mobjDR("AirCondType").ToString
        txtBasementType.Text = mobjDR("BasementType").ToString
        txtParkingType.Text = mobjDR("PARKINGTYPE.ParkingType").ToString
        txtGenCond.Text = mobjDR("Condition").ToString
        txtLegalRelationship.Text = mobjDR("LegalRelationship").ToString
        txtMovingTo.Text = mobjDR("MovingTo").ToString
        txtPlanningToSell.Text = mobjDR("PlanningToSell").ToString
        txtListingPrice.Text = Format(Field("ListingPrice"), "C")
        txtListingDate.Text = Format(Field("HomeListingDate"), "dd-MMM-yyyy")
        txtDateOfSale.Text = Format(Field("HomeSaleDate"), "dd-MMM-yyyy")
        txtSalePrice.Text = Format(Field("HomeSalePrice"), "C")
        txtSaleNotes.Text = mobjDR("HomeSaleNotes").ToString
        txtPrimaryCity.Text = mobjDR("PrimaryCity").ToString
        txtPrimaryProvState.Text = mobjDR("PROVINCE_1.Name").ToString
        txtSecondaryCity.Text = mobjDR("SecondaryCity").ToString
        txtSecondaryProvState.Text = mobjDR("PROVINCE_2.Name").ToString
        txtBuyerNeighbourhood.Text = mobjDR("Neighbourhood").ToString
        txtMinBedrooms.Text = mobjDR("MinBedrooms").ToString
        txtMLSNumbers.Text = mobjDR("MLSAreas").ToString
        txtSchoolDistrict.Text = mobjDR("SchoolDistrict").ToString

        If CBool(Field("Prequalified")) Then
            txtPrequalified.Text = "Yes"
        Else
            txtPrequalified.Text = "No"
        End If

        txtLenderCompany.Text = mobjDR("CompanyName").ToString
        txtLenderAddress.Text = mobjDR("CompanyAddress").ToString
        txtLenderContactName.Text = mobjDR("LoanOfficerName").ToString
        ' Each bound is formatted separately, so a null MinPrice prints blank while MaxPrice still
        ' shows.
        txtMinPrice.Text = Format(Field("MinPrice"), "C")
        txtMaxPrice.Text = Format(Field("MaxPrice"), "C")
        txtBuyerPropertyType.Text = mobjDR("PROPERTYTYPE_1.PropertyType").ToString
        txtBuyerHomeStyle.Text = mobjDR("HOMESTYLE_1.HomeStyle").ToString
        txtBuyerLotSize.Text = mobjDR("CUSTOMER_BUYER.LotSize").ToString
        txtBuyerSquareFootage.Text = mobjDR("SquareFeet").ToString
        txtParking.Text = mobjDR("PARKINGTYPE_1.ParkingType").ToString
        txtRentOrOwn.Text = mobjDR("RentOrOwn").ToString
        txtPlanningToBuy.Text = mobjDR("PlanningToBuy").ToString
        txtMinBathroomsFull.Text = mobjDR("MinFullBathrooms").ToString
        txtMinBedroomsHalf.Text = mobjDR("MinHalfBathrooms").ToString
        txtPurchaseDate.Text = Format(Field("PurchaseDate"), "dd-MMM-yyyy")
        txtPurchasePrice.Text = Format(Field("PurchasePrice"), "C")
        txtPurchaseNotes.Text = mobjDR("HomePurchaseNotes").ToString
        txtBuyerNotes.Text = mobjDR("BuyerNotes").ToString

        txtLenderFax.Text = mobjDR("BusinessFax").ToString
        txtLenderTelephone.Text = mobjDR("BusinessTelephone").ToString
        txtLenderEmail.Text = mobjDR("CUSTOMER_BUYER.EmailAddress").ToString

        txtOtherNotes.Text = DataAccess.DBNz(mobjDR("Notes"))

        ' The captions come from the culture's custom-field settings rather than the row, so every
        ' detail row shows the same labels.
        lblCustomDate1.Text = frmMain.objCulture.CustomFields.Date1
        lblCustomDate2.Text = frmMain.objCulture.CustomFields.Date2
        lblCustomDate3.Text = frmMain.objCulture.CustomFields.Date3
        lblCustomText1.Text = frmMain.objCulture.CustomFields.Text1
        lblCustomText2.Text = frmMain.objCulture.CustomFields.Text2
        lblCustomText3.Text = frmMain.objCulture.CustomFields.Text3
        lblCustomText4.Text = frmMain.objCulture.CustomFields.Text4
        lblCustomText5.Text = frmMain.objCulture.CustomFields.Text5

        ' Each custom date and text box is assigned when its column is not null, and cleared when
        ' it is, so a previous record's value never carries over.
        If Not IsDBNull(mobjDR("Date1")) Then
            ' A date equal to Culture.MAGICNULLDATE counts as no date and prints blank. Other
            ' dates use the month-first MMM-dd-yyyy format, unlike the day-first dd-MMM-yyyy used
            ' above. IIf evaluates both branches, so CDate and Format run even for the
            ' MAGICNULLDATE value.
            txtCustomDate1.Text = IIf(mobjDR("Date1") = Culture.MAGICNULLDATE, "", Format(CDate(mobjDR("Date1")), "MMM-dd-yyyy"))
        Else
            txtCustomDate1.Text = ""
        End If

        If Not IsDBNull(mobjDR("Date2")) Then
            txtCustomDate2.Text = IIf(mobjDR("Date2") = Culture.MAGICNULLDATE, "", Format(CDate(mobjDR("Date2")), "MMM-dd-yyyy"))
        Else
            txtCustomDate2.Text = ""
        End If

        If Not IsDBNull(mobjDR("Date3")) Then
            txtCustomDate3.Text = IIf(mobjDR("Date3") = Culture.MAGICNULLDATE, "", Format(CDate(mobjDR("Date3")), "MMM-dd-yyyy"))
        Else
            txtCustomDate3.Text = ""
        End If

        ' The custom text columns get the same explicit null check as the dates, although ToString
        ' alone would already return an empty string for DBNull.
        If Not IsDBNull(mobjDR("Text1")) Then
            txtCustomText1.Text = mobjDR("Text1").ToString
        Else
            txtCustomText1.Text = ""
        End If

        If Not IsDBNull(mobjDR("Text2")) Then
            txtCustomText2.Text = mobjDR("Text2").ToString
        Else
            txtCustomText2.Text = ""
        End If

        If Not IsDBNull(mobjDR("Text3")) Then
            txtCustomText3.Text = mobjDR("Text3").ToString
        Else
            txtCustomText3.Text = ""
        End If

        If Not IsDBNull(mobjDR("Text4")) Then
            txtCustomText4.Text = mobjDR("Text4").ToString
        Else
            txtCustomText4.Text = ""
        End If

        If Not IsDBNull(mobjDR("Text5")) Then
            txtCustomText5.Text = mobjDR("Text5").ToString
        Else
            txtCustomText5.Text = ""
        End If

        ' Tells the report that a row was produced, so it prints the detail section and calls
        ' FetchData again.
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' Runs once after the last row. The Is Nothing check skips Close when mobjDA was never
    ''' assigned, and clearing the field means a repeated ReportEnd finds Nothing and closes
    ''' nothing.
    ''' </summary>
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If
        mobjDA = Nothing
    End Sub

#End Region

End Class
