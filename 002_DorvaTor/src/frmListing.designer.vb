Partial Class frmListing
    Inherits DorvaTor.dlgBaseDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmListing))
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout = New Janus.Windows.GridEX.GridEXLayout
        Me.tabListing = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.panelMain = New System.Windows.Forms.Panel
        Me.picMainImage = New System.Windows.Forms.PictureBox
        Me.btnOpenDblEndedClient = New System.Windows.Forms.Button
        Me.cboDoubleEndedClient = New System.Windows.Forms.ComboBox
        Me.txtNumHalfBathrooms = New System.Windows.Forms.TextBox
        Me.chkPrimaryResidence = New System.Windows.Forms.CheckBox
        Me.chkDoubleEnded = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.txtLotSize = New System.Windows.Forms.TextBox
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.cboPlanningToSell = New System.Windows.Forms.ComboBox
        Me.txtNumFullBathrooms = New System.Windows.Forms.TextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.btnViewLegalRelationship = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtMLSNumHome = New System.Windows.Forms.TextBox
        Me.cboLegalRelationship = New System.Windows.Forms.ComboBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboGeneralCondition = New System.Windows.Forms.ComboBox
        Me.btnScheduleNextShowing = New System.Windows.Forms.Button
        Me.txtNumRooms = New System.Windows.Forms.TextBox
        Me.btnViewParking = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.cboParking = New System.Windows.Forms.ComboBox
        Me.btnScheduleNextOpenHouse = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtMovingTo = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboProvState = New Janus.Windows.EditControls.UIComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.cboHeatType = New System.Windows.Forms.ComboBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.txtSquareFootage = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnViewHeatType = New System.Windows.Forms.Button
        Me.txtPostCode = New System.Windows.Forms.MaskedTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.txtNumBedrooms = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.btnChangePostCodeFormat = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.cboACType = New System.Windows.Forms.ComboBox
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
        Me.btnViewAirType = New System.Windows.Forms.Button
        Me.cboBasementType = New System.Windows.Forms.ComboBox
        Me.btnViewBasementType = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.cboNeighbourhood = New Janus.Windows.EditControls.UIComboBox
        Me.cboRegion = New Janus.Windows.EditControls.UIComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.cboPropertyType = New System.Windows.Forms.ComboBox
        Me.btnViewHomeStyle = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.cboHomeStyle = New System.Windows.Forms.ComboBox
        Me.txtYearBuilt = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnViewPropType = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.grpCurrentlyListed = New System.Windows.Forms.GroupBox
        Me.Label91 = New System.Windows.Forms.Label
        Me.cboListingExpiryDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.chkRealRemindListingDate = New System.Windows.Forms.CheckBox
        Me.Label50 = New System.Windows.Forms.Label
        Me.txtListingPrice = New System.Windows.Forms.TextBox
        Me.chkCurrentlyListed = New System.Windows.Forms.CheckBox
        Me.Label77 = New System.Windows.Forms.Label
        Me.cboListingDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.grpCurrentlySold = New System.Windows.Forms.GroupBox
        Me.chkRealRemindPossessionDate = New System.Windows.Forms.CheckBox
        Me.chkRealRemindDateofSale = New System.Windows.Forms.CheckBox
        Me.Label90 = New System.Windows.Forms.Label
        Me.cboPossessionDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.chkCurrentlySold = New System.Windows.Forms.CheckBox
        Me.Label83 = New System.Windows.Forms.Label
        Me.Label79 = New System.Windows.Forms.Label
        Me.cboSaleDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.txtSalePrice = New System.Windows.Forms.TextBox
        Me.tabFees = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblFeesDisabled = New System.Windows.Forms.LinkLabel
        Me.optOverrideStdFees = New System.Windows.Forms.RadioButton
        Me.optUseStandardFees = New System.Windows.Forms.RadioButton
        Me.btnNewFee = New System.Windows.Forms.Button
        Me.btnDeleteFee = New System.Windows.Forms.Button
        Me.btnEditFee = New System.Windows.Forms.Button
        Me.btnDuplicateStdFees = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.gridFees = New Janus.Windows.GridEX.GridEX
        Me.tabCommission = New System.Windows.Forms.TabPage
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblRemunerationOn = New System.Windows.Forms.Label
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.chkOverride = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.gridCommission = New Janus.Windows.GridEX.GridEX
        Me.ListingCommissionCtl = New DorvaTor.CommissionRates
        Me.tabPhotos = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnZoom = New System.Windows.Forms.Button
        Me.btnDeleteImage = New System.Windows.Forms.Button
        Me.btnAddImage = New System.Windows.Forms.Button
        Me.homePhotos = New DorvaTor.ImageGallery
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtHomeSaleNotes = New System.Windows.Forms.TextBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.openImageFile = New System.Windows.Forms.OpenFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cboClient = New System.Windows.Forms.ComboBox
        Me.panelAll = New System.Windows.Forms.Panel
        Me.btnNewClient = New System.Windows.Forms.Button
        Me.lblClient = New System.Windows.Forms.Label
        Me.tabListing.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.panelMain.SuspendLayout()
        CType(Me.picMainImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpCurrentlyListed.SuspendLayout()
        Me.grpCurrentlySold.SuspendLayout()
        Me.tabFees.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommission.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.gridCommission, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabPhotos.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotes.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelAll.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabListing
        '
        Me.tabListing.Controls.Add(Me.tabGeneral)
        Me.tabListing.Controls.Add(Me.tabFees)
        Me.tabListing.Controls.Add(Me.tabCommission)
        Me.tabListing.Controls.Add(Me.tabPhotos)
        Me.tabListing.Controls.Add(Me.tabNotes)
        Me.tabListing.HotTrack = True
        Me.tabListing.ImageList = Me.ImageList1
        Me.tabListing.Location = New System.Drawing.Point(4, 22)
        Me.tabListing.Name = "tabListing"
        Me.tabListing.SelectedIndex = 0
        Me.tabListing.Size = New System.Drawing.Size(868, 498)
        Me.tabListing.TabIndex = 0
        '
        'tabGeneral
        '
        Me.tabGeneral.BackColor = System.Drawing.Color.Transparent
        Me.tabGeneral.Controls.Add(Me.panelMain)
        Me.tabGeneral.ImageKey = "information.png"
        Me.tabGeneral.Location = New System.Drawing.Point(4, 23)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(860, 471)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "Property Information"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'panelMain
        '
        Me.panelMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.panelMain.BackColor = System.Drawing.Color.White
        Me.panelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMain.Controls.Add(Me.picMainImage)
        Me.panelMain.Controls.Add(Me.btnOpenDblEndedClient)
        Me.panelMain.Controls.Add(Me.cboDoubleEndedClient)
        Me.panelMain.Controls.Add(Me.txtNumHalfBathrooms)
        Me.panelMain.Controls.Add(Me.chkPrimaryResidence)
        Me.panelMain.Controls.Add(Me.chkDoubleEnded)
        Me.panelMain.Controls.Add(Me.Label4)
        Me.panelMain.Controls.Add(Me.Label31)
        Me.panelMain.Controls.Add(Me.txtLotSize)
        Me.panelMain.Controls.Add(Me.Label61)
        Me.panelMain.Controls.Add(Me.Label23)
        Me.panelMain.Controls.Add(Me.Label32)
        Me.panelMain.Controls.Add(Me.Label33)
        Me.panelMain.Controls.Add(Me.cboPlanningToSell)
        Me.panelMain.Controls.Add(Me.txtNumFullBathrooms)
        Me.panelMain.Controls.Add(Me.Label70)
        Me.panelMain.Controls.Add(Me.txtAddress1)
        Me.panelMain.Controls.Add(Me.btnViewLegalRelationship)
        Me.panelMain.Controls.Add(Me.Label11)
        Me.panelMain.Controls.Add(Me.Label8)
        Me.panelMain.Controls.Add(Me.txtMLSNumHome)
        Me.panelMain.Controls.Add(Me.cboLegalRelationship)
        Me.panelMain.Controls.Add(Me.Label12)
        Me.panelMain.Controls.Add(Me.cboGeneralCondition)
        Me.panelMain.Controls.Add(Me.btnScheduleNextShowing)
        Me.panelMain.Controls.Add(Me.txtNumRooms)
        Me.panelMain.Controls.Add(Me.btnViewParking)
        Me.panelMain.Controls.Add(Me.Label9)
        Me.panelMain.Controls.Add(Me.cboParking)
        Me.panelMain.Controls.Add(Me.btnScheduleNextOpenHouse)
        Me.panelMain.Controls.Add(Me.Label13)
        Me.panelMain.Controls.Add(Me.Label37)
        Me.panelMain.Controls.Add(Me.Label6)
        Me.panelMain.Controls.Add(Me.txtMovingTo)
        Me.panelMain.Controls.Add(Me.Label15)
        Me.panelMain.Controls.Add(Me.cboProvState)
        Me.panelMain.Controls.Add(Me.Label35)
        Me.panelMain.Controls.Add(Me.cboHeatType)
        Me.panelMain.Controls.Add(Me.txtCity)
        Me.panelMain.Controls.Add(Me.txtSquareFootage)
        Me.panelMain.Controls.Add(Me.Label7)
        Me.panelMain.Controls.Add(Me.btnViewHeatType)
        Me.panelMain.Controls.Add(Me.txtPostCode)
        Me.panelMain.Controls.Add(Me.Label24)
        Me.panelMain.Controls.Add(Me.txtNumBedrooms)
        Me.panelMain.Controls.Add(Me.Label5)
        Me.panelMain.Controls.Add(Me.Label34)
        Me.panelMain.Controls.Add(Me.btnChangePostCodeFormat)
        Me.panelMain.Controls.Add(Me.Label14)
        Me.panelMain.Controls.Add(Me.cboACType)
        Me.panelMain.Controls.Add(Me.cboCountry)
        Me.panelMain.Controls.Add(Me.btnViewAirType)
        Me.panelMain.Controls.Add(Me.cboBasementType)
        Me.panelMain.Controls.Add(Me.btnViewBasementType)
        Me.panelMain.Controls.Add(Me.Label25)
        Me.panelMain.Controls.Add(Me.cboNeighbourhood)
        Me.panelMain.Controls.Add(Me.cboRegion)
        Me.panelMain.Controls.Add(Me.Label51)
        Me.panelMain.Controls.Add(Me.Label28)
        Me.panelMain.Controls.Add(Me.Label40)
        Me.panelMain.Controls.Add(Me.cboPropertyType)
        Me.panelMain.Controls.Add(Me.btnViewHomeStyle)
        Me.panelMain.Controls.Add(Me.Label36)
        Me.panelMain.Controls.Add(Me.cboHomeStyle)
        Me.panelMain.Controls.Add(Me.txtYearBuilt)
        Me.panelMain.Controls.Add(Me.Label29)
        Me.panelMain.Controls.Add(Me.Label16)
        Me.panelMain.Controls.Add(Me.btnViewPropType)
        Me.panelMain.Controls.Add(Me.Label1)
        Me.panelMain.Controls.Add(Me.PictureBox2)
        Me.panelMain.Controls.Add(Me.grpCurrentlyListed)
        Me.panelMain.Controls.Add(Me.grpCurrentlySold)
        Me.panelMain.Location = New System.Drawing.Point(6, 7)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(848, 458)
        Me.panelMain.TabIndex = 0
        '
        'picMainImage
        '
        Me.picMainImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picMainImage.Image = My.Resources.Resources.noimage1
        Me.picMainImage.Location = New System.Drawing.Point(575, 17)
        Me.picMainImage.Name = "picMainImage"
        Me.picMainImage.Size = New System.Drawing.Size(253, 134)
        Me.picMainImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMainImage.TabIndex = 116
        Me.picMainImage.TabStop = False
        '
        'btnOpenDblEndedClient
        '
        Me.btnOpenDblEndedClient.Enabled = False
        Me.btnOpenDblEndedClient.ForeColor = System.Drawing.Color.Black
        Me.btnOpenDblEndedClient.Location = New System.Drawing.Point(471, 422)
        Me.btnOpenDblEndedClient.Name = "btnOpenDblEndedClient"
        Me.btnOpenDblEndedClient.Size = New System.Drawing.Size(88, 23)
        Me.btnOpenDblEndedClient.TabIndex = 61
        Me.btnOpenDblEndedClient.Text = "Open Buyer..."
        Me.btnOpenDblEndedClient.UseVisualStyleBackColor = True
        '
        'cboDoubleEndedClient
        '
        Me.cboDoubleEndedClient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboDoubleEndedClient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboDoubleEndedClient.BackColor = System.Drawing.Color.White
        Me.cboDoubleEndedClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDoubleEndedClient.Enabled = False
        Me.cboDoubleEndedClient.ForeColor = System.Drawing.Color.Black
        Me.cboDoubleEndedClient.FormattingEnabled = True
        Me.cboDoubleEndedClient.Location = New System.Drawing.Point(174, 423)
        Me.cboDoubleEndedClient.MaxDropDownItems = 15
        Me.cboDoubleEndedClient.Name = "cboDoubleEndedClient"
        Me.cboDoubleEndedClient.Size = New System.Drawing.Size(291, 21)
        Me.cboDoubleEndedClient.TabIndex = 60
        Me.cboDoubleEndedClient.Tag = "Double-Ended Client"
        '
        'txtNumHalfBathrooms
        '
        Me.txtNumHalfBathrooms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtNumHalfBathrooms.BackColor = System.Drawing.Color.White
        Me.txtNumHalfBathrooms.ForeColor = System.Drawing.Color.Black
        Me.txtNumHalfBathrooms.Location = New System.Drawing.Point(524, 145)
        Me.txtNumHalfBathrooms.MaxLength = 25
        Me.txtNumHalfBathrooms.Name = "txtNumHalfBathrooms"
        Me.txtNumHalfBathrooms.Size = New System.Drawing.Size(35, 21)
        Me.txtNumHalfBathrooms.TabIndex = 24
        Me.txtNumHalfBathrooms.Tag = "# Half Bathrooms"
        '
        'chkPrimaryResidence
        '
        Me.chkPrimaryResidence.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPrimaryResidence.AutoSize = True
        Me.chkPrimaryResidence.Location = New System.Drawing.Point(545, 48)
        Me.chkPrimaryResidence.Name = "chkPrimaryResidence"
        Me.chkPrimaryResidence.Size = New System.Drawing.Size(15, 14)
        Me.chkPrimaryResidence.TabIndex = 8
        Me.chkPrimaryResidence.UseVisualStyleBackColor = True
        '
        'chkDoubleEnded
        '
        Me.chkDoubleEnded.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDoubleEnded.ForeColor = System.Drawing.Color.Black
        Me.chkDoubleEnded.Location = New System.Drawing.Point(21, 418)
        Me.chkDoubleEnded.Name = "chkDoubleEnded"
        Me.chkDoubleEnded.Size = New System.Drawing.Size(156, 31)
        Me.chkDoubleEnded.TabIndex = 59
        Me.chkDoubleEnded.Tag = "Double-Ended Transaction"
        Me.chkDoubleEnded.Text = "I also represent the buyer of this property, which is:"
        Me.chkDoubleEnded.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDoubleEnded.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(18, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Address"
        '
        'Label31
        '
        Me.Label31.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label31.AutoSize = True
        Me.Label31.ForeColor = System.Drawing.Color.Black
        Me.Label31.Location = New System.Drawing.Point(453, 49)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(86, 13)
        Me.Label31.TabIndex = 7
        Me.Label31.Text = "Owner Occupied"
        '
        'txtLotSize
        '
        Me.txtLotSize.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtLotSize.BackColor = System.Drawing.Color.White
        Me.txtLotSize.ForeColor = System.Drawing.Color.Black
        Me.txtLotSize.Location = New System.Drawing.Point(377, 47)
        Me.txtLotSize.MaxLength = 25
        Me.txtLotSize.Name = "txtLotSize"
        Me.txtLotSize.Size = New System.Drawing.Size(56, 21)
        Me.txtLotSize.TabIndex = 6
        Me.txtLotSize.Tag = "Lot Size"
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label61.AutoSize = True
        Me.Label61.ForeColor = System.Drawing.Color.Black
        Me.Label61.Location = New System.Drawing.Point(454, 149)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(70, 13)
        Me.Label61.TabIndex = 23
        Me.Label61.Text = "# Bath (Half)"
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label23.AutoSize = True
        Me.Label23.ForeColor = System.Drawing.Color.Black
        Me.Label23.Location = New System.Drawing.Point(344, 149)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(67, 13)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "# Bath (Full)"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(301, 393)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(93, 13)
        Me.Label32.TabIndex = 57
        Me.Label32.Text = "Legal Relationship"
        '
        'Label33
        '
        Me.Label33.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(18, 215)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(79, 13)
        Me.Label33.TabIndex = 29
        Me.Label33.Text = "Planning to Sell"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cboPlanningToSell
        '
        Me.cboPlanningToSell.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboPlanningToSell.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPlanningToSell.BackColor = System.Drawing.Color.White
        Me.cboPlanningToSell.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlanningToSell.ForeColor = System.Drawing.Color.Black
        Me.cboPlanningToSell.FormattingEnabled = True
        Me.cboPlanningToSell.Items.AddRange(New Object() {"Immediately", "Within 1 Month", "Within 3 Months", "Within 6 Months", "Within 1 Year", "Over 1 Year"})
        Me.cboPlanningToSell.Location = New System.Drawing.Point(99, 211)
        Me.cboPlanningToSell.Name = "cboPlanningToSell"
        Me.cboPlanningToSell.Size = New System.Drawing.Size(219, 21)
        Me.cboPlanningToSell.TabIndex = 30
        Me.cboPlanningToSell.Tag = "Planning To Sell"
        '
        'txtNumFullBathrooms
        '
        Me.txtNumFullBathrooms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtNumFullBathrooms.BackColor = System.Drawing.Color.White
        Me.txtNumFullBathrooms.ForeColor = System.Drawing.Color.Black
        Me.txtNumFullBathrooms.Location = New System.Drawing.Point(411, 145)
        Me.txtNumFullBathrooms.MaxLength = 25
        Me.txtNumFullBathrooms.Name = "txtNumFullBathrooms"
        Me.txtNumFullBathrooms.Size = New System.Drawing.Size(35, 21)
        Me.txtNumFullBathrooms.TabIndex = 22
        Me.txtNumFullBathrooms.Tag = "# Full Bathrooms"
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label70.AutoSize = True
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(18, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(66, 13)
        Me.Label70.TabIndex = 1
        Me.Label70.Text = "MLS Number"
        '
        'txtAddress1
        '
        Me.txtAddress1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtAddress1.BackColor = System.Drawing.Color.White
        Me.txtAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtAddress1.Location = New System.Drawing.Point(99, 79)
        Me.txtAddress1.MaxLength = 100
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(265, 21)
        Me.txtAddress1.TabIndex = 9
        Me.txtAddress1.Tag = "Address 1"
        '
        'btnViewLegalRelationship
        '
        Me.btnViewLegalRelationship.Location = New System.Drawing.Point(562, 385)
        Me.btnViewLegalRelationship.Name = "btnViewLegalRelationship"
        Me.btnViewLegalRelationship.Size = New System.Drawing.Size(29, 23)
        Me.btnViewLegalRelationship.TabIndex = 28
        Me.btnViewLegalRelationship.Text = "..."
        Me.btnViewLegalRelationship.UseVisualStyleBackColor = True
        Me.btnViewLegalRelationship.Visible = False
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(440, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(50, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "# Rooms"
        Me.Label11.Visible = False
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label8.AutoSize = True
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(18, 248)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(73, 13)
        Me.Label8.TabIndex = 33
        Me.Label8.Text = "Next Showing"
        '
        'txtMLSNumHome
        '
        Me.txtMLSNumHome.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtMLSNumHome.BackColor = System.Drawing.Color.White
        Me.txtMLSNumHome.ForeColor = System.Drawing.Color.Black
        Me.txtMLSNumHome.Location = New System.Drawing.Point(99, 47)
        Me.txtMLSNumHome.MaxLength = 25
        Me.txtMLSNumHome.Name = "txtMLSNumHome"
        Me.txtMLSNumHome.Size = New System.Drawing.Size(77, 21)
        Me.txtMLSNumHome.TabIndex = 2
        Me.txtMLSNumHome.Tag = "MLS #"
        '
        'cboLegalRelationship
        '
        Me.cboLegalRelationship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboLegalRelationship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboLegalRelationship.BackColor = System.Drawing.Color.White
        Me.cboLegalRelationship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLegalRelationship.ForeColor = System.Drawing.Color.Black
        Me.cboLegalRelationship.FormattingEnabled = True
        Me.cboLegalRelationship.Location = New System.Drawing.Point(398, 389)
        Me.cboLegalRelationship.Name = "cboLegalRelationship"
        Me.cboLegalRelationship.Size = New System.Drawing.Size(162, 21)
        Me.cboLegalRelationship.TabIndex = 58
        Me.cboLegalRelationship.Tag = "Legal Relationship"
        '
        'Label12
        '
        Me.Label12.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 181)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(78, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "Gen. Condition"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboGeneralCondition
        '
        Me.cboGeneralCondition.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cboGeneralCondition.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboGeneralCondition.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGeneralCondition.BackColor = System.Drawing.Color.White
        Me.cboGeneralCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGeneralCondition.ForeColor = System.Drawing.Color.Black
        Me.cboGeneralCondition.FormattingEnabled = True
        Me.cboGeneralCondition.Items.AddRange(New Object() {"Minor Damage", "Needs Repair", "Renovated", "Needs Cleaning", "Good Condition", "Very Good Condition", "New Home - Mint"})
        Me.cboGeneralCondition.Location = New System.Drawing.Point(99, 178)
        Me.cboGeneralCondition.Name = "cboGeneralCondition"
        Me.cboGeneralCondition.Size = New System.Drawing.Size(460, 21)
        Me.cboGeneralCondition.TabIndex = 28
        Me.cboGeneralCondition.Tag = "General Condition"
        '
        'btnScheduleNextShowing
        '
        Me.btnScheduleNextShowing.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnScheduleNextShowing.Location = New System.Drawing.Point(99, 243)
        Me.btnScheduleNextShowing.Name = "btnScheduleNextShowing"
        Me.btnScheduleNextShowing.Size = New System.Drawing.Size(162, 23)
        Me.btnScheduleNextShowing.TabIndex = 34
        Me.btnScheduleNextShowing.Text = "Schedule It"
        Me.ToolTip1.SetToolTip(Me.btnScheduleNextShowing, "Click to Schedule the Next Showing")
        Me.btnScheduleNextShowing.UseVisualStyleBackColor = True
        '
        'txtNumRooms
        '
        Me.txtNumRooms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtNumRooms.BackColor = System.Drawing.Color.White
        Me.txtNumRooms.ForeColor = System.Drawing.Color.Black
        Me.txtNumRooms.Location = New System.Drawing.Point(502, 13)
        Me.txtNumRooms.MaxLength = 25
        Me.txtNumRooms.Name = "txtNumRooms"
        Me.txtNumRooms.Size = New System.Drawing.Size(57, 21)
        Me.txtNumRooms.TabIndex = 26
        Me.txtNumRooms.Tag = "# Rooms"
        Me.txtNumRooms.Visible = False
        '
        'btnViewParking
        '
        Me.btnViewParking.Location = New System.Drawing.Point(562, 358)
        Me.btnViewParking.Name = "btnViewParking"
        Me.btnViewParking.Size = New System.Drawing.Size(29, 23)
        Me.btnViewParking.TabIndex = 25
        Me.btnViewParking.Text = "..."
        Me.btnViewParking.UseVisualStyleBackColor = True
        Me.btnViewParking.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(302, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 13)
        Me.Label9.TabIndex = 35
        Me.Label9.Text = "Next Open House"
        '
        'cboParking
        '
        Me.cboParking.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboParking.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboParking.BackColor = System.Drawing.Color.White
        Me.cboParking.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParking.ForeColor = System.Drawing.Color.Black
        Me.cboParking.FormattingEnabled = True
        Me.cboParking.Location = New System.Drawing.Point(398, 362)
        Me.cboParking.Name = "cboParking"
        Me.cboParking.Size = New System.Drawing.Size(162, 21)
        Me.cboParking.TabIndex = 54
        Me.cboParking.Tag = "Parking"
        '
        'btnScheduleNextOpenHouse
        '
        Me.btnScheduleNextOpenHouse.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnScheduleNextOpenHouse.Location = New System.Drawing.Point(396, 243)
        Me.btnScheduleNextOpenHouse.Name = "btnScheduleNextOpenHouse"
        Me.btnScheduleNextOpenHouse.Size = New System.Drawing.Size(163, 23)
        Me.btnScheduleNextOpenHouse.TabIndex = 36
        Me.btnScheduleNextOpenHouse.Text = "Schedule It"
        Me.ToolTip1.SetToolTip(Me.btnScheduleNextOpenHouse, "Click to Schedule the Next Open House")
        Me.btnScheduleNextOpenHouse.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(312, 366)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(69, 13)
        Me.Label13.TabIndex = 53
        Me.Label13.Text = "Parking Type"
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(329, 215)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(56, 13)
        Me.Label37.TabIndex = 31
        Me.Label37.Text = "Moving To"
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(284, 116)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Province / State"
        '
        'txtMovingTo
        '
        Me.txtMovingTo.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtMovingTo.BackColor = System.Drawing.Color.White
        Me.txtMovingTo.ForeColor = System.Drawing.Color.Black
        Me.txtMovingTo.Location = New System.Drawing.Point(391, 211)
        Me.txtMovingTo.MaxLength = 25
        Me.txtMovingTo.Name = "txtMovingTo"
        Me.txtMovingTo.Size = New System.Drawing.Size(168, 21)
        Me.txtMovingTo.TabIndex = 32
        Me.txtMovingTo.Tag = "Moving To"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(312, 282)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 40
        Me.Label15.Text = "Heating Type"
        '
        'cboProvState
        '
        Me.cboProvState.BackColor = System.Drawing.Color.White
        Me.cboProvState.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboProvState.ForeColor = System.Drawing.Color.Black
        Me.cboProvState.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProvState.Location = New System.Drawing.Point(374, 112)
        Me.cboProvState.Name = "cboProvState"
        Me.cboProvState.Size = New System.Drawing.Size(185, 21)
        Me.cboProvState.TabIndex = 15
        Me.cboProvState.Tag = "Province/State"
        '
        'Label35
        '
        Me.Label35.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label35.AutoSize = True
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(215, 51)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 13)
        Me.Label35.TabIndex = 3
        Me.Label35.Text = "Sq Feet"
        '
        'cboHeatType
        '
        Me.cboHeatType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboHeatType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboHeatType.BackColor = System.Drawing.Color.White
        Me.cboHeatType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHeatType.ForeColor = System.Drawing.Color.Black
        Me.cboHeatType.FormattingEnabled = True
        Me.cboHeatType.Location = New System.Drawing.Point(398, 278)
        Me.cboHeatType.Name = "cboHeatType"
        Me.cboHeatType.Size = New System.Drawing.Size(162, 21)
        Me.cboHeatType.TabIndex = 41
        Me.cboHeatType.Tag = "Heating Type"
        '
        'txtCity
        '
        Me.txtCity.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.ForeColor = System.Drawing.Color.Black
        Me.txtCity.Location = New System.Drawing.Point(402, 79)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(157, 21)
        Me.txtCity.TabIndex = 11
        Me.txtCity.Tag = "City"
        '
        'txtSquareFootage
        '
        Me.txtSquareFootage.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtSquareFootage.BackColor = System.Drawing.Color.White
        Me.txtSquareFootage.ForeColor = System.Drawing.Color.Black
        Me.txtSquareFootage.Location = New System.Drawing.Point(262, 47)
        Me.txtSquareFootage.MaxLength = 25
        Me.txtSquareFootage.Name = "txtSquareFootage"
        Me.txtSquareFootage.Size = New System.Drawing.Size(56, 21)
        Me.txtSquareFootage.TabIndex = 4
        Me.txtSquareFootage.Tag = "Square Footage"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(18, 149)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(56, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Post Code"
        '
        'btnViewHeatType
        '
        Me.btnViewHeatType.Location = New System.Drawing.Point(562, 274)
        Me.btnViewHeatType.Name = "btnViewHeatType"
        Me.btnViewHeatType.Size = New System.Drawing.Size(29, 23)
        Me.btnViewHeatType.TabIndex = 16
        Me.btnViewHeatType.Text = "..."
        Me.btnViewHeatType.UseVisualStyleBackColor = True
        Me.btnViewHeatType.Visible = False
        '
        'txtPostCode
        '
        Me.txtPostCode.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtPostCode.AsciiOnly = True
        Me.txtPostCode.BackColor = System.Drawing.Color.White
        Me.txtPostCode.ForeColor = System.Drawing.Color.Black
        Me.txtPostCode.Location = New System.Drawing.Point(99, 145)
        Me.txtPostCode.Mask = "00000-9999"
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPostCode.Size = New System.Drawing.Size(100, 21)
        Me.txtPostCode.TabIndex = 17
        Me.txtPostCode.Tag = "Post Code"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(312, 303)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(82, 27)
        Me.Label24.TabIndex = 44
        Me.Label24.Text = "Air Conditioning Type"
        '
        'txtNumBedrooms
        '
        Me.txtNumBedrooms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtNumBedrooms.BackColor = System.Drawing.Color.White
        Me.txtNumBedrooms.ForeColor = System.Drawing.Color.Black
        Me.txtNumBedrooms.Location = New System.Drawing.Point(299, 145)
        Me.txtNumBedrooms.MaxLength = 25
        Me.txtNumBedrooms.Name = "txtNumBedrooms"
        Me.txtNumBedrooms.Size = New System.Drawing.Size(35, 21)
        Me.txtNumBedrooms.TabIndex = 20
        Me.txtNumBedrooms.Tag = "# Bedrooms"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(370, 83)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(26, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "City"
        '
        'Label34
        '
        Me.Label34.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label34.AutoSize = True
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(263, 149)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(36, 13)
        Me.Label34.TabIndex = 19
        Me.Label34.Text = "# Bed"
        '
        'btnChangePostCodeFormat
        '
        Me.btnChangePostCodeFormat.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnChangePostCodeFormat.Location = New System.Drawing.Point(201, 143)
        Me.btnChangePostCodeFormat.Name = "btnChangePostCodeFormat"
        Me.btnChangePostCodeFormat.Size = New System.Drawing.Size(32, 24)
        Me.btnChangePostCodeFormat.TabIndex = 18
        Me.btnChangePostCodeFormat.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnChangePostCodeFormat, "Change Format...")
        Me.btnChangePostCodeFormat.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(18, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(46, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Country"
        '
        'cboACType
        '
        Me.cboACType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboACType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboACType.BackColor = System.Drawing.Color.White
        Me.cboACType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboACType.ForeColor = System.Drawing.Color.Black
        Me.cboACType.FormattingEnabled = True
        Me.cboACType.Location = New System.Drawing.Point(398, 306)
        Me.cboACType.Name = "cboACType"
        Me.cboACType.Size = New System.Drawing.Size(162, 21)
        Me.cboACType.TabIndex = 45
        Me.cboACType.Tag = "Air Conditioning Type"
        '
        'cboCountry
        '
        Me.cboCountry.BackColor = System.Drawing.Color.White
        Me.cboCountry.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboCountry.ForeColor = System.Drawing.Color.Black
        Me.cboCountry.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(99, 112)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(174, 21)
        Me.cboCountry.TabIndex = 13
        Me.cboCountry.Tag = "Province/State"
        '
        'btnViewAirType
        '
        Me.btnViewAirType.Location = New System.Drawing.Point(562, 302)
        Me.btnViewAirType.Name = "btnViewAirType"
        Me.btnViewAirType.Size = New System.Drawing.Size(29, 23)
        Me.btnViewAirType.TabIndex = 19
        Me.btnViewAirType.Text = "..."
        Me.btnViewAirType.UseVisualStyleBackColor = True
        Me.btnViewAirType.Visible = False
        '
        'cboBasementType
        '
        Me.cboBasementType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboBasementType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboBasementType.BackColor = System.Drawing.Color.White
        Me.cboBasementType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBasementType.ForeColor = System.Drawing.Color.Black
        Me.cboBasementType.FormattingEnabled = True
        Me.cboBasementType.Location = New System.Drawing.Point(398, 334)
        Me.cboBasementType.Name = "cboBasementType"
        Me.cboBasementType.Size = New System.Drawing.Size(162, 21)
        Me.cboBasementType.TabIndex = 50
        Me.cboBasementType.Tag = "Basement Type"
        '
        'btnViewBasementType
        '
        Me.btnViewBasementType.Location = New System.Drawing.Point(562, 330)
        Me.btnViewBasementType.Name = "btnViewBasementType"
        Me.btnViewBasementType.Size = New System.Drawing.Size(29, 23)
        Me.btnViewBasementType.TabIndex = 22
        Me.btnViewBasementType.Text = "..."
        Me.btnViewBasementType.UseVisualStyleBackColor = True
        Me.btnViewBasementType.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(312, 338)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(81, 13)
        Me.Label25.TabIndex = 49
        Me.Label25.Text = "Basement Type"
        '
        'cboNeighbourhood
        '
        Me.cboNeighbourhood.BackColor = System.Drawing.Color.White
        Me.cboNeighbourhood.ForeColor = System.Drawing.Color.Black
        Me.cboNeighbourhood.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNeighbourhood.Location = New System.Drawing.Point(99, 304)
        Me.cboNeighbourhood.Name = "cboNeighbourhood"
        Me.cboNeighbourhood.Size = New System.Drawing.Size(162, 21)
        Me.cboNeighbourhood.TabIndex = 43
        Me.cboNeighbourhood.Tag = "Province/State"
        '
        'cboRegion
        '
        Me.cboRegion.BackColor = System.Drawing.Color.White
        Me.cboRegion.ForeColor = System.Drawing.Color.Black
        Me.cboRegion.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRegion.Location = New System.Drawing.Point(99, 276)
        Me.cboRegion.Name = "cboRegion"
        Me.cboRegion.Size = New System.Drawing.Size(162, 21)
        Me.cboRegion.TabIndex = 38
        Me.cboRegion.Tag = "Province/State"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(18, 308)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(80, 13)
        Me.Label51.TabIndex = 42
        Me.Label51.Text = "Neighbourhood"
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(327, 51)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(44, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Lot Size"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(18, 336)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(76, 13)
        Me.Label40.TabIndex = 46
        Me.Label40.Text = "Property Type"
        '
        'cboPropertyType
        '
        Me.cboPropertyType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboPropertyType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboPropertyType.BackColor = System.Drawing.Color.White
        Me.cboPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropertyType.ForeColor = System.Drawing.Color.Black
        Me.cboPropertyType.FormattingEnabled = True
        Me.cboPropertyType.Location = New System.Drawing.Point(99, 332)
        Me.cboPropertyType.Name = "cboPropertyType"
        Me.cboPropertyType.Size = New System.Drawing.Size(162, 21)
        Me.cboPropertyType.TabIndex = 47
        Me.cboPropertyType.Tag = "Property Type"
        '
        'btnViewHomeStyle
        '
        Me.btnViewHomeStyle.Location = New System.Drawing.Point(268, 332)
        Me.btnViewHomeStyle.Name = "btnViewHomeStyle"
        Me.btnViewHomeStyle.Size = New System.Drawing.Size(29, 23)
        Me.btnViewHomeStyle.TabIndex = 48
        Me.btnViewHomeStyle.Text = "..."
        Me.btnViewHomeStyle.UseVisualStyleBackColor = True
        Me.btnViewHomeStyle.Visible = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(18, 392)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 13)
        Me.Label36.TabIndex = 55
        Me.Label36.Text = "Year Built"
        '
        'cboHomeStyle
        '
        Me.cboHomeStyle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboHomeStyle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboHomeStyle.BackColor = System.Drawing.Color.White
        Me.cboHomeStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHomeStyle.ForeColor = System.Drawing.Color.Black
        Me.cboHomeStyle.FormattingEnabled = True
        Me.cboHomeStyle.Location = New System.Drawing.Point(99, 360)
        Me.cboHomeStyle.Name = "cboHomeStyle"
        Me.cboHomeStyle.Size = New System.Drawing.Size(162, 21)
        Me.cboHomeStyle.TabIndex = 52
        Me.cboHomeStyle.Tag = "Home Style"
        '
        'txtYearBuilt
        '
        Me.txtYearBuilt.BackColor = System.Drawing.Color.White
        Me.txtYearBuilt.ForeColor = System.Drawing.Color.Black
        Me.txtYearBuilt.Location = New System.Drawing.Point(99, 388)
        Me.txtYearBuilt.MaxLength = 25
        Me.txtYearBuilt.Name = "txtYearBuilt"
        Me.txtYearBuilt.Size = New System.Drawing.Size(162, 21)
        Me.txtYearBuilt.TabIndex = 56
        Me.txtYearBuilt.Tag = "Year Built"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(18, 364)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(61, 13)
        Me.Label29.TabIndex = 51
        Me.Label29.Text = "Home Style"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(18, 280)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Region"
        '
        'btnViewPropType
        '
        Me.btnViewPropType.Location = New System.Drawing.Point(268, 276)
        Me.btnViewPropType.Name = "btnViewPropType"
        Me.btnViewPropType.Size = New System.Drawing.Size(29, 23)
        Me.btnViewPropType.TabIndex = 39
        Me.btnViewPropType.Text = "..."
        Me.btnViewPropType.UseVisualStyleBackColor = True
        Me.btnViewPropType.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(30, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Property Information"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 115
        Me.PictureBox2.TabStop = False
        '
        'grpCurrentlyListed
        '
        Me.grpCurrentlyListed.Controls.Add(Me.Label91)
        Me.grpCurrentlyListed.Controls.Add(Me.cboListingExpiryDate)
        Me.grpCurrentlyListed.Controls.Add(Me.chkRealRemindListingDate)
        Me.grpCurrentlyListed.Controls.Add(Me.Label50)
        Me.grpCurrentlyListed.Controls.Add(Me.txtListingPrice)
        Me.grpCurrentlyListed.Controls.Add(Me.chkCurrentlyListed)
        Me.grpCurrentlyListed.Controls.Add(Me.Label77)
        Me.grpCurrentlyListed.Controls.Add(Me.cboListingDate)
        Me.grpCurrentlyListed.ForeColor = System.Drawing.Color.Black
        Me.grpCurrentlyListed.Location = New System.Drawing.Point(575, 160)
        Me.grpCurrentlyListed.Name = "grpCurrentlyListed"
        Me.grpCurrentlyListed.Size = New System.Drawing.Size(253, 138)
        Me.grpCurrentlyListed.TabIndex = 59
        Me.grpCurrentlyListed.TabStop = False
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(9, 106)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(59, 13)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "Expires On"
        '
        'cboListingExpiryDate
        '
        Me.cboListingExpiryDate.BackColor = System.Drawing.Color.White
        Me.cboListingExpiryDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboListingExpiryDate.CustomFormat = "MMM-dd-yyyy"
        Me.cboListingExpiryDate.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.cboListingExpiryDate.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboListingExpiryDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboListingExpiryDate.DropDownCalendar.Name = ""
        Me.cboListingExpiryDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboListingExpiryDate.DropDownCalendar.TabIndex = 0
        Me.cboListingExpiryDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboListingExpiryDate.EditStyle = Janus.Windows.CalendarCombo.EditStyle.SpinButton
        Me.cboListingExpiryDate.Enabled = False
        Me.cboListingExpiryDate.ForeColor = System.Drawing.Color.Black
        Me.cboListingExpiryDate.Location = New System.Drawing.Point(73, 102)
        Me.cboListingExpiryDate.Name = "cboListingExpiryDate"
        Me.cboListingExpiryDate.Size = New System.Drawing.Size(135, 21)
        Me.cboListingExpiryDate.TabIndex = 7
        Me.cboListingExpiryDate.Tag = "Date this Listing Expires"
        Me.cboListingExpiryDate.TodayButtonText = "Go To Today"
        Me.cboListingExpiryDate.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'chkRealRemindListingDate
        '
        Me.chkRealRemindListingDate.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRealRemindListingDate.Enabled = False
        Me.chkRealRemindListingDate.Image = My.Resources.Resources.clock
        Me.chkRealRemindListingDate.Location = New System.Drawing.Point(214, 38)
        Me.chkRealRemindListingDate.Name = "chkRealRemindListingDate"
        Me.chkRealRemindListingDate.Size = New System.Drawing.Size(30, 30)
        Me.chkRealRemindListingDate.TabIndex = 3
        Me.chkRealRemindListingDate.UseVisualStyleBackColor = True
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Black
        Me.Label50.Location = New System.Drawing.Point(9, 48)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(58, 13)
        Me.Label50.TabIndex = 1
        Me.Label50.Text = "List Price $"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtListingPrice
        '
        Me.txtListingPrice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtListingPrice.Enabled = False
        Me.txtListingPrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListingPrice.ForeColor = System.Drawing.Color.Black
        Me.txtListingPrice.Location = New System.Drawing.Point(73, 43)
        Me.txtListingPrice.MaxLength = 25
        Me.txtListingPrice.Name = "txtListingPrice"
        Me.txtListingPrice.Size = New System.Drawing.Size(135, 22)
        Me.txtListingPrice.TabIndex = 2
        Me.txtListingPrice.Tag = "Listing Price"
        Me.txtListingPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkCurrentlyListed
        '
        Me.chkCurrentlyListed.AutoSize = True
        Me.chkCurrentlyListed.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrentlyListed.ForeColor = System.Drawing.Color.DarkGreen
        Me.chkCurrentlyListed.Location = New System.Drawing.Point(12, 20)
        Me.chkCurrentlyListed.Name = "chkCurrentlyListed"
        Me.chkCurrentlyListed.Size = New System.Drawing.Size(60, 17)
        Me.chkCurrentlyListed.TabIndex = 0
        Me.chkCurrentlyListed.Text = "Listed"
        Me.chkCurrentlyListed.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(9, 77)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(49, 13)
        Me.Label77.TabIndex = 4
        Me.Label77.Text = "List Date"
        '
        'cboListingDate
        '
        Me.cboListingDate.BackColor = System.Drawing.Color.White
        Me.cboListingDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboListingDate.CustomFormat = "MMM-dd-yyyy"
        Me.cboListingDate.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.cboListingDate.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboListingDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboListingDate.DropDownCalendar.Name = ""
        Me.cboListingDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboListingDate.DropDownCalendar.TabIndex = 0
        Me.cboListingDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboListingDate.EditStyle = Janus.Windows.CalendarCombo.EditStyle.SpinButton
        Me.cboListingDate.Enabled = False
        Me.cboListingDate.ForeColor = System.Drawing.Color.Black
        Me.cboListingDate.Location = New System.Drawing.Point(73, 73)
        Me.cboListingDate.Name = "cboListingDate"
        Me.cboListingDate.Size = New System.Drawing.Size(135, 21)
        Me.cboListingDate.TabIndex = 5
        Me.cboListingDate.Tag = "Date of Home Listing"
        Me.cboListingDate.TodayButtonText = "Go To Today"
        Me.cboListingDate.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'grpCurrentlySold
        '
        Me.grpCurrentlySold.Controls.Add(Me.chkRealRemindPossessionDate)
        Me.grpCurrentlySold.Controls.Add(Me.chkRealRemindDateofSale)
        Me.grpCurrentlySold.Controls.Add(Me.Label90)
        Me.grpCurrentlySold.Controls.Add(Me.cboPossessionDate)
        Me.grpCurrentlySold.Controls.Add(Me.chkCurrentlySold)
        Me.grpCurrentlySold.Controls.Add(Me.Label83)
        Me.grpCurrentlySold.Controls.Add(Me.Label79)
        Me.grpCurrentlySold.Controls.Add(Me.cboSaleDate)
        Me.grpCurrentlySold.Controls.Add(Me.txtSalePrice)
        Me.grpCurrentlySold.ForeColor = System.Drawing.Color.Black
        Me.grpCurrentlySold.Location = New System.Drawing.Point(575, 307)
        Me.grpCurrentlySold.Name = "grpCurrentlySold"
        Me.grpCurrentlySold.Size = New System.Drawing.Size(253, 138)
        Me.grpCurrentlySold.TabIndex = 60
        Me.grpCurrentlySold.TabStop = False
        '
        'chkRealRemindPossessionDate
        '
        Me.chkRealRemindPossessionDate.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRealRemindPossessionDate.Enabled = False
        Me.chkRealRemindPossessionDate.Image = My.Resources.Resources.clock
        Me.chkRealRemindPossessionDate.Location = New System.Drawing.Point(214, 96)
        Me.chkRealRemindPossessionDate.Name = "chkRealRemindPossessionDate"
        Me.chkRealRemindPossessionDate.Size = New System.Drawing.Size(30, 30)
        Me.chkRealRemindPossessionDate.TabIndex = 8
        Me.chkRealRemindPossessionDate.UseVisualStyleBackColor = True
        '
        'chkRealRemindDateofSale
        '
        Me.chkRealRemindDateofSale.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRealRemindDateofSale.Enabled = False
        Me.chkRealRemindDateofSale.Image = My.Resources.Resources.clock
        Me.chkRealRemindDateofSale.Location = New System.Drawing.Point(214, 38)
        Me.chkRealRemindDateofSale.Name = "chkRealRemindDateofSale"
        Me.chkRealRemindDateofSale.Size = New System.Drawing.Size(30, 30)
        Me.chkRealRemindDateofSale.TabIndex = 3
        Me.chkRealRemindDateofSale.UseVisualStyleBackColor = True
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(8, 105)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(59, 13)
        Me.Label90.TabIndex = 6
        Me.Label90.Text = "Possession"
        '
        'cboPossessionDate
        '
        Me.cboPossessionDate.BackColor = System.Drawing.Color.White
        Me.cboPossessionDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboPossessionDate.CustomFormat = "MMM-dd-yyyy"
        Me.cboPossessionDate.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.cboPossessionDate.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboPossessionDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboPossessionDate.DropDownCalendar.Name = ""
        Me.cboPossessionDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboPossessionDate.DropDownCalendar.TabIndex = 0
        Me.cboPossessionDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboPossessionDate.EditStyle = Janus.Windows.CalendarCombo.EditStyle.SpinButton
        Me.cboPossessionDate.Enabled = False
        Me.cboPossessionDate.ForeColor = System.Drawing.Color.Black
        Me.cboPossessionDate.Location = New System.Drawing.Point(73, 101)
        Me.cboPossessionDate.Name = "cboPossessionDate"
        Me.cboPossessionDate.Size = New System.Drawing.Size(135, 21)
        Me.cboPossessionDate.TabIndex = 7
        Me.cboPossessionDate.Tag = "Date of Home Sale"
        Me.cboPossessionDate.TodayButtonText = "Go To Today"
        Me.cboPossessionDate.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'chkCurrentlySold
        '
        Me.chkCurrentlySold.AutoSize = True
        Me.chkCurrentlySold.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCurrentlySold.ForeColor = System.Drawing.Color.DarkBlue
        Me.chkCurrentlySold.Location = New System.Drawing.Point(11, 20)
        Me.chkCurrentlySold.Name = "chkCurrentlySold"
        Me.chkCurrentlySold.Size = New System.Drawing.Size(50, 17)
        Me.chkCurrentlySold.TabIndex = 0
        Me.chkCurrentlySold.Text = "Sold"
        Me.chkCurrentlySold.UseVisualStyleBackColor = True
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(8, 76)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(53, 13)
        Me.Label83.TabIndex = 4
        Me.Label83.Text = "Sold Date"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label79.ForeColor = System.Drawing.Color.Black
        Me.Label79.Location = New System.Drawing.Point(8, 47)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(62, 13)
        Me.Label79.TabIndex = 1
        Me.Label79.Text = "Sold Price $"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboSaleDate
        '
        Me.cboSaleDate.BackColor = System.Drawing.Color.White
        Me.cboSaleDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboSaleDate.CustomFormat = "MMM-dd-yyyy"
        Me.cboSaleDate.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        Me.cboSaleDate.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboSaleDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboSaleDate.DropDownCalendar.Name = ""
        Me.cboSaleDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboSaleDate.DropDownCalendar.TabIndex = 0
        Me.cboSaleDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboSaleDate.EditStyle = Janus.Windows.CalendarCombo.EditStyle.SpinButton
        Me.cboSaleDate.Enabled = False
        Me.cboSaleDate.ForeColor = System.Drawing.Color.Black
        Me.cboSaleDate.Location = New System.Drawing.Point(73, 72)
        Me.cboSaleDate.Name = "cboSaleDate"
        Me.cboSaleDate.Size = New System.Drawing.Size(135, 21)
        Me.cboSaleDate.TabIndex = 5
        Me.cboSaleDate.Tag = "Date of Home Sale"
        Me.cboSaleDate.TodayButtonText = "Go To Today"
        Me.cboSaleDate.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'txtSalePrice
        '
        Me.txtSalePrice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSalePrice.Enabled = False
        Me.txtSalePrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSalePrice.ForeColor = System.Drawing.Color.Black
        Me.txtSalePrice.Location = New System.Drawing.Point(73, 42)
        Me.txtSalePrice.MaxLength = 25
        Me.txtSalePrice.Name = "txtSalePrice"
        Me.txtSalePrice.Size = New System.Drawing.Size(135, 22)
        Me.txtSalePrice.TabIndex = 2
        Me.txtSalePrice.Tag = "Sale Price"
        Me.txtSalePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'tabFees
        '
        Me.tabFees.Controls.Add(Me.Panel1)
        Me.tabFees.ImageKey = "money_delete.png"
        Me.tabFees.Location = New System.Drawing.Point(4, 23)
        Me.tabFees.Name = "tabFees"
        Me.tabFees.Size = New System.Drawing.Size(860, 471)
        Me.tabFees.TabIndex = 8
        Me.tabFees.Text = "Fees on Sale"
        Me.tabFees.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblFeesDisabled)
        Me.Panel1.Controls.Add(Me.optOverrideStdFees)
        Me.Panel1.Controls.Add(Me.optUseStandardFees)
        Me.Panel1.Controls.Add(Me.btnNewFee)
        Me.Panel1.Controls.Add(Me.btnDeleteFee)
        Me.Panel1.Controls.Add(Me.btnEditFee)
        Me.Panel1.Controls.Add(Me.btnDuplicateStdFees)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.gridFees)
        Me.Panel1.Location = New System.Drawing.Point(6, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(848, 458)
        Me.Panel1.TabIndex = 2
        '
        'lblFeesDisabled
        '
        Me.lblFeesDisabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeesDisabled.ForeColor = System.Drawing.Color.Black
        Me.lblFeesDisabled.Location = New System.Drawing.Point(205, 23)
        Me.lblFeesDisabled.Name = "lblFeesDisabled"
        Me.lblFeesDisabled.Size = New System.Drawing.Size(624, 16)
        Me.lblFeesDisabled.TabIndex = 118
        Me.lblFeesDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'optOverrideStdFees
        '
        Me.optOverrideStdFees.AutoSize = True
        Me.optOverrideStdFees.Location = New System.Drawing.Point(298, 48)
        Me.optOverrideStdFees.Name = "optOverrideStdFees"
        Me.optOverrideStdFees.Size = New System.Drawing.Size(234, 17)
        Me.optOverrideStdFees.TabIndex = 117
        Me.optOverrideStdFees.Text = "Deduct These Specific Fees (defined below)"
        Me.ToolTip1.SetToolTip(Me.optOverrideStdFees, "Override the standard fees and create the specific fees to be deducted from your " & _
                "remuneration for this sale transaction")
        Me.optOverrideStdFees.UseVisualStyleBackColor = True
        '
        'optUseStandardFees
        '
        Me.optUseStandardFees.AutoSize = True
        Me.optUseStandardFees.Checked = True
        Me.optUseStandardFees.Location = New System.Drawing.Point(14, 48)
        Me.optUseStandardFees.Name = "optUseStandardFees"
        Me.optUseStandardFees.Size = New System.Drawing.Size(251, 17)
        Me.optUseStandardFees.TabIndex = 116
        Me.optUseStandardFees.TabStop = True
        Me.optUseStandardFees.Text = "Deduct Standard Fees for this Sale Transaction"
        Me.ToolTip1.SetToolTip(Me.optUseStandardFees, "Use the default fees defined in Manage --> Standard Fees")
        Me.optUseStandardFees.UseVisualStyleBackColor = True
        '
        'btnNewFee
        '
        Me.btnNewFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewFee.Enabled = False
        Me.btnNewFee.Location = New System.Drawing.Point(14, 425)
        Me.btnNewFee.Name = "btnNewFee"
        Me.btnNewFee.Size = New System.Drawing.Size(75, 23)
        Me.btnNewFee.TabIndex = 115
        Me.btnNewFee.Text = "New"
        Me.ToolTip1.SetToolTip(Me.btnNewFee, "New Fee")
        Me.btnNewFee.UseVisualStyleBackColor = True
        '
        'btnDeleteFee
        '
        Me.btnDeleteFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteFee.Enabled = False
        Me.btnDeleteFee.Location = New System.Drawing.Point(176, 425)
        Me.btnDeleteFee.Name = "btnDeleteFee"
        Me.btnDeleteFee.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteFee.TabIndex = 3
        Me.btnDeleteFee.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteFee, "Delete Selected Fee")
        Me.btnDeleteFee.UseVisualStyleBackColor = True
        '
        'btnEditFee
        '
        Me.btnEditFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditFee.Enabled = False
        Me.btnEditFee.Location = New System.Drawing.Point(95, 425)
        Me.btnEditFee.Name = "btnEditFee"
        Me.btnEditFee.Size = New System.Drawing.Size(75, 23)
        Me.btnEditFee.TabIndex = 2
        Me.btnEditFee.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnEditFee, "Open Selected Fee")
        Me.btnEditFee.UseVisualStyleBackColor = True
        '
        'btnDuplicateStdFees
        '
        Me.btnDuplicateStdFees.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDuplicateStdFees.Enabled = False
        Me.btnDuplicateStdFees.Location = New System.Drawing.Point(695, 426)
        Me.btnDuplicateStdFees.Name = "btnDuplicateStdFees"
        Me.btnDuplicateStdFees.Size = New System.Drawing.Size(136, 23)
        Me.btnDuplicateStdFees.TabIndex = 19
        Me.btnDuplicateStdFees.Text = "Duplicate Standard Fees"
        Me.ToolTip1.SetToolTip(Me.btnDuplicateStdFees, "Adds a copy of all Standard Fees for customization")
        Me.btnDuplicateStdFees.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 108
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(31, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 24)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Fees on Sale"
        '
        'gridFees
        '
        Me.gridFees.AcceptsEscape = False
        Me.gridFees.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridFees.AlternatingColors = True
        Me.gridFees.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridFees.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridFees.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridFees.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridFees.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridFees.ColumnAutoResize = True
        Me.gridFees.EmptyRows = True
        Me.gridFees.Enabled = False
        Me.gridFees.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.None
        Me.gridFees.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridFees.FlatBorderColor = System.Drawing.Color.Black
        Me.gridFees.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridFees.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridFees.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.gridFees.FrozenColumns = 2
        Me.gridFees.GridLineColor = System.Drawing.Color.Silver
        Me.gridFees.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridFees.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridFees.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridFees.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFees.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridFees.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridFees.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridFees.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFees.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridFees.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Flat
        Me.gridFees.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridFees.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridFees.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridFees.Location = New System.Drawing.Point(14, 79)
        Me.gridFees.Name = "gridFees"
        Me.gridFees.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridFees.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFees.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridFees.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFees.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridFees.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridFees.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridFees.SelectionMode = Janus.Windows.GridEX.SelectionMode.SingleSelection
        Me.gridFees.Size = New System.Drawing.Size(815, 339)
        Me.gridFees.TabIndex = 1
        Me.gridFees.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ExitControl
        Me.gridFees.TabStop = False
        Me.gridFees.ThemedAreas = CType((((((Janus.Windows.GridEX.ThemedArea.Headings Or Janus.Windows.GridEX.ThemedArea.FilterBar) _
                    Or Janus.Windows.GridEX.ThemedArea.Borders) _
                    Or Janus.Windows.GridEX.ThemedArea.GroupByBox) _
                    Or Janus.Windows.GridEX.ThemedArea.RecordNavigator) _
                    Or Janus.Windows.GridEX.ThemedArea.ToolbarLayoutButton), Janus.Windows.GridEX.ThemedArea)
        Me.gridFees.WatermarkImage.Alpha = 30
        Me.gridFees.WatermarkImage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.gridFees.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'tabCommission
        '
        Me.tabCommission.Controls.Add(Me.Panel7)
        Me.tabCommission.ImageKey = "money.png"
        Me.tabCommission.Location = New System.Drawing.Point(4, 23)
        Me.tabCommission.Name = "tabCommission"
        Me.tabCommission.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommission.Size = New System.Drawing.Size(860, 471)
        Me.tabCommission.TabIndex = 6
        Me.tabCommission.Text = "Remuneration"
        Me.tabCommission.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel7.BackColor = System.Drawing.Color.White
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel7.Controls.Add(Me.lblRemunerationOn)
        Me.Panel7.Controls.Add(Me.PictureBox8)
        Me.Panel7.Controls.Add(Me.GroupBox2)
        Me.Panel7.Controls.Add(Me.GroupBox1)
        Me.Panel7.Controls.Add(Me.ListingCommissionCtl)
        Me.Panel7.Location = New System.Drawing.Point(6, 7)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(848, 458)
        Me.Panel7.TabIndex = 0
        '
        'lblRemunerationOn
        '
        Me.lblRemunerationOn.AutoSize = True
        Me.lblRemunerationOn.BackColor = System.Drawing.Color.Transparent
        Me.lblRemunerationOn.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemunerationOn.ForeColor = System.Drawing.Color.Black
        Me.lblRemunerationOn.Location = New System.Drawing.Point(30, 9)
        Me.lblRemunerationOn.Name = "lblRemunerationOn"
        Me.lblRemunerationOn.Size = New System.Drawing.Size(144, 24)
        Me.lblRemunerationOn.TabIndex = 0
        Me.lblRemunerationOn.Text = "Remuneration on"
        '
        'PictureBox8
        '
        Me.PictureBox8.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 108
        Me.PictureBox8.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.chkOverride)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(13, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(134, 153)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Override Default Settings"
        '
        'chkOverride
        '
        Me.chkOverride.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverride.Location = New System.Drawing.Point(22, 46)
        Me.chkOverride.Name = "chkOverride"
        Me.chkOverride.Size = New System.Drawing.Size(91, 68)
        Me.chkOverride.TabIndex = 0
        Me.chkOverride.Text = "Use custom remuneration rates for this client"
        Me.chkOverride.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.gridCommission)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(13, 196)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(721, 227)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Calculated Remuneration"
        '
        'gridCommission
        '
        Me.gridCommission.AcceptsEscape = False
        Me.gridCommission.AllowColumnDrag = False
        Me.gridCommission.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridCommission.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommission.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCommission.AutoEdit = True
        Me.gridCommission.AutomaticSort = False
        Me.gridCommission.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridCommission.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.OneCell
        Me.gridCommission.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable></GridEXLayoutData>"
        Me.gridCommission.DesignTimeLayout = GridEXLayout1
        Me.gridCommission.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.Regular
        Me.gridCommission.EmptyRows = True
        Me.gridCommission.FlatBorderColor = System.Drawing.Color.Black
        Me.gridCommission.FocusCellFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommission.FocusCellFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.FocusStyle = Janus.Windows.GridEX.FocusStyle.Solid
        Me.gridCommission.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridCommission.FrozenColumns = 1
        Me.gridCommission.GridLineColor = System.Drawing.Color.SteelBlue
        Me.gridCommission.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridCommission.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridCommission.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridCommission.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridCommission.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.GroupByBoxVisible = False
        Me.gridCommission.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Flat
        Me.gridCommission.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridCommission.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridCommission.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridCommission.Location = New System.Drawing.Point(14, 17)
        Me.gridCommission.Name = "gridCommission"
        Me.gridCommission.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.gridCommission.RowFormatStyle.BackColor = System.Drawing.Color.White
        Me.gridCommission.RowFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.SelectedFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommission.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommission.SelectedInactiveFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommission.Size = New System.Drawing.Size(691, 204)
        Me.gridCommission.TabIndex = 0
        Me.gridCommission.TabStop = False
        Me.gridCommission.ThemedAreas = CType((((((Janus.Windows.GridEX.ThemedArea.Headings Or Janus.Windows.GridEX.ThemedArea.FilterBar) _
                    Or Janus.Windows.GridEX.ThemedArea.Borders) _
                    Or Janus.Windows.GridEX.ThemedArea.GroupByBox) _
                    Or Janus.Windows.GridEX.ThemedArea.RecordNavigator) _
                    Or Janus.Windows.GridEX.ThemedArea.ToolbarLayoutButton), Janus.Windows.GridEX.ThemedArea)
        Me.gridCommission.TreeLineColor = System.Drawing.Color.SteelBlue
        Me.gridCommission.UpdateMode = Janus.Windows.GridEX.UpdateMode.WhenDataSourceRequired
        '
        'ListingCommissionCtl
        '
        Me.ListingCommissionCtl.BackColor = System.Drawing.Color.Transparent
        Me.ListingCommissionCtl.Enabled = False
        Me.ListingCommissionCtl.IsDirty = False
        Me.ListingCommissionCtl.Location = New System.Drawing.Point(154, 34)
        Me.ListingCommissionCtl.Name = "ListingCommissionCtl"
        Me.ListingCommissionCtl.Size = New System.Drawing.Size(590, 160)
        Me.ListingCommissionCtl.TabIndex = 2
        '
        'tabPhotos
        '
        Me.tabPhotos.Controls.Add(Me.Panel2)
        Me.tabPhotos.ImageKey = "picture.png"
        Me.tabPhotos.Location = New System.Drawing.Point(4, 23)
        Me.tabPhotos.Name = "tabPhotos"
        Me.tabPhotos.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPhotos.Size = New System.Drawing.Size(860, 471)
        Me.tabPhotos.TabIndex = 7
        Me.tabPhotos.Text = "Photos"
        Me.tabPhotos.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Location = New System.Drawing.Point(6, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(848, 458)
        Me.Panel2.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(30, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 24)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Property Photos"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnZoom)
        Me.GroupBox5.Controls.Add(Me.btnDeleteImage)
        Me.GroupBox5.Controls.Add(Me.btnAddImage)
        Me.GroupBox5.Controls.Add(Me.homePhotos)
        Me.GroupBox5.Location = New System.Drawing.Point(13, 41)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(822, 165)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        '
        'btnZoom
        '
        Me.btnZoom.Image = CType(resources.GetObject("btnZoom.Image"), System.Drawing.Image)
        Me.btnZoom.Location = New System.Drawing.Point(94, 128)
        Me.btnZoom.Name = "btnZoom"
        Me.btnZoom.Size = New System.Drawing.Size(35, 24)
        Me.btnZoom.TabIndex = 3
        Me.btnZoom.UseVisualStyleBackColor = True
        '
        'btnDeleteImage
        '
        Me.btnDeleteImage.Image = CType(resources.GetObject("btnDeleteImage.Image"), System.Drawing.Image)
        Me.btnDeleteImage.Location = New System.Drawing.Point(53, 128)
        Me.btnDeleteImage.Name = "btnDeleteImage"
        Me.btnDeleteImage.Size = New System.Drawing.Size(35, 24)
        Me.btnDeleteImage.TabIndex = 2
        Me.btnDeleteImage.UseVisualStyleBackColor = True
        '
        'btnAddImage
        '
        Me.btnAddImage.Image = CType(resources.GetObject("btnAddImage.Image"), System.Drawing.Image)
        Me.btnAddImage.Location = New System.Drawing.Point(12, 128)
        Me.btnAddImage.Name = "btnAddImage"
        Me.btnAddImage.Size = New System.Drawing.Size(35, 24)
        Me.btnAddImage.TabIndex = 1
        Me.btnAddImage.UseVisualStyleBackColor = True
        '
        'homePhotos
        '
        Me.homePhotos.ImageHeight = 64
        Me.homePhotos.Images = CType(resources.GetObject("homePhotos.Images"), System.Collections.ArrayList)
        Me.homePhotos.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.homePhotos.ImageWidth = 64
        Me.homePhotos.Location = New System.Drawing.Point(15, 27)
        Me.homePhotos.Name = "homePhotos"
        Me.homePhotos.Size = New System.Drawing.Size(789, 95)
        Me.homePhotos.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 110
        Me.PictureBox4.TabStop = False
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.Panel3)
        Me.tabNotes.ImageKey = "note.png"
        Me.tabNotes.Location = New System.Drawing.Point(4, 23)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(860, 471)
        Me.tabNotes.TabIndex = 2
        Me.tabNotes.Text = "Notes"
        Me.tabNotes.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.txtHomeSaleNotes)
        Me.Panel3.Controls.Add(Me.PictureBox3)
        Me.Panel3.Location = New System.Drawing.Point(6, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(848, 458)
        Me.Panel3.TabIndex = 117
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(30, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 24)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Notes"
        '
        'txtHomeSaleNotes
        '
        Me.txtHomeSaleNotes.Location = New System.Drawing.Point(13, 36)
        Me.txtHomeSaleNotes.Multiline = True
        Me.txtHomeSaleNotes.Name = "txtHomeSaleNotes"
        Me.txtHomeSaleNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHomeSaleNotes.Size = New System.Drawing.Size(820, 371)
        Me.txtHomeSaleNotes.TabIndex = 3
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 13)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 115
        Me.PictureBox3.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "house.png")
        Me.ImageList1.Images.SetKeyName(1, "information.png")
        Me.ImageList1.Images.SetKeyName(2, "note.png")
        Me.ImageList1.Images.SetKeyName(3, "money.png")
        Me.ImageList1.Images.SetKeyName(4, "picture.png")
        Me.ImageList1.Images.SetKeyName(5, "money_delete.png")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(711, 529)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(794, 529)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'openImageFile
        '
        Me.openImageFile.Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
        Me.openImageFile.Title = "Select Photo"
        '
        'cboClient
        '
        Me.cboClient.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cboClient.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboClient.BackColor = System.Drawing.Color.White
        Me.cboClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboClient.ForeColor = System.Drawing.Color.Black
        Me.cboClient.FormattingEnabled = True
        Me.cboClient.Location = New System.Drawing.Point(566, 14)
        Me.cboClient.Name = "cboClient"
        Me.cboClient.Size = New System.Drawing.Size(267, 21)
        Me.cboClient.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.cboClient, "Attribute this expense to a client")
        Me.cboClient.Visible = False
        '
        'panelAll
        '
        Me.panelAll.BackColor = System.Drawing.Color.Transparent
        Me.panelAll.Controls.Add(Me.btnNewClient)
        Me.panelAll.Controls.Add(Me.lblClient)
        Me.panelAll.Controls.Add(Me.cboClient)
        Me.panelAll.Controls.Add(Me.tabListing)
        Me.panelAll.Controls.Add(Me.btnCancel)
        Me.panelAll.Controls.Add(Me.btnOK)
        Me.panelAll.Location = New System.Drawing.Point(7, -2)
        Me.panelAll.Name = "panelAll"
        Me.panelAll.Size = New System.Drawing.Size(873, 551)
        Me.panelAll.TabIndex = 0
        '
        'btnNewClient
        '
        Me.btnNewClient.Location = New System.Drawing.Point(837, 13)
        Me.btnNewClient.Name = "btnNewClient"
        Me.btnNewClient.Size = New System.Drawing.Size(29, 23)
        Me.btnNewClient.TabIndex = 3
        Me.btnNewClient.Text = "..."
        Me.btnNewClient.UseVisualStyleBackColor = True
        Me.btnNewClient.Visible = False
        '
        'lblClient
        '
        Me.lblClient.AutoSize = True
        Me.lblClient.BackColor = System.Drawing.Color.Transparent
        Me.lblClient.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClient.Location = New System.Drawing.Point(485, 18)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Size = New System.Drawing.Size(77, 13)
        Me.lblClient.TabIndex = 1
        Me.lblClient.Text = "Select Client"
        '
        'frmListing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(888, 560)
        Me.Controls.Add(Me.panelAll)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmListing"
        Me.Text = "New Property Listing"
        Me.tabListing.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        CType(Me.picMainImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpCurrentlyListed.ResumeLayout(False)
        Me.grpCurrentlyListed.PerformLayout()
        Me.grpCurrentlySold.ResumeLayout(False)
        Me.grpCurrentlySold.PerformLayout()
        Me.tabFees.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommission.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.gridCommission, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabPhotos.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelAll.ResumeLayout(False)
        Me.panelAll.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
