Partial Public Class rptClientDetails
    Inherits DataDynamics.ActiveReports.ActiveReport3

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.txtClientName = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress1 = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress2 = New DataDynamics.ActiveReports.TextBox
        Me.txtCity = New DataDynamics.ActiveReports.TextBox
        Me.txtProvState = New DataDynamics.ActiveReports.TextBox
        Me.txtTelephone = New DataDynamics.ActiveReports.TextBox
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.txtClientNum = New DataDynamics.ActiveReports.TextBox
        Me.txtPostcode = New DataDynamics.ActiveReports.TextBox
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.txtEmail = New DataDynamics.ActiveReports.TextBox
        Me.txtCountry = New DataDynamics.ActiveReports.TextBox
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.txtCellular = New DataDynamics.ActiveReports.TextBox
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.txtDateOfBirth = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.txtSalary = New DataDynamics.ActiveReports.TextBox
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtPayFreq = New DataDynamics.ActiveReports.TextBox
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.txtType = New DataDynamics.ActiveReports.TextBox
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.txtIsActive = New DataDynamics.ActiveReports.TextBox
        Me.txtIsHotProspect = New DataDynamics.ActiveReports.TextBox
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Label14 = New DataDynamics.ActiveReports.Label
        Me.Label15 = New DataDynamics.ActiveReports.Label
        Me.Label18 = New DataDynamics.ActiveReports.Label
        Me.Label19 = New DataDynamics.ActiveReports.Label
        Me.Label20 = New DataDynamics.ActiveReports.Label
        Me.Label21 = New DataDynamics.ActiveReports.Label
        Me.Label22 = New DataDynamics.ActiveReports.Label
        Me.Label23 = New DataDynamics.ActiveReports.Label
        Me.Label24 = New DataDynamics.ActiveReports.Label
        Me.Label25 = New DataDynamics.ActiveReports.Label
        Me.Label26 = New DataDynamics.ActiveReports.Label
        Me.Label27 = New DataDynamics.ActiveReports.Label
        Me.Label28 = New DataDynamics.ActiveReports.Label
        Me.Label29 = New DataDynamics.ActiveReports.Label
        Me.Label30 = New DataDynamics.ActiveReports.Label
        Me.Label31 = New DataDynamics.ActiveReports.Label
        Me.Label32 = New DataDynamics.ActiveReports.Label
        Me.Label33 = New DataDynamics.ActiveReports.Label
        Me.Label34 = New DataDynamics.ActiveReports.Label
        Me.Label16 = New DataDynamics.ActiveReports.Label
        Me.Label17 = New DataDynamics.ActiveReports.Label
        Me.Label35 = New DataDynamics.ActiveReports.Label
        Me.Label36 = New DataDynamics.ActiveReports.Label
        Me.Label37 = New DataDynamics.ActiveReports.Label
        Me.Label38 = New DataDynamics.ActiveReports.Label
        Me.Label39 = New DataDynamics.ActiveReports.Label
        Me.Label40 = New DataDynamics.ActiveReports.Label
        Me.Label41 = New DataDynamics.ActiveReports.Label
        Me.Label42 = New DataDynamics.ActiveReports.Label
        Me.Label43 = New DataDynamics.ActiveReports.Label
        Me.Label44 = New DataDynamics.ActiveReports.Label
        Me.Label45 = New DataDynamics.ActiveReports.Label
        Me.Label46 = New DataDynamics.ActiveReports.Label
        Me.Label47 = New DataDynamics.ActiveReports.Label
        Me.Label48 = New DataDynamics.ActiveReports.Label
        Me.Label49 = New DataDynamics.ActiveReports.Label
        Me.Label50 = New DataDynamics.ActiveReports.Label
        Me.Label51 = New DataDynamics.ActiveReports.Label
        Me.Label52 = New DataDynamics.ActiveReports.Label
        Me.Label53 = New DataDynamics.ActiveReports.Label
        Me.Label54 = New DataDynamics.ActiveReports.Label
        Me.Label55 = New DataDynamics.ActiveReports.Label
        Me.Label56 = New DataDynamics.ActiveReports.Label
        Me.txtPurchasePrice = New DataDynamics.ActiveReports.TextBox
        Me.txtPurchaseNotes = New DataDynamics.ActiveReports.TextBox
        Me.Label74 = New DataDynamics.ActiveReports.Label
        Me.txtPlanningToSell = New DataDynamics.ActiveReports.TextBox
        Me.txtMLSNum = New DataDynamics.ActiveReports.TextBox
        Me.PageBreak1 = New DataDynamics.ActiveReports.PageBreak
        Me.Label75 = New DataDynamics.ActiveReports.Label
        Me.txtBuyerNotes = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomText1 = New DataDynamics.ActiveReports.Label
        Me.txtCustomText2 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomText2 = New DataDynamics.ActiveReports.Label
        Me.txtCustomText3 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomText3 = New DataDynamics.ActiveReports.Label
        Me.txtCustomText4 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomText4 = New DataDynamics.ActiveReports.Label
        Me.txtCustomText5 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomText5 = New DataDynamics.ActiveReports.Label
        Me.txtCustomText1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomDate1 = New DataDynamics.ActiveReports.Label
        Me.txtCustomDate1 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomDate2 = New DataDynamics.ActiveReports.Label
        Me.txtCustomDate2 = New DataDynamics.ActiveReports.TextBox
        Me.lblCustomDate3 = New DataDynamics.ActiveReports.Label
        Me.txtCustomDate3 = New DataDynamics.ActiveReports.TextBox
        Me.Label76 = New DataDynamics.ActiveReports.Label
        Me.txtOtherNotes = New DataDynamics.ActiveReports.TextBox
        Me.Label77 = New DataDynamics.ActiveReports.Label
        Me.Label78 = New DataDynamics.ActiveReports.Label
        Me.txtFax = New DataDynamics.ActiveReports.TextBox
        Me.Label79 = New DataDynamics.ActiveReports.Label
        Me.txtCompanyEmployer = New DataDynamics.ActiveReports.TextBox
        Me.Label57 = New DataDynamics.ActiveReports.Label
        Me.Label58 = New DataDynamics.ActiveReports.Label
        Me.Label59 = New DataDynamics.ActiveReports.Label
        Me.chkCurrentlyListed = New DataDynamics.ActiveReports.CheckBox
        Me.chkCurrentlySold = New DataDynamics.ActiveReports.CheckBox
        Me.Label60 = New DataDynamics.ActiveReports.Label
        Me.Label61 = New DataDynamics.ActiveReports.Label
        Me.Label62 = New DataDynamics.ActiveReports.Label
        Me.Label63 = New DataDynamics.ActiveReports.Label
        Me.Label64 = New DataDynamics.ActiveReports.Label
        Me.Label65 = New DataDynamics.ActiveReports.Label
        Me.Label66 = New DataDynamics.ActiveReports.Label
        Me.Label67 = New DataDynamics.ActiveReports.Label
        Me.Label68 = New DataDynamics.ActiveReports.Label
        Me.txtLenderEmail = New DataDynamics.ActiveReports.TextBox
        Me.txtLenderTelephone = New DataDynamics.ActiveReports.TextBox
        Me.Label69 = New DataDynamics.ActiveReports.Label
        Me.txtLenderFax = New DataDynamics.ActiveReports.TextBox
        Me.Label70 = New DataDynamics.ActiveReports.Label
        Me.chkPurchasedCompleted = New DataDynamics.ActiveReports.CheckBox
        Me.Label71 = New DataDynamics.ActiveReports.Label
        Me.Label72 = New DataDynamics.ActiveReports.Label
        Me.Label73 = New DataDynamics.ActiveReports.Label
        Me.txtRegion = New DataDynamics.ActiveReports.TextBox
        Me.txtNeighbourhood = New DataDynamics.ActiveReports.TextBox
        Me.txtPropertyType = New DataDynamics.ActiveReports.TextBox
        Me.txtHomeStyle = New DataDynamics.ActiveReports.TextBox
        Me.txtYearBuilt = New DataDynamics.ActiveReports.TextBox
        Me.txtPrimaryResidence = New DataDynamics.ActiveReports.TextBox
        Me.txtDoubleEnded = New DataDynamics.ActiveReports.TextBox
        Me.txtProspectiveBuyerName = New DataDynamics.ActiveReports.TextBox
        Me.txtSquareFootage = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBedrooms = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBathroomsFull = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBathroomsHalf = New DataDynamics.ActiveReports.TextBox
        Me.txtNumFireplaces = New DataDynamics.ActiveReports.TextBox
        Me.txtLotSize = New DataDynamics.ActiveReports.TextBox
        Me.txtPool = New DataDynamics.ActiveReports.TextBox
        Me.txtHeatingType = New DataDynamics.ActiveReports.TextBox
        Me.txtAirConditioning = New DataDynamics.ActiveReports.TextBox
        Me.txtBasementType = New DataDynamics.ActiveReports.TextBox
        Me.txtParkingType = New DataDynamics.ActiveReports.TextBox
        Me.txtGenCond = New DataDynamics.ActiveReports.TextBox
        Me.txtLegalRelationship = New DataDynamics.ActiveReports.TextBox
        Me.txtMovingTo = New DataDynamics.ActiveReports.TextBox
        Me.txtListingPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtListingDate = New DataDynamics.ActiveReports.TextBox
        Me.txtDateOfSale = New DataDynamics.ActiveReports.TextBox
        Me.txtSalePrice = New DataDynamics.ActiveReports.TextBox
        Me.txtSaleNotes = New DataDynamics.ActiveReports.TextBox
        Me.txtPrimaryCity = New DataDynamics.ActiveReports.TextBox
        Me.txtPrimaryProvState = New DataDynamics.ActiveReports.TextBox
        Me.txtSecondaryCity = New DataDynamics.ActiveReports.TextBox
        Me.txtSecondaryProvState = New DataDynamics.ActiveReports.TextBox
        Me.txtBuyerNeighbourhood = New DataDynamics.ActiveReports.TextBox
        Me.txtMinBedrooms = New DataDynamics.ActiveReports.TextBox
        Me.txtMLSNumbers = New DataDynamics.ActiveReports.TextBox
        Me.txtSchoolDistrict = New DataDynamics.ActiveReports.TextBox
        Me.txtPrequalified = New DataDynamics.ActiveReports.TextBox
        Me.txtLenderCompany = New DataDynamics.ActiveReports.TextBox
        Me.txtLenderAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtLenderContactName = New DataDynamics.ActiveReports.TextBox
        Me.txtMinPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtMaxPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtBuyerPropertyType = New DataDynamics.ActiveReports.TextBox
        Me.txtBuyerHomeStyle = New DataDynamics.ActiveReports.TextBox
        Me.txtBuyerLotSize = New DataDynamics.ActiveReports.TextBox
        Me.txtBuyerSquareFootage = New DataDynamics.ActiveReports.TextBox
        Me.txtParking = New DataDynamics.ActiveReports.TextBox
        Me.txtRentOrOwn = New DataDynamics.ActiveReports.TextBox
        Me.txtPlanningToBuy = New DataDynamics.ActiveReports.TextBox
        Me.txtMinBathroomsFull = New DataDynamics.ActiveReports.TextBox
        Me.txtMinBedroomsHalf = New DataDynamics.ActiveReports.TextBox
        Me.txtPurchaseDate = New DataDynamics.ActiveReports.TextBox
        '
        'PageHeader1: the title band, the run date and a rule
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label5, Me.dtmRunTime, Me.Line1})
        Me.PageHeader1.Height = 0.5!
        Me.PageHeader1.Name = "PageHeader1"
        Me.Shape1.BackColor = System.Drawing.Color.LightGray
        Me.Shape1.LineColor = System.Drawing.Color.LightGray
        Me.Shape1.Size = New System.Drawing.SizeF(7.5!, 0.3!)
        Me.Label5.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.PointF(0.1!, 0.05!)
        Me.Label5.Size = New System.Drawing.SizeF(4.0!, 0.2!)
        Me.Label5.Text = "CLIENT DETAILS"
        Me.dtmRunTime.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.dtmRunTime.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.dtmRunTime.FormatString = "{RunDateTime:d-MMM-yyyy}"
        Me.dtmRunTime.Location = New System.Drawing.PointF(5.5!, 0.05!)
        Me.dtmRunTime.Size = New System.Drawing.SizeF(1.9!, 0.2!)
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.4!
        Me.Line1.Y2 = 0.4!
        '
        'Detail1: each value with its caption, two to a row
        '
        Me.txtClientName.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtClientName.Location = New System.Drawing.PointF(1.4!, 0.0!)
        Me.txtClientName.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtAddress1.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtAddress1.Location = New System.Drawing.PointF(5.15!, 0.0!)
        Me.txtAddress1.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtAddress2.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtAddress2.Location = New System.Drawing.PointF(1.4!, 0.2!)
        Me.txtAddress2.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtCity.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCity.Location = New System.Drawing.PointF(5.15!, 0.2!)
        Me.txtCity.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtProvState.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtProvState.Location = New System.Drawing.PointF(1.4!, 0.4!)
        Me.txtProvState.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtTelephone.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtTelephone.Location = New System.Drawing.PointF(5.15!, 0.4!)
        Me.txtTelephone.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label11.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.PointF(0.0!, 0.6!)
        Me.Label11.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label11.Text = "Client Num:"
        Me.txtClientNum.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtClientNum.Location = New System.Drawing.PointF(1.4!, 0.6!)
        Me.txtClientNum.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtPostcode.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPostcode.Location = New System.Drawing.PointF(5.15!, 0.6!)
        Me.txtPostcode.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtEmail.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtEmail.Location = New System.Drawing.PointF(1.4!, 0.8!)
        Me.txtEmail.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.txtCountry.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCountry.Location = New System.Drawing.PointF(5.15!, 0.8!)
        Me.txtCountry.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.PointF(0.0!, 1.0!)
        Me.Label2.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label2.Text = "Cellular:"
        Me.txtCellular.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCellular.Location = New System.Drawing.PointF(1.4!, 1.0!)
        Me.txtCellular.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.PointF(3.75!, 1.0!)
        Me.Label4.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label4.Text = "Date Of Birth:"
        Me.txtDateOfBirth.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtDateOfBirth.Location = New System.Drawing.PointF(5.15!, 1.0!)
        Me.txtDateOfBirth.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label7.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.PointF(0.0!, 1.2!)
        Me.Label7.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label7.Text = "Salary:"
        Me.txtSalary.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSalary.Location = New System.Drawing.PointF(1.4!, 1.2!)
        Me.txtSalary.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label9.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.PointF(3.75!, 1.2!)
        Me.Label9.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label9.Text = "Pay Freq:"
        Me.txtPayFreq.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPayFreq.Location = New System.Drawing.PointF(5.15!, 1.2!)
        Me.txtPayFreq.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.PointF(0.0!, 1.4!)
        Me.Label6.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label6.Text = "Type:"
        Me.txtType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtType.Location = New System.Drawing.PointF(1.4!, 1.4!)
        Me.txtType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label12.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.PointF(3.75!, 1.4!)
        Me.Label12.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label12.Text = "Is Active:"
        Me.txtIsActive.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtIsActive.Location = New System.Drawing.PointF(5.15!, 1.4!)
        Me.txtIsActive.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label10.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.PointF(0.0!, 1.6!)
        Me.Label10.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label10.Text = "Is Hot Prospect:"
        Me.txtIsHotProspect.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtIsHotProspect.Location = New System.Drawing.PointF(1.4!, 1.6!)
        Me.txtIsHotProspect.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label56.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label56.Location = New System.Drawing.PointF(3.75!, 1.6!)
        Me.Label56.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label56.Text = "Purchase Price:"
        Me.txtPurchasePrice.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPurchasePrice.Location = New System.Drawing.PointF(5.15!, 1.6!)
        Me.txtPurchasePrice.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label55.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label55.Location = New System.Drawing.PointF(0.0!, 1.8!)
        Me.Label55.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label55.Text = "Purchase Notes:"
        Me.txtPurchaseNotes.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPurchaseNotes.Location = New System.Drawing.PointF(1.4!, 1.8!)
        Me.txtPurchaseNotes.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label74.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label74.Location = New System.Drawing.PointF(3.75!, 1.8!)
        Me.Label74.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label74.Text = "Planning To Sell:"
        Me.txtPlanningToSell.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPlanningToSell.Location = New System.Drawing.PointF(5.15!, 1.8!)
        Me.txtPlanningToSell.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label54.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label54.Location = New System.Drawing.PointF(0.0!, 2.0!)
        Me.Label54.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label54.Text = "MLS Num:"
        Me.txtMLSNum.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMLSNum.Location = New System.Drawing.PointF(1.4!, 2.0!)
        Me.txtMLSNum.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label75.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label75.Location = New System.Drawing.PointF(3.75!, 2.0!)
        Me.Label75.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label75.Text = "Buyer Notes:"
        Me.txtBuyerNotes.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerNotes.Location = New System.Drawing.PointF(5.15!, 2.0!)
        Me.txtBuyerNotes.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomText2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomText2.Location = New System.Drawing.PointF(0.0!, 2.2!)
        Me.lblCustomText2.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomText2.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomText2.Location = New System.Drawing.PointF(1.4!, 2.2!)
        Me.txtCustomText2.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomText3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomText3.Location = New System.Drawing.PointF(3.75!, 2.2!)
        Me.lblCustomText3.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomText3.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomText3.Location = New System.Drawing.PointF(5.15!, 2.2!)
        Me.txtCustomText3.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomText4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomText4.Location = New System.Drawing.PointF(0.0!, 2.4!)
        Me.lblCustomText4.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomText4.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomText4.Location = New System.Drawing.PointF(1.4!, 2.4!)
        Me.txtCustomText4.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomText5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomText5.Location = New System.Drawing.PointF(3.75!, 2.4!)
        Me.lblCustomText5.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomText5.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomText5.Location = New System.Drawing.PointF(5.15!, 2.4!)
        Me.txtCustomText5.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomText1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomText1.Location = New System.Drawing.PointF(0.0!, 2.6!)
        Me.lblCustomText1.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomText1.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomText1.Location = New System.Drawing.PointF(1.4!, 2.6!)
        Me.txtCustomText1.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomDate1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomDate1.Location = New System.Drawing.PointF(3.75!, 2.6!)
        Me.lblCustomDate1.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomDate1.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomDate1.Location = New System.Drawing.PointF(5.15!, 2.6!)
        Me.txtCustomDate1.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomDate2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomDate2.Location = New System.Drawing.PointF(0.0!, 2.8!)
        Me.lblCustomDate2.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomDate2.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomDate2.Location = New System.Drawing.PointF(1.4!, 2.8!)
        Me.txtCustomDate2.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.lblCustomDate3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblCustomDate3.Location = New System.Drawing.PointF(3.75!, 2.8!)
        Me.lblCustomDate3.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.txtCustomDate3.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCustomDate3.Location = New System.Drawing.PointF(5.15!, 2.8!)
        Me.txtCustomDate3.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label76.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label76.Location = New System.Drawing.PointF(0.0!, 3.0!)
        Me.Label76.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label76.Text = "Other Notes:"
        Me.txtOtherNotes.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtOtherNotes.Location = New System.Drawing.PointF(1.4!, 3.0!)
        Me.txtOtherNotes.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label78.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label78.Location = New System.Drawing.PointF(3.75!, 3.0!)
        Me.Label78.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label78.Text = "Fax:"
        Me.txtFax.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtFax.Location = New System.Drawing.PointF(5.15!, 3.0!)
        Me.txtFax.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label79.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label79.Location = New System.Drawing.PointF(0.0!, 3.2!)
        Me.Label79.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label79.Text = "Company Employer:"
        Me.txtCompanyEmployer.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtCompanyEmployer.Location = New System.Drawing.PointF(1.4!, 3.2!)
        Me.txtCompanyEmployer.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.chkCurrentlyListed.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.chkCurrentlyListed.Location = New System.Drawing.PointF(3.75!, 3.2!)
        Me.chkCurrentlyListed.Size = New System.Drawing.SizeF(3.7!, 0.2!)
        Me.chkCurrentlyListed.Text = "Currently Listed"
        Me.chkCurrentlySold.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.chkCurrentlySold.Location = New System.Drawing.PointF(0.0!, 3.4!)
        Me.chkCurrentlySold.Size = New System.Drawing.SizeF(3.7!, 0.2!)
        Me.chkCurrentlySold.Text = "Currently Sold"
        Me.Label68.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label68.Location = New System.Drawing.PointF(3.75!, 3.4!)
        Me.Label68.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label68.Text = "Lender Email:"
        Me.txtLenderEmail.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderEmail.Location = New System.Drawing.PointF(5.15!, 3.4!)
        Me.txtLenderEmail.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label67.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label67.Location = New System.Drawing.PointF(0.0!, 3.6!)
        Me.Label67.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label67.Text = "Lender Telephone:"
        Me.txtLenderTelephone.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderTelephone.Location = New System.Drawing.PointF(1.4!, 3.6!)
        Me.txtLenderTelephone.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label69.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label69.Location = New System.Drawing.PointF(3.75!, 3.6!)
        Me.Label69.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label69.Text = "Lender Fax:"
        Me.txtLenderFax.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderFax.Location = New System.Drawing.PointF(5.15!, 3.6!)
        Me.txtLenderFax.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.chkPurchasedCompleted.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.chkPurchasedCompleted.Location = New System.Drawing.PointF(0.0!, 3.8!)
        Me.chkPurchasedCompleted.Size = New System.Drawing.SizeF(3.7!, 0.2!)
        Me.chkPurchasedCompleted.Text = "Purchased Completed"
        Me.Label73.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label73.Location = New System.Drawing.PointF(3.75!, 3.8!)
        Me.Label73.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label73.Text = "Region:"
        Me.txtRegion.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtRegion.Location = New System.Drawing.PointF(5.15!, 3.8!)
        Me.txtRegion.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label72.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label72.Location = New System.Drawing.PointF(0.0!, 4.0!)
        Me.Label72.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label72.Text = "Neighbourhood:"
        Me.txtNeighbourhood.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtNeighbourhood.Location = New System.Drawing.PointF(1.4!, 4.0!)
        Me.txtNeighbourhood.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label71.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label71.Location = New System.Drawing.PointF(3.75!, 4.0!)
        Me.Label71.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label71.Text = "Property Type:"
        Me.txtPropertyType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPropertyType.Location = New System.Drawing.PointF(5.15!, 4.0!)
        Me.txtPropertyType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label70.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label70.Location = New System.Drawing.PointF(0.0!, 4.2!)
        Me.Label70.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label70.Text = "Home Style:"
        Me.txtHomeStyle.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtHomeStyle.Location = New System.Drawing.PointF(1.4!, 4.2!)
        Me.txtHomeStyle.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label66.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label66.Location = New System.Drawing.PointF(3.75!, 4.2!)
        Me.Label66.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label66.Text = "Year Built:"
        Me.txtYearBuilt.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtYearBuilt.Location = New System.Drawing.PointF(5.15!, 4.2!)
        Me.txtYearBuilt.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label65.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label65.Location = New System.Drawing.PointF(0.0!, 4.4!)
        Me.Label65.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label65.Text = "Primary Residence:"
        Me.txtPrimaryResidence.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPrimaryResidence.Location = New System.Drawing.PointF(1.4!, 4.4!)
        Me.txtPrimaryResidence.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label64.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label64.Location = New System.Drawing.PointF(3.75!, 4.4!)
        Me.Label64.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label64.Text = "Double Ended:"
        Me.txtDoubleEnded.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtDoubleEnded.Location = New System.Drawing.PointF(5.15!, 4.4!)
        Me.txtDoubleEnded.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label63.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label63.Location = New System.Drawing.PointF(0.0!, 4.6!)
        Me.Label63.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label63.Text = "Prospective Buyer Name:"
        Me.txtProspectiveBuyerName.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtProspectiveBuyerName.Location = New System.Drawing.PointF(1.4!, 4.6!)
        Me.txtProspectiveBuyerName.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label62.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label62.Location = New System.Drawing.PointF(3.75!, 4.6!)
        Me.Label62.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label62.Text = "Square Footage:"
        Me.txtSquareFootage.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSquareFootage.Location = New System.Drawing.PointF(5.15!, 4.6!)
        Me.txtSquareFootage.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label61.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label61.Location = New System.Drawing.PointF(0.0!, 4.8!)
        Me.Label61.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label61.Text = "Num Bedrooms:"
        Me.txtNumBedrooms.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtNumBedrooms.Location = New System.Drawing.PointF(1.4!, 4.8!)
        Me.txtNumBedrooms.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label60.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label60.Location = New System.Drawing.PointF(3.75!, 4.8!)
        Me.Label60.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label60.Text = "Num Bathrooms Full:"
        Me.txtNumBathroomsFull.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtNumBathroomsFull.Location = New System.Drawing.PointF(5.15!, 4.8!)
        Me.txtNumBathroomsFull.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label59.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label59.Location = New System.Drawing.PointF(0.0!, 5.0!)
        Me.Label59.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label59.Text = "Num Bathrooms Half:"
        Me.txtNumBathroomsHalf.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtNumBathroomsHalf.Location = New System.Drawing.PointF(1.4!, 5.0!)
        Me.txtNumBathroomsHalf.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label58.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label58.Location = New System.Drawing.PointF(3.75!, 5.0!)
        Me.Label58.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label58.Text = "Num Fireplaces:"
        Me.txtNumFireplaces.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtNumFireplaces.Location = New System.Drawing.PointF(5.15!, 5.0!)
        Me.txtNumFireplaces.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label57.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label57.Location = New System.Drawing.PointF(0.0!, 5.2!)
        Me.Label57.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label57.Text = "Lot Size:"
        Me.txtLotSize.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLotSize.Location = New System.Drawing.PointF(1.4!, 5.2!)
        Me.txtLotSize.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label77.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label77.Location = New System.Drawing.PointF(3.75!, 5.2!)
        Me.Label77.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label77.Text = "Pool:"
        Me.txtPool.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPool.Location = New System.Drawing.PointF(5.15!, 5.2!)
        Me.txtPool.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label53.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label53.Location = New System.Drawing.PointF(0.0!, 5.4!)
        Me.Label53.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label53.Text = "Heating Type:"
        Me.txtHeatingType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtHeatingType.Location = New System.Drawing.PointF(1.4!, 5.4!)
        Me.txtHeatingType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label52.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label52.Location = New System.Drawing.PointF(3.75!, 5.4!)
        Me.Label52.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label52.Text = "Air Conditioning:"
        Me.txtAirConditioning.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtAirConditioning.Location = New System.Drawing.PointF(5.15!, 5.4!)
        Me.txtAirConditioning.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label51.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label51.Location = New System.Drawing.PointF(0.0!, 5.6!)
        Me.Label51.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label51.Text = "Basement Type:"
        Me.txtBasementType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBasementType.Location = New System.Drawing.PointF(1.4!, 5.6!)
        Me.txtBasementType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label50.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label50.Location = New System.Drawing.PointF(3.75!, 5.6!)
        Me.Label50.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label50.Text = "Parking Type:"
        Me.txtParkingType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtParkingType.Location = New System.Drawing.PointF(5.15!, 5.6!)
        Me.txtParkingType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label49.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label49.Location = New System.Drawing.PointF(0.0!, 5.8!)
        Me.Label49.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label49.Text = "Gen Cond:"
        Me.txtGenCond.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtGenCond.Location = New System.Drawing.PointF(1.4!, 5.8!)
        Me.txtGenCond.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label48.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label48.Location = New System.Drawing.PointF(3.75!, 5.8!)
        Me.Label48.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label48.Text = "Legal Relationship:"
        Me.txtLegalRelationship.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLegalRelationship.Location = New System.Drawing.PointF(5.15!, 5.8!)
        Me.txtLegalRelationship.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label47.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label47.Location = New System.Drawing.PointF(0.0!, 6.0!)
        Me.Label47.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label47.Text = "Moving To:"
        Me.txtMovingTo.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMovingTo.Location = New System.Drawing.PointF(1.4!, 6.0!)
        Me.txtMovingTo.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label46.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label46.Location = New System.Drawing.PointF(3.75!, 6.0!)
        Me.Label46.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label46.Text = "Listing Price:"
        Me.txtListingPrice.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtListingPrice.Location = New System.Drawing.PointF(5.15!, 6.0!)
        Me.txtListingPrice.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label45.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label45.Location = New System.Drawing.PointF(0.0!, 6.2!)
        Me.Label45.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label45.Text = "Listing Date:"
        Me.txtListingDate.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtListingDate.Location = New System.Drawing.PointF(1.4!, 6.2!)
        Me.txtListingDate.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label44.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.Location = New System.Drawing.PointF(3.75!, 6.2!)
        Me.Label44.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label44.Text = "Date Of Sale:"
        Me.txtDateOfSale.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtDateOfSale.Location = New System.Drawing.PointF(5.15!, 6.2!)
        Me.txtDateOfSale.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label43.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label43.Location = New System.Drawing.PointF(0.0!, 6.4!)
        Me.Label43.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label43.Text = "Sale Price:"
        Me.txtSalePrice.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSalePrice.Location = New System.Drawing.PointF(1.4!, 6.4!)
        Me.txtSalePrice.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label42.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label42.Location = New System.Drawing.PointF(3.75!, 6.4!)
        Me.Label42.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label42.Text = "Sale Notes:"
        Me.txtSaleNotes.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSaleNotes.Location = New System.Drawing.PointF(5.15!, 6.4!)
        Me.txtSaleNotes.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label41.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label41.Location = New System.Drawing.PointF(0.0!, 6.6!)
        Me.Label41.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label41.Text = "Primary City:"
        Me.txtPrimaryCity.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPrimaryCity.Location = New System.Drawing.PointF(1.4!, 6.6!)
        Me.txtPrimaryCity.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label40.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label40.Location = New System.Drawing.PointF(3.75!, 6.6!)
        Me.Label40.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label40.Text = "Primary Prov State:"
        Me.txtPrimaryProvState.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPrimaryProvState.Location = New System.Drawing.PointF(5.15!, 6.6!)
        Me.txtPrimaryProvState.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label39.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label39.Location = New System.Drawing.PointF(0.0!, 6.8!)
        Me.Label39.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label39.Text = "Secondary City:"
        Me.txtSecondaryCity.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSecondaryCity.Location = New System.Drawing.PointF(1.4!, 6.8!)
        Me.txtSecondaryCity.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label38.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label38.Location = New System.Drawing.PointF(3.75!, 6.8!)
        Me.Label38.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label38.Text = "Secondary Prov State:"
        Me.txtSecondaryProvState.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSecondaryProvState.Location = New System.Drawing.PointF(5.15!, 6.8!)
        Me.txtSecondaryProvState.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label37.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label37.Location = New System.Drawing.PointF(0.0!, 7.0!)
        Me.Label37.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label37.Text = "Buyer Neighbourhood:"
        Me.txtBuyerNeighbourhood.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerNeighbourhood.Location = New System.Drawing.PointF(1.4!, 7.0!)
        Me.txtBuyerNeighbourhood.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label36.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.Location = New System.Drawing.PointF(3.75!, 7.0!)
        Me.Label36.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label36.Text = "Min Bedrooms:"
        Me.txtMinBedrooms.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMinBedrooms.Location = New System.Drawing.PointF(5.15!, 7.0!)
        Me.txtMinBedrooms.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label35.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label35.Location = New System.Drawing.PointF(0.0!, 7.2!)
        Me.Label35.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label35.Text = "MLS Numbers:"
        Me.txtMLSNumbers.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMLSNumbers.Location = New System.Drawing.PointF(1.4!, 7.2!)
        Me.txtMLSNumbers.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label17.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.PointF(3.75!, 7.2!)
        Me.Label17.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label17.Text = "School District:"
        Me.txtSchoolDistrict.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtSchoolDistrict.Location = New System.Drawing.PointF(5.15!, 7.2!)
        Me.txtSchoolDistrict.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label16.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.PointF(0.0!, 7.4!)
        Me.Label16.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label16.Text = "Prequalified:"
        Me.txtPrequalified.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPrequalified.Location = New System.Drawing.PointF(1.4!, 7.4!)
        Me.txtPrequalified.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label34.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label34.Location = New System.Drawing.PointF(3.75!, 7.4!)
        Me.Label34.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label34.Text = "Lender Company:"
        Me.txtLenderCompany.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderCompany.Location = New System.Drawing.PointF(5.15!, 7.4!)
        Me.txtLenderCompany.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label33.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label33.Location = New System.Drawing.PointF(0.0!, 7.6!)
        Me.Label33.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label33.Text = "Lender Address:"
        Me.txtLenderAddress.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderAddress.Location = New System.Drawing.PointF(1.4!, 7.6!)
        Me.txtLenderAddress.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label32.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label32.Location = New System.Drawing.PointF(3.75!, 7.6!)
        Me.Label32.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label32.Text = "Lender Contact Name:"
        Me.txtLenderContactName.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtLenderContactName.Location = New System.Drawing.PointF(5.15!, 7.6!)
        Me.txtLenderContactName.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label31.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label31.Location = New System.Drawing.PointF(0.0!, 7.8!)
        Me.Label31.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label31.Text = "Min Price:"
        Me.txtMinPrice.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMinPrice.Location = New System.Drawing.PointF(1.4!, 7.8!)
        Me.txtMinPrice.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label30.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label30.Location = New System.Drawing.PointF(3.75!, 7.8!)
        Me.Label30.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label30.Text = "Max Price:"
        Me.txtMaxPrice.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMaxPrice.Location = New System.Drawing.PointF(5.15!, 7.8!)
        Me.txtMaxPrice.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label29.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label29.Location = New System.Drawing.PointF(0.0!, 8.0!)
        Me.Label29.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label29.Text = "Buyer Property Type:"
        Me.txtBuyerPropertyType.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerPropertyType.Location = New System.Drawing.PointF(1.4!, 8.0!)
        Me.txtBuyerPropertyType.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label28.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label28.Location = New System.Drawing.PointF(3.75!, 8.0!)
        Me.Label28.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label28.Text = "Buyer Home Style:"
        Me.txtBuyerHomeStyle.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerHomeStyle.Location = New System.Drawing.PointF(5.15!, 8.0!)
        Me.txtBuyerHomeStyle.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label27.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label27.Location = New System.Drawing.PointF(0.0!, 8.2!)
        Me.Label27.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label27.Text = "Buyer Lot Size:"
        Me.txtBuyerLotSize.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerLotSize.Location = New System.Drawing.PointF(1.4!, 8.2!)
        Me.txtBuyerLotSize.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label26.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label26.Location = New System.Drawing.PointF(3.75!, 8.2!)
        Me.Label26.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label26.Text = "Buyer Square Footage:"
        Me.txtBuyerSquareFootage.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtBuyerSquareFootage.Location = New System.Drawing.PointF(5.15!, 8.2!)
        Me.txtBuyerSquareFootage.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label25.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label25.Location = New System.Drawing.PointF(0.0!, 8.4!)
        Me.Label25.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label25.Text = "Parking:"
        Me.txtParking.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtParking.Location = New System.Drawing.PointF(1.4!, 8.4!)
        Me.txtParking.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label24.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label24.Location = New System.Drawing.PointF(3.75!, 8.4!)
        Me.Label24.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label24.Text = "Rent Or Own:"
        Me.txtRentOrOwn.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtRentOrOwn.Location = New System.Drawing.PointF(5.15!, 8.4!)
        Me.txtRentOrOwn.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label23.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.PointF(0.0!, 8.6!)
        Me.Label23.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label23.Text = "Planning To Buy:"
        Me.txtPlanningToBuy.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPlanningToBuy.Location = New System.Drawing.PointF(1.4!, 8.6!)
        Me.txtPlanningToBuy.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label22.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.PointF(3.75!, 8.6!)
        Me.Label22.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label22.Text = "Min Bathrooms Full:"
        Me.txtMinBathroomsFull.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMinBathroomsFull.Location = New System.Drawing.PointF(5.15!, 8.6!)
        Me.txtMinBathroomsFull.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label21.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.PointF(0.0!, 8.8!)
        Me.Label21.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label21.Text = "Min Bedrooms Half:"
        Me.txtMinBedroomsHalf.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtMinBedroomsHalf.Location = New System.Drawing.PointF(1.4!, 8.8!)
        Me.txtMinBedroomsHalf.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Label20.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.PointF(3.75!, 8.8!)
        Me.Label20.Size = New System.Drawing.SizeF(1.4!, 0.2!)
        Me.Label20.Text = "Purchase Date:"
        Me.txtPurchaseDate.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.txtPurchaseDate.Location = New System.Drawing.PointF(5.15!, 8.8!)
        Me.txtPurchaseDate.Size = New System.Drawing.SizeF(2.3!, 0.2!)
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtClientName, Me.txtAddress1, Me.txtAddress2, Me.txtCity, Me.txtProvState, Me.txtTelephone, Me.Label11, Me.txtClientNum, Me.txtPostcode, Me.txtEmail, Me.txtCountry, Me.Label2, Me.txtCellular, Me.Label4, Me.txtDateOfBirth, Me.Label7, Me.txtSalary, Me.Label9, Me.txtPayFreq, Me.Label6, Me.txtType, Me.Label12, Me.txtIsActive, Me.Label10, Me.txtIsHotProspect, Me.Label56, Me.txtPurchasePrice, Me.Label55, Me.txtPurchaseNotes, Me.Label74, Me.txtPlanningToSell, Me.Label54, Me.txtMLSNum, Me.Label75, Me.txtBuyerNotes, Me.lblCustomText2, Me.txtCustomText2, Me.lblCustomText3, Me.txtCustomText3, Me.lblCustomText4, Me.txtCustomText4, Me.lblCustomText5, Me.txtCustomText5, Me.lblCustomText1, Me.txtCustomText1, Me.lblCustomDate1, Me.txtCustomDate1, Me.lblCustomDate2, Me.txtCustomDate2, Me.lblCustomDate3, Me.txtCustomDate3, Me.Label76, Me.txtOtherNotes, Me.Label78, Me.txtFax, Me.Label79, Me.txtCompanyEmployer, Me.chkCurrentlyListed, Me.chkCurrentlySold, Me.Label68, Me.txtLenderEmail, Me.Label67, Me.txtLenderTelephone, Me.Label69, Me.txtLenderFax, Me.chkPurchasedCompleted, Me.Label73, Me.txtRegion, Me.Label72, Me.txtNeighbourhood, Me.Label71, Me.txtPropertyType, Me.Label70, Me.txtHomeStyle, Me.Label66, Me.txtYearBuilt, Me.Label65, Me.txtPrimaryResidence, Me.Label64, Me.txtDoubleEnded, Me.Label63, Me.txtProspectiveBuyerName, Me.Label62, Me.txtSquareFootage, Me.Label61, Me.txtNumBedrooms, Me.Label60, Me.txtNumBathroomsFull, Me.Label59, Me.txtNumBathroomsHalf, Me.Label58, Me.txtNumFireplaces, Me.Label57, Me.txtLotSize, Me.Label77, Me.txtPool, Me.Label53, Me.txtHeatingType, Me.Label52, Me.txtAirConditioning, Me.Label51, Me.txtBasementType, Me.Label50, Me.txtParkingType, Me.Label49, Me.txtGenCond, Me.Label48, Me.txtLegalRelationship, Me.Label47, Me.txtMovingTo, Me.Label46, Me.txtListingPrice, Me.Label45, Me.txtListingDate, Me.Label44, Me.txtDateOfSale, Me.Label43, Me.txtSalePrice, Me.Label42, Me.txtSaleNotes, Me.Label41, Me.txtPrimaryCity, Me.Label40, Me.txtPrimaryProvState, Me.Label39, Me.txtSecondaryCity, Me.Label38, Me.txtSecondaryProvState, Me.Label37, Me.txtBuyerNeighbourhood, Me.Label36, Me.txtMinBedrooms, Me.Label35, Me.txtMLSNumbers, Me.Label17, Me.txtSchoolDistrict, Me.Label16, Me.txtPrequalified, Me.Label34, Me.txtLenderCompany, Me.Label33, Me.txtLenderAddress, Me.Label32, Me.txtLenderContactName, Me.Label31, Me.txtMinPrice, Me.Label30, Me.txtMaxPrice, Me.Label29, Me.txtBuyerPropertyType, Me.Label28, Me.txtBuyerHomeStyle, Me.Label27, Me.txtBuyerLotSize, Me.Label26, Me.txtBuyerSquareFootage, Me.Label25, Me.txtParking, Me.Label24, Me.txtRentOrOwn, Me.Label23, Me.txtPlanningToBuy, Me.Label22, Me.txtMinBathroomsFull, Me.Label21, Me.txtMinBedroomsHalf, Me.Label20, Me.txtPurchaseDate})
        Me.Detail1.Height = 9.0!
        Me.Detail1.Name = "Detail1"
        '
        'PageFooter1: the product line and the logos
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label8, Me.Picture1, Me.picCompanyLogo})
        Me.PageFooter1.Height = 0.9!
        Me.PageFooter1.Name = "PageFooter1"
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.25!)
        Me.Label8.Location = New System.Drawing.PointF(0.0!, 0.1!)
        Me.Label8.Size = New System.Drawing.SizeF(4.0!, 0.2!)
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.productsite.example"
        Me.Picture1.Location = New System.Drawing.PointF(4.5!, 0.1!)
        Me.Picture1.Size = New System.Drawing.SizeF(1.4!, 0.7!)
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        Me.picCompanyLogo.Location = New System.Drawing.PointF(6.0!, 0.1!)
        Me.picCompanyLogo.Size = New System.Drawing.SizeF(1.4!, 0.7!)
        Me.picCompanyLogo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'rptClientDetails
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
    End Sub

#Region " Fields"
    Friend WithEvents Label57 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label58 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label59 As DataDynamics.ActiveReports.Label
    Friend WithEvents chkCurrentlyListed As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents chkCurrentlySold As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents Label60 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label61 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label62 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label63 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label64 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label65 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label66 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label67 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label68 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtLenderEmail As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLenderTelephone As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label69 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtLenderFax As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label70 As DataDynamics.ActiveReports.Label
    Friend WithEvents chkPurchasedCompleted As DataDynamics.ActiveReports.CheckBox
    Friend WithEvents Label71 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label72 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label73 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtRegion As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNeighbourhood As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPropertyType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHomeStyle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtYearBuilt As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrimaryResidence As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDoubleEnded As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtProspectiveBuyerName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSquareFootage As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumBedrooms As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumBathroomsFull As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumBathroomsHalf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumFireplaces As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLotSize As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPool As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtHeatingType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAirConditioning As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBasementType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParkingType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGenCond As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLegalRelationship As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMovingTo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtListingPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtListingDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDateOfSale As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSalePrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSaleNotes As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrimaryCity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrimaryProvState As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSecondaryCity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSecondaryProvState As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuyerNeighbourhood As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinBedrooms As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMLSNumbers As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSchoolDistrict As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPrequalified As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLenderCompany As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLenderAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLenderContactName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMaxPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuyerPropertyType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuyerHomeStyle As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuyerLotSize As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtBuyerSquareFootage As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtParking As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRentOrOwn As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPlanningToBuy As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinBathroomsFull As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinBedroomsHalf As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPurchaseDate As DataDynamics.ActiveReports.TextBox
#End Region

End Class
