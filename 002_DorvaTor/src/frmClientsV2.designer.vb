Partial Class frmClientsV2
    Inherits DorvaTor.dlgBaseDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim GridEXLayout1 As Janus.Windows.GridEX.GridEXLayout
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmClientsV2))
        GridEXLayout1 = New Janus.Windows.GridEX.GridEXLayout
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkActiveStatus = New System.Windows.Forms.CheckBox
        Me.chkHotProspect = New System.Windows.Forms.CheckBox
        Me.btnEditClientGroups = New System.Windows.Forms.Button
        Me.btnClearClientHistory = New System.Windows.Forms.Button
        Me.btnEditContactHist = New System.Windows.Forms.Button
        Me.btnDeleteContactHist = New System.Windows.Forms.Button
        Me.btnNewContactHist = New System.Windows.Forms.Button
        Me.btnEditNote = New System.Windows.Forms.Button
        Me.btnDeleteNote = New System.Windows.Forms.Button
        Me.btnAddNote = New System.Windows.Forms.Button
        Me.chkIsPurchased = New System.Windows.Forms.CheckBox
        Me.chkRealRemindPurchaseDate = New System.Windows.Forms.CheckBox
        Me.txtPrimaryCity = New System.Windows.Forms.TextBox
        Me.txtSchoolDistrict = New System.Windows.Forms.TextBox
        Me.btnEditListing = New System.Windows.Forms.Button
        Me.btnDeleteListing = New System.Windows.Forms.Button
        Me.btnNewListing = New System.Windows.Forms.Button
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.btnChangePostCodeFormat = New System.Windows.Forms.Button
        Me.btnChangeTelFormat = New System.Windows.Forms.Button
        Me.btnChangeCellFormat = New System.Windows.Forms.Button
        Me.btnChangeFaxFormat = New System.Windows.Forms.Button
        Me.btnNewFee = New System.Windows.Forms.Button
        Me.btnDeleteFee = New System.Windows.Forms.Button
        Me.btnEditFee = New System.Windows.Forms.Button
        Me.btnDuplicateStdFees = New System.Windows.Forms.Button
        Me.optUseStandardFees = New System.Windows.Forms.RadioButton
        Me.optOverrideStdFees = New System.Windows.Forms.RadioButton
        Me.lblHintOrError = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.panelAll = New System.Windows.Forms.Panel
        Me.lblAssignedToGroups = New System.Windows.Forms.Label
        Me.tabClient = New System.Windows.Forms.TabControl
        Me.tabGeneral = New System.Windows.Forms.TabPage
        Me.panelMain = New System.Windows.Forms.Panel
        Me.lblSharingInfo = New System.Windows.Forms.Label
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.txtEmployerOrCompany = New System.Windows.Forms.TextBox
        Me.Label88 = New System.Windows.Forms.Label
        Me.Label75 = New System.Windows.Forms.Label
        Me.txtFax = New System.Windows.Forms.MaskedTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboDateOfBirth = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.cboType = New System.Windows.Forms.ComboBox
        Me.txtSalary = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnView = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtCell = New System.Windows.Forms.MaskedTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtTelephone = New System.Windows.Forms.MaskedTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtUpdatedBy = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtCreatedBy = New System.Windows.Forms.TextBox
        Me.txtClientNum = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.cboPayFreq = New System.Windows.Forms.ComboBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.txtEmailAddress = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboCountry = New Janus.Windows.EditControls.UIComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboProvState = New Janus.Windows.EditControls.UIComboBox
        Me.txtCreateDate = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.txtPostCode = New System.Windows.Forms.MaskedTextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLastUpdated = New System.Windows.Forms.TextBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label80 = New System.Windows.Forms.Label
        Me.tabListings = New System.Windows.Forms.TabPage
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Label89 = New System.Windows.Forms.Label
        Me.gridListings = New Janus.Windows.GridEX.GridEX
        Me.tabBuyerInfo = New System.Windows.Forms.TabPage
        Me.panelBuyer = New System.Windows.Forms.Panel
        Me.txtBuyerNotes = New System.Windows.Forms.TextBox
        Me.picNotesIcon = New System.Windows.Forms.PictureBox
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.cboPlanningToBuy = New System.Windows.Forms.ComboBox
        Me.cboProvStateSecondary = New System.Windows.Forms.ComboBox
        Me.Label45 = New System.Windows.Forms.Label
        Me.txtMinPrice = New System.Windows.Forms.TextBox
        Me.cboRentOrOwnBuyer = New System.Windows.Forms.ComboBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.cboParkingBuyer = New System.Windows.Forms.ComboBox
        Me.txtMaxPrice = New System.Windows.Forms.TextBox
        Me.txtNumBedroomsBuyer = New System.Windows.Forms.TextBox
        Me.Label56 = New System.Windows.Forms.Label
        Me.txtNumHalfBathBuyer = New System.Windows.Forms.TextBox
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.txtNumFullBathBuyer = New System.Windows.Forms.TextBox
        Me.Label68 = New System.Windows.Forms.Label
        Me.cboPropTypeBuyer = New System.Windows.Forms.ComboBox
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.txtNeighbourhoodBuyer = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.txtMLSAreas = New System.Windows.Forms.TextBox
        Me.txtLotSizeBuyer = New System.Windows.Forms.TextBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.btnViewPropTypeBuyer = New System.Windows.Forms.Button
        Me.txtSecondaryCity = New System.Windows.Forms.TextBox
        Me.cboHomeStyleBuyer = New System.Windows.Forms.ComboBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.cboProvStatePrimary = New System.Windows.Forms.ComboBox
        Me.btnViewHomeStyleBuyer = New System.Windows.Forms.Button
        Me.txtSquareFootageBuyer = New System.Windows.Forms.TextBox
        Me.Label69 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label78 = New System.Windows.Forms.Label
        Me.Label72 = New System.Windows.Forms.Label
        Me.tabHomePurchased = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me.txtLoanCompanyName = New System.Windows.Forms.TextBox
        Me.cboPrequalified = New System.Windows.Forms.ComboBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtHomePurchaseNotes = New System.Windows.Forms.TextBox
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label76 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.cboPurchaseDate = New Janus.Windows.CalendarCombo.CalendarCombo
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label73 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.txtLoanCompanyFax = New System.Windows.Forms.MaskedTextBox
        Me.txtPurchasePrice = New System.Windows.Forms.TextBox
        Me.txtLoanOfficer = New System.Windows.Forms.TextBox
        Me.txtLoanCompanyTelephone = New System.Windows.Forms.MaskedTextBox
        Me.txtLoanCompanyAddress = New System.Windows.Forms.TextBox
        Me.txtLoanCompanyEmail = New System.Windows.Forms.TextBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label84 = New System.Windows.Forms.Label
        Me.tabFees = New System.Windows.Forms.TabPage
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.lblFeesDisabled = New System.Windows.Forms.LinkLabel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.gridFees = New Janus.Windows.GridEX.GridEX
        Me.tabCommissionPurchase = New System.Windows.Forms.TabPage
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Label98 = New System.Windows.Forms.Label
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.chkOverridePurchase = New System.Windows.Forms.CheckBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.gridCommissionPurchase = New Janus.Windows.GridEX.GridEX
        Me.ClientCommissionCtlPurchase = New CommissionRates
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.tabNotes = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.gridNotes = New Janus.Windows.GridEX.GridEX
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label85 = New System.Windows.Forms.Label
        Me.tabHistory = New System.Windows.Forms.TabPage
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label86 = New System.Windows.Forms.Label
        Me.gridMain = New Janus.Windows.GridEX.GridEX
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TasksForThisClientsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DocumentsForThisClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncomeFromThisClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExpensesForThisClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableLayoutPanel1.SuspendLayout()
        Me.panelAll.SuspendLayout()
        Me.tabClient.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.panelMain.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabListings.SuspendLayout()
        Me.Panel8.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridListings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabBuyerInfo.SuspendLayout()
        Me.panelBuyer.SuspendLayout()
        CType(Me.picNotesIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox11.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHomePurchased.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabFees.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridFees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabCommissionPurchase.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        CType(Me.gridCommissionPurchase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabNotes.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.gridNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabHistory.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.CausesValidation = False
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(756, 488)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 5
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OK_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.OK_Button, "Save changes and close screen")
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.Cancel_Button, "Close screen without saving")
        '
        'chkActiveStatus
        '
        Me.chkActiveStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkActiveStatus.AutoSize = True
        Me.chkActiveStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkActiveStatus.ForeColor = System.Drawing.Color.Black
        Me.chkActiveStatus.Location = New System.Drawing.Point(8, 496)
        Me.chkActiveStatus.Name = "chkActiveStatus"
        Me.chkActiveStatus.Size = New System.Drawing.Size(109, 17)
        Me.chkActiveStatus.TabIndex = 1
        Me.chkActiveStatus.Tag = "Active/InActive Status"
        Me.chkActiveStatus.Text = "Client is Active"
        Me.ToolTip1.SetToolTip(Me.chkActiveStatus, "Set this Client's Active/In-Active Status")
        Me.chkActiveStatus.UseVisualStyleBackColor = True
        '
        'chkHotProspect
        '
        Me.chkHotProspect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkHotProspect.AutoSize = True
        Me.chkHotProspect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkHotProspect.ForeColor = System.Drawing.Color.Black
        Me.chkHotProspect.Location = New System.Drawing.Point(160, 496)
        Me.chkHotProspect.Name = "chkHotProspect"
        Me.chkHotProspect.Size = New System.Drawing.Size(99, 17)
        Me.chkHotProspect.TabIndex = 2
        Me.chkHotProspect.Tag = "Hot Prospect"
        Me.chkHotProspect.Text = "Hot Prospect"
        Me.ToolTip1.SetToolTip(Me.chkHotProspect, "Flag this client as a Hot Prospect (client will appear in the Hot Prospects listi" & _
                "ng)")
        Me.chkHotProspect.UseVisualStyleBackColor = True
        '
        'btnEditClientGroups
        '
        Me.btnEditClientGroups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditClientGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditClientGroups.ForeColor = System.Drawing.Color.Black
        Me.btnEditClientGroups.Location = New System.Drawing.Point(312, 492)
        Me.btnEditClientGroups.Name = "btnEditClientGroups"
        Me.btnEditClientGroups.Size = New System.Drawing.Size(129, 23)
        Me.btnEditClientGroups.TabIndex = 3
        Me.btnEditClientGroups.Text = "Group Membership"
        Me.ToolTip1.SetToolTip(Me.btnEditClientGroups, "Modify this Client's Group Assignments")
        Me.btnEditClientGroups.UseVisualStyleBackColor = True
        '
        'btnClearClientHistory
        '
        Me.btnClearClientHistory.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearClientHistory.Location = New System.Drawing.Point(794, 407)
        Me.btnClearClientHistory.Name = "btnClearClientHistory"
        Me.btnClearClientHistory.Size = New System.Drawing.Size(75, 23)
        Me.btnClearClientHistory.TabIndex = 19
        Me.btnClearClientHistory.Text = "Clear History"
        Me.ToolTip1.SetToolTip(Me.btnClearClientHistory, "Clear all history records for this Client")
        Me.btnClearClientHistory.UseVisualStyleBackColor = True
        '
        'btnEditContactHist
        '
        Me.btnEditContactHist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditContactHist.Location = New System.Drawing.Point(95, 406)
        Me.btnEditContactHist.Name = "btnEditContactHist"
        Me.btnEditContactHist.Size = New System.Drawing.Size(75, 23)
        Me.btnEditContactHist.TabIndex = 2
        Me.btnEditContactHist.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnEditContactHist, "Open Selected Contact History Record for Editing")
        Me.btnEditContactHist.UseVisualStyleBackColor = True
        '
        'btnDeleteContactHist
        '
        Me.btnDeleteContactHist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteContactHist.Location = New System.Drawing.Point(176, 406)
        Me.btnDeleteContactHist.Name = "btnDeleteContactHist"
        Me.btnDeleteContactHist.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteContactHist.TabIndex = 3
        Me.btnDeleteContactHist.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteContactHist, "Delete Selected Contact History Record")
        Me.btnDeleteContactHist.UseVisualStyleBackColor = True
        '
        'btnNewContactHist
        '
        Me.btnNewContactHist.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewContactHist.Location = New System.Drawing.Point(14, 406)
        Me.btnNewContactHist.Name = "btnNewContactHist"
        Me.btnNewContactHist.Size = New System.Drawing.Size(75, 23)
        Me.btnNewContactHist.TabIndex = 115
        Me.btnNewContactHist.Text = "New"
        Me.ToolTip1.SetToolTip(Me.btnNewContactHist, "New Contact History Record")
        Me.btnNewContactHist.UseVisualStyleBackColor = True
        '
        'btnEditNote
        '
        Me.btnEditNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditNote.Location = New System.Drawing.Point(95, 406)
        Me.btnEditNote.Name = "btnEditNote"
        Me.btnEditNote.Size = New System.Drawing.Size(75, 23)
        Me.btnEditNote.TabIndex = 2
        Me.btnEditNote.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnEditNote, "Open Selected Comment for Editing")
        Me.btnEditNote.UseVisualStyleBackColor = True
        '
        'btnDeleteNote
        '
        Me.btnDeleteNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteNote.Location = New System.Drawing.Point(176, 406)
        Me.btnDeleteNote.Name = "btnDeleteNote"
        Me.btnDeleteNote.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteNote.TabIndex = 3
        Me.btnDeleteNote.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteNote, "Delete Selected Comment")
        Me.btnDeleteNote.UseVisualStyleBackColor = True
        '
        'btnAddNote
        '
        Me.btnAddNote.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAddNote.Location = New System.Drawing.Point(14, 406)
        Me.btnAddNote.Name = "btnAddNote"
        Me.btnAddNote.Size = New System.Drawing.Size(75, 23)
        Me.btnAddNote.TabIndex = 112
        Me.btnAddNote.Text = "New"
        Me.ToolTip1.SetToolTip(Me.btnAddNote, "New Comment")
        Me.btnAddNote.UseVisualStyleBackColor = True
        '
        'chkIsPurchased
        '
        Me.chkIsPurchased.AutoSize = True
        Me.chkIsPurchased.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIsPurchased.ForeColor = System.Drawing.Color.DarkBlue
        Me.chkIsPurchased.Location = New System.Drawing.Point(308, 46)
        Me.chkIsPurchased.Name = "chkIsPurchased"
        Me.chkIsPurchased.Size = New System.Drawing.Size(142, 17)
        Me.chkIsPurchased.TabIndex = 14
        Me.chkIsPurchased.Text = "Purchase Completed"
        Me.ToolTip1.SetToolTip(Me.chkIsPurchased, "Check this box to indicate that this Purchase is complete.  This will cause commi" & _
                "ssion to be calculated on the transaction.")
        Me.chkIsPurchased.UseVisualStyleBackColor = True
        '
        'chkRealRemindPurchaseDate
        '
        Me.chkRealRemindPurchaseDate.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkRealRemindPurchaseDate.Enabled = False
        Me.chkRealRemindPurchaseDate.Image = My.Resources.Resources.clock
        Me.chkRealRemindPurchaseDate.Location = New System.Drawing.Point(582, 76)
        Me.chkRealRemindPurchaseDate.Name = "chkRealRemindPurchaseDate"
        Me.chkRealRemindPurchaseDate.Size = New System.Drawing.Size(30, 30)
        Me.chkRealRemindPurchaseDate.TabIndex = 21
        Me.ToolTip1.SetToolTip(Me.chkRealRemindPurchaseDate, "RealRemind Tasks are disabled for the Purchase Date. Click to enable them.")
        Me.chkRealRemindPurchaseDate.UseVisualStyleBackColor = True
        '
        'txtPrimaryCity
        '
        Me.txtPrimaryCity.BackColor = System.Drawing.Color.White
        Me.txtPrimaryCity.ForeColor = System.Drawing.Color.Black
        Me.txtPrimaryCity.Location = New System.Drawing.Point(132, 24)
        Me.txtPrimaryCity.MaxLength = 25
        Me.txtPrimaryCity.Name = "txtPrimaryCity"
        Me.txtPrimaryCity.Size = New System.Drawing.Size(162, 21)
        Me.txtPrimaryCity.TabIndex = 1
        Me.txtPrimaryCity.Tag = "Primary City"
        Me.ToolTip1.SetToolTip(Me.txtPrimaryCity, "Type a name for this Employee")
        '
        'txtSchoolDistrict
        '
        Me.txtSchoolDistrict.BackColor = System.Drawing.Color.White
        Me.txtSchoolDistrict.ForeColor = System.Drawing.Color.Black
        Me.txtSchoolDistrict.Location = New System.Drawing.Point(132, 216)
        Me.txtSchoolDistrict.MaxLength = 25
        Me.txtSchoolDistrict.Name = "txtSchoolDistrict"
        Me.txtSchoolDistrict.Size = New System.Drawing.Size(162, 21)
        Me.txtSchoolDistrict.TabIndex = 13
        Me.txtSchoolDistrict.Tag = "School District"
        Me.ToolTip1.SetToolTip(Me.txtSchoolDistrict, "Type a name for this Employee")
        '
        'btnEditListing
        '
        Me.btnEditListing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEditListing.Location = New System.Drawing.Point(95, 406)
        Me.btnEditListing.Name = "btnEditListing"
        Me.btnEditListing.Size = New System.Drawing.Size(75, 23)
        Me.btnEditListing.TabIndex = 2
        Me.btnEditListing.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.btnEditListing, "Open Selected Listing for Editing")
        Me.btnEditListing.UseVisualStyleBackColor = True
        '
        'btnDeleteListing
        '
        Me.btnDeleteListing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteListing.Location = New System.Drawing.Point(176, 406)
        Me.btnDeleteListing.Name = "btnDeleteListing"
        Me.btnDeleteListing.Size = New System.Drawing.Size(75, 23)
        Me.btnDeleteListing.TabIndex = 3
        Me.btnDeleteListing.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.btnDeleteListing, "Delete Selected Listing")
        Me.btnDeleteListing.UseVisualStyleBackColor = True
        '
        'btnNewListing
        '
        Me.btnNewListing.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewListing.Location = New System.Drawing.Point(14, 406)
        Me.btnNewListing.Name = "btnNewListing"
        Me.btnNewListing.Size = New System.Drawing.Size(75, 23)
        Me.btnNewListing.TabIndex = 115
        Me.btnNewListing.Text = "New"
        Me.ToolTip1.SetToolTip(Me.btnNewListing, "New Listing")
        Me.btnNewListing.UseVisualStyleBackColor = True
        '
        'txtLastName
        '
        Me.txtLastName.BackColor = System.Drawing.Color.White
        Me.txtLastName.ForeColor = System.Drawing.Color.Black
        Me.txtLastName.Location = New System.Drawing.Point(131, 70)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(162, 21)
        Me.txtLastName.TabIndex = 3
        Me.txtLastName.Tag = "Last Name"
        Me.ToolTip1.SetToolTip(Me.txtLastName, "Type a name for this Employee")
        '
        'btnChangePostCodeFormat
        '
        Me.btnChangePostCodeFormat.Location = New System.Drawing.Point(299, 293)
        Me.btnChangePostCodeFormat.Name = "btnChangePostCodeFormat"
        Me.btnChangePostCodeFormat.Size = New System.Drawing.Size(29, 23)
        Me.btnChangePostCodeFormat.TabIndex = 18
        Me.btnChangePostCodeFormat.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnChangePostCodeFormat, "Change Format...")
        Me.btnChangePostCodeFormat.UseVisualStyleBackColor = True
        '
        'btnChangeTelFormat
        '
        Me.btnChangeTelFormat.Location = New System.Drawing.Point(302, 37)
        Me.btnChangeTelFormat.Name = "btnChangeTelFormat"
        Me.btnChangeTelFormat.Size = New System.Drawing.Size(29, 23)
        Me.btnChangeTelFormat.TabIndex = 2
        Me.btnChangeTelFormat.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnChangeTelFormat, "Change Format...")
        Me.btnChangeTelFormat.UseVisualStyleBackColor = True
        '
        'btnChangeCellFormat
        '
        Me.btnChangeCellFormat.Location = New System.Drawing.Point(302, 70)
        Me.btnChangeCellFormat.Name = "btnChangeCellFormat"
        Me.btnChangeCellFormat.Size = New System.Drawing.Size(29, 23)
        Me.btnChangeCellFormat.TabIndex = 5
        Me.btnChangeCellFormat.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnChangeCellFormat, "Change Format...")
        Me.btnChangeCellFormat.UseVisualStyleBackColor = True
        '
        'btnChangeFaxFormat
        '
        Me.btnChangeFaxFormat.Location = New System.Drawing.Point(302, 103)
        Me.btnChangeFaxFormat.Name = "btnChangeFaxFormat"
        Me.btnChangeFaxFormat.Size = New System.Drawing.Size(29, 23)
        Me.btnChangeFaxFormat.TabIndex = 8
        Me.btnChangeFaxFormat.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnChangeFaxFormat, "Change Format...")
        Me.btnChangeFaxFormat.UseVisualStyleBackColor = True
        '
        'btnNewFee
        '
        Me.btnNewFee.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNewFee.Enabled = False
        Me.btnNewFee.Location = New System.Drawing.Point(14, 406)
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
        Me.btnDeleteFee.Location = New System.Drawing.Point(176, 406)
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
        Me.btnEditFee.Location = New System.Drawing.Point(95, 406)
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
        Me.btnDuplicateStdFees.Location = New System.Drawing.Point(733, 407)
        Me.btnDuplicateStdFees.Name = "btnDuplicateStdFees"
        Me.btnDuplicateStdFees.Size = New System.Drawing.Size(136, 23)
        Me.btnDuplicateStdFees.TabIndex = 19
        Me.btnDuplicateStdFees.Text = "Duplicate Standard Fees"
        Me.ToolTip1.SetToolTip(Me.btnDuplicateStdFees, "Adds a copy of all Standard Fees for customization")
        Me.btnDuplicateStdFees.UseVisualStyleBackColor = True
        '
        'optUseStandardFees
        '
        Me.optUseStandardFees.AutoSize = True
        Me.optUseStandardFees.Checked = True
        Me.optUseStandardFees.Location = New System.Drawing.Point(14, 48)
        Me.optUseStandardFees.Name = "optUseStandardFees"
        Me.optUseStandardFees.Size = New System.Drawing.Size(275, 17)
        Me.optUseStandardFees.TabIndex = 116
        Me.optUseStandardFees.TabStop = True
        Me.optUseStandardFees.Text = "Deduct Standard Fees for this Purchase Transaction"
        Me.ToolTip1.SetToolTip(Me.optUseStandardFees, "Use the default fees defined in Manage --> Standard Fees")
        Me.optUseStandardFees.UseVisualStyleBackColor = True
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
                "remuneration for this purchase transaction")
        Me.optOverrideStdFees.UseVisualStyleBackColor = True
        '
        'lblHintOrError
        '
        Me.lblHintOrError.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHintOrError.AutoSize = True
        Me.lblHintOrError.BackColor = System.Drawing.Color.Transparent
        Me.lblHintOrError.ForeColor = System.Drawing.Color.Blue
        Me.lblHintOrError.Location = New System.Drawing.Point(172, 549)
        Me.lblHintOrError.Name = "lblHintOrError"
        Me.lblHintOrError.Size = New System.Drawing.Size(0, 13)
        Me.lblHintOrError.TabIndex = 1
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "icon_home.gif")
        Me.ImageList1.Images.SetKeyName(1, "icon_key.gif")
        Me.ImageList1.Images.SetKeyName(2, "icon_user.gif")
        Me.ImageList1.Images.SetKeyName(3, "magnifier.png")
        Me.ImageList1.Images.SetKeyName(4, "calendar.gif")
        Me.ImageList1.Images.SetKeyName(5, "clock_edit.png")
        Me.ImageList1.Images.SetKeyName(6, "key.png")
        Me.ImageList1.Images.SetKeyName(7, "note.png")
        Me.ImageList1.Images.SetKeyName(8, "list_users.gif")
        Me.ImageList1.Images.SetKeyName(9, "money.png")
        Me.ImageList1.Images.SetKeyName(10, "flag_white.gif")
        Me.ImageList1.Images.SetKeyName(11, "telephone.png")
        Me.ImageList1.Images.SetKeyName(12, "money_delete.png")
        '
        'panelAll
        '
        Me.panelAll.AutoScroll = True
        Me.panelAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.panelAll.BackColor = System.Drawing.Color.Transparent
        Me.panelAll.Controls.Add(Me.lblAssignedToGroups)
        Me.panelAll.Controls.Add(Me.btnEditClientGroups)
        Me.panelAll.Controls.Add(Me.tabClient)
        Me.panelAll.Controls.Add(Me.chkHotProspect)
        Me.panelAll.Controls.Add(Me.TableLayoutPanel1)
        Me.panelAll.Controls.Add(Me.chkActiveStatus)
        Me.panelAll.Location = New System.Drawing.Point(6, 27)
        Me.panelAll.Name = "panelAll"
        Me.panelAll.Size = New System.Drawing.Size(912, 527)
        Me.panelAll.TabIndex = 10
        '
        'lblAssignedToGroups
        '
        Me.lblAssignedToGroups.AutoEllipsis = True
        Me.lblAssignedToGroups.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAssignedToGroups.Location = New System.Drawing.Point(447, 498)
        Me.lblAssignedToGroups.Name = "lblAssignedToGroups"
        Me.lblAssignedToGroups.Size = New System.Drawing.Size(292, 13)
        Me.lblAssignedToGroups.TabIndex = 4
        '
        'tabClient
        '
        Me.tabClient.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabClient.Controls.Add(Me.tabGeneral)
        Me.tabClient.Controls.Add(Me.tabListings)
        Me.tabClient.Controls.Add(Me.tabBuyerInfo)
        Me.tabClient.Controls.Add(Me.tabHomePurchased)
        Me.tabClient.Controls.Add(Me.tabFees)
        Me.tabClient.Controls.Add(Me.tabCommissionPurchase)
        Me.tabClient.Controls.Add(Me.tabNotes)
        Me.tabClient.Controls.Add(Me.tabHistory)
        Me.tabClient.HotTrack = True
        Me.tabClient.ImageList = Me.ImageList1
        Me.tabClient.Location = New System.Drawing.Point(3, 3)
        Me.tabClient.Name = "tabClient"
        Me.tabClient.SelectedIndex = 0
        Me.tabClient.Size = New System.Drawing.Size(906, 479)
        Me.tabClient.TabIndex = 0
        '
        'tabGeneral
        '
        Me.tabGeneral.BackColor = System.Drawing.Color.Transparent
        Me.tabGeneral.Controls.Add(Me.panelMain)
        Me.tabGeneral.ImageKey = "telephone.png"
        Me.tabGeneral.Location = New System.Drawing.Point(4, 23)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tabGeneral.Size = New System.Drawing.Size(898, 452)
        Me.tabGeneral.TabIndex = 0
        Me.tabGeneral.Text = "Contact"
        Me.tabGeneral.UseVisualStyleBackColor = True
        '
        'panelMain
        '
        Me.panelMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelMain.BackColor = System.Drawing.Color.White
        Me.panelMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelMain.Controls.Add(Me.lblSharingInfo)
        Me.panelMain.Controls.Add(Me.GroupBox9)
        Me.panelMain.Controls.Add(Me.GroupBox8)
        Me.panelMain.Controls.Add(Me.PictureBox2)
        Me.panelMain.Controls.Add(Me.Label80)
        Me.panelMain.Location = New System.Drawing.Point(6, 7)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(886, 439)
        Me.panelMain.TabIndex = 0
        '
        'lblSharingInfo
        '
        Me.lblSharingInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSharingInfo.AutoEllipsis = True
        Me.lblSharingInfo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSharingInfo.Location = New System.Drawing.Point(445, 21)
        Me.lblSharingInfo.Name = "lblSharingInfo"
        Me.lblSharingInfo.Size = New System.Drawing.Size(400, 13)
        Me.lblSharingInfo.TabIndex = 45
        Me.lblSharingInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtEmployerOrCompany)
        Me.GroupBox9.Controls.Add(Me.Label88)
        Me.GroupBox9.Controls.Add(Me.btnChangeFaxFormat)
        Me.GroupBox9.Controls.Add(Me.Label75)
        Me.GroupBox9.Controls.Add(Me.txtFax)
        Me.GroupBox9.Controls.Add(Me.btnChangeCellFormat)
        Me.GroupBox9.Controls.Add(Me.btnChangeTelFormat)
        Me.GroupBox9.Controls.Add(Me.Label10)
        Me.GroupBox9.Controls.Add(Me.Label5)
        Me.GroupBox9.Controls.Add(Me.cboDateOfBirth)
        Me.GroupBox9.Controls.Add(Me.cboType)
        Me.GroupBox9.Controls.Add(Me.txtSalary)
        Me.GroupBox9.Controls.Add(Me.Label2)
        Me.GroupBox9.Controls.Add(Me.btnView)
        Me.GroupBox9.Controls.Add(Me.Label11)
        Me.GroupBox9.Controls.Add(Me.txtCell)
        Me.GroupBox9.Controls.Add(Me.Label12)
        Me.GroupBox9.Controls.Add(Me.txtTelephone)
        Me.GroupBox9.Controls.Add(Me.Label14)
        Me.GroupBox9.Controls.Add(Me.txtUpdatedBy)
        Me.GroupBox9.Controls.Add(Me.Label17)
        Me.GroupBox9.Controls.Add(Me.txtCreatedBy)
        Me.GroupBox9.Controls.Add(Me.txtClientNum)
        Me.GroupBox9.Controls.Add(Me.Label19)
        Me.GroupBox9.Controls.Add(Me.cboPayFreq)
        Me.GroupBox9.Controls.Add(Me.Label18)
        Me.GroupBox9.Location = New System.Drawing.Point(383, 39)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(462, 355)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.TabStop = False
        '
        'txtEmployerOrCompany
        '
        Me.txtEmployerOrCompany.BackColor = System.Drawing.Color.White
        Me.txtEmployerOrCompany.ForeColor = System.Drawing.Color.Black
        Me.txtEmployerOrCompany.Location = New System.Drawing.Point(134, 236)
        Me.txtEmployerOrCompany.MaxLength = 50
        Me.txtEmployerOrCompany.Name = "txtEmployerOrCompany"
        Me.txtEmployerOrCompany.Size = New System.Drawing.Size(162, 21)
        Me.txtEmployerOrCompany.TabIndex = 17
        Me.txtEmployerOrCompany.Tag = "Employer Or Company"
        '
        'Label88
        '
        Me.Label88.Location = New System.Drawing.Point(46, 236)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(63, 33)
        Me.Label88.TabIndex = 16
        Me.Label88.Text = "Employer / Company"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(45, 108)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(25, 13)
        Me.Label75.TabIndex = 6
        Me.Label75.Text = "Fax"
        '
        'txtFax
        '
        Me.txtFax.AsciiOnly = True
        Me.txtFax.BackColor = System.Drawing.Color.White
        Me.txtFax.ForeColor = System.Drawing.Color.Black
        Me.txtFax.Location = New System.Drawing.Point(134, 104)
        Me.txtFax.Mask = "(999) 000-0000"
        Me.txtFax.Name = "txtFax"
        Me.txtFax.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtFax.Size = New System.Drawing.Size(162, 21)
        Me.txtFax.TabIndex = 7
        Me.txtFax.Tag = "Fax"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(45, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Telephone"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 306)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Pay Frequency"
        '
        'cboDateOfBirth
        '
        Me.cboDateOfBirth.BackColor = System.Drawing.Color.White
        Me.cboDateOfBirth.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboDateOfBirth.CustomFormat = "MMM-dd-yyyy"
        Me.cboDateOfBirth.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        '
        'cboDateOfBirth.DropDownCalendar
        '
        Me.cboDateOfBirth.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboDateOfBirth.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboDateOfBirth.DropDownCalendar.Name = ""
        Me.cboDateOfBirth.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboDateOfBirth.DropDownCalendar.TabIndex = 0
        Me.cboDateOfBirth.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboDateOfBirth.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Standard
        Me.cboDateOfBirth.ForeColor = System.Drawing.Color.Black
        Me.cboDateOfBirth.Location = New System.Drawing.Point(134, 203)
        Me.cboDateOfBirth.Name = "cboDateOfBirth"
        Me.cboDateOfBirth.Size = New System.Drawing.Size(162, 21)
        Me.cboDateOfBirth.TabIndex = 15
        Me.cboDateOfBirth.Tag = "Date of Birth"
        Me.cboDateOfBirth.TodayButtonText = "Go To Today"
        Me.cboDateOfBirth.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.Color.White
        Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboType.ForeColor = System.Drawing.Color.Black
        Me.cboType.FormattingEnabled = True
        Me.cboType.Location = New System.Drawing.Point(134, 137)
        Me.cboType.Name = "cboType"
        Me.cboType.Size = New System.Drawing.Size(162, 21)
        Me.cboType.TabIndex = 10
        Me.cboType.Tag = "Type"
        '
        'txtSalary
        '
        Me.txtSalary.BackColor = System.Drawing.Color.White
        Me.txtSalary.ForeColor = System.Drawing.Color.Black
        Me.txtSalary.Location = New System.Drawing.Point(134, 269)
        Me.txtSalary.MaxLength = 50
        Me.txtSalary.Name = "txtSalary"
        Me.txtSalary.Size = New System.Drawing.Size(162, 21)
        Me.txtSalary.TabIndex = 19
        Me.txtSalary.Tag = "Salary"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(45, 141)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(31, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Type"
        '
        'btnView
        '
        Me.btnView.Location = New System.Drawing.Point(302, 136)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(29, 23)
        Me.btnView.TabIndex = 11
        Me.btnView.Text = "..."
        Me.btnView.UseVisualStyleBackColor = True
        Me.btnView.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(45, 75)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "Cellular/Mobile"
        '
        'txtCell
        '
        Me.txtCell.AsciiOnly = True
        Me.txtCell.BackColor = System.Drawing.Color.White
        Me.txtCell.ForeColor = System.Drawing.Color.Black
        Me.txtCell.Location = New System.Drawing.Point(134, 71)
        Me.txtCell.Mask = "(999) 000-0000"
        Me.txtCell.Name = "txtCell"
        Me.txtCell.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtCell.Size = New System.Drawing.Size(162, 21)
        Me.txtCell.TabIndex = 4
        Me.txtCell.Tag = "Cellular/Mobile"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(45, 207)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 14
        Me.Label12.Text = "Date of Birth"
        '
        'txtTelephone
        '
        Me.txtTelephone.AsciiOnly = True
        Me.txtTelephone.BackColor = System.Drawing.Color.White
        Me.txtTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtTelephone.Location = New System.Drawing.Point(134, 38)
        Me.txtTelephone.Mask = "(999) 000-0000"
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtTelephone.Size = New System.Drawing.Size(162, 21)
        Me.txtTelephone.TabIndex = 1
        Me.txtTelephone.Tag = "Telephone"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(46, 174)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(45, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Client #"
        '
        'txtUpdatedBy
        '
        Me.txtUpdatedBy.BackColor = System.Drawing.Color.Gainsboro
        Me.txtUpdatedBy.Enabled = False
        Me.txtUpdatedBy.ForeColor = System.Drawing.Color.Black
        Me.txtUpdatedBy.Location = New System.Drawing.Point(95, 338)
        Me.txtUpdatedBy.Name = "txtUpdatedBy"
        Me.txtUpdatedBy.ReadOnly = True
        Me.txtUpdatedBy.Size = New System.Drawing.Size(162, 21)
        Me.txtUpdatedBy.TabIndex = 40
        Me.txtUpdatedBy.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(46, 273)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(37, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Salary"
        '
        'txtCreatedBy
        '
        Me.txtCreatedBy.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCreatedBy.Enabled = False
        Me.txtCreatedBy.ForeColor = System.Drawing.Color.Black
        Me.txtCreatedBy.Location = New System.Drawing.Point(95, 326)
        Me.txtCreatedBy.Name = "txtCreatedBy"
        Me.txtCreatedBy.ReadOnly = True
        Me.txtCreatedBy.Size = New System.Drawing.Size(162, 21)
        Me.txtCreatedBy.TabIndex = 38
        Me.txtCreatedBy.Visible = False
        '
        'txtClientNum
        '
        Me.txtClientNum.BackColor = System.Drawing.Color.White
        Me.txtClientNum.ForeColor = System.Drawing.Color.Black
        Me.txtClientNum.Location = New System.Drawing.Point(134, 170)
        Me.txtClientNum.MaxLength = 50
        Me.txtClientNum.Name = "txtClientNum"
        Me.txtClientNum.Size = New System.Drawing.Size(162, 21)
        Me.txtClientNum.TabIndex = 13
        Me.txtClientNum.Tag = "Client #"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(7, 342)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(63, 13)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Updated By"
        Me.Label19.Visible = False
        '
        'cboPayFreq
        '
        Me.cboPayFreq.BackColor = System.Drawing.Color.White
        Me.cboPayFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPayFreq.ForeColor = System.Drawing.Color.Black
        Me.cboPayFreq.FormattingEnabled = True
        Me.cboPayFreq.Location = New System.Drawing.Point(134, 302)
        Me.cboPayFreq.Name = "cboPayFreq"
        Me.cboPayFreq.Size = New System.Drawing.Size(162, 21)
        Me.cboPayFreq.TabIndex = 21
        Me.cboPayFreq.Tag = "Pay Frequency"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(7, 329)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 13)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Created By"
        Me.Label18.Visible = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.btnChangePostCodeFormat)
        Me.GroupBox8.Controls.Add(Me.txtEmailAddress)
        Me.GroupBox8.Controls.Add(Me.txtLastName)
        Me.GroupBox8.Controls.Add(Me.Label1)
        Me.GroupBox8.Controls.Add(Me.cboCountry)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.cboProvState)
        Me.GroupBox8.Controls.Add(Me.txtCreateDate)
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.Label6)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me.txtAddress1)
        Me.GroupBox8.Controls.Add(Me.txtPostCode)
        Me.GroupBox8.Controls.Add(Me.txtAddress2)
        Me.GroupBox8.Controls.Add(Me.Label21)
        Me.GroupBox8.Controls.Add(Me.Label8)
        Me.GroupBox8.Controls.Add(Me.txtFirstName)
        Me.GroupBox8.Controls.Add(Me.txtCity)
        Me.GroupBox8.Controls.Add(Me.Label20)
        Me.GroupBox8.Controls.Add(Me.Label9)
        Me.GroupBox8.Controls.Add(Me.Label13)
        Me.GroupBox8.Controls.Add(Me.Label7)
        Me.GroupBox8.Controls.Add(Me.txtLastUpdated)
        Me.GroupBox8.Location = New System.Drawing.Point(15, 39)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(353, 355)
        Me.GroupBox8.TabIndex = 1
        Me.GroupBox8.TabStop = False
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.BackColor = System.Drawing.Color.White
        Me.txtEmailAddress.ForeColor = System.Drawing.Color.Black
        Me.txtEmailAddress.Location = New System.Drawing.Point(131, 102)
        Me.txtEmailAddress.MaxLength = 50
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(162, 21)
        Me.txtEmailAddress.TabIndex = 5
        Me.txtEmailAddress.Tag = "Email Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(43, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Last Name"
        '
        'cboCountry
        '
        Me.cboCountry.BackColor = System.Drawing.Color.White
        Me.cboCountry.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboCountry.ForeColor = System.Drawing.Color.Black
        Me.cboCountry.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCountry.Location = New System.Drawing.Point(131, 262)
        Me.cboCountry.Name = "cboCountry"
        Me.cboCountry.Size = New System.Drawing.Size(162, 21)
        Me.cboCountry.TabIndex = 15
        Me.cboCountry.Tag = "Province/State"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 313)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Create Date"
        Me.Label3.Visible = False
        '
        'cboProvState
        '
        Me.cboProvState.BackColor = System.Drawing.Color.White
        Me.cboProvState.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboProvState.ForeColor = System.Drawing.Color.Black
        Me.cboProvState.ItemsFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProvState.Location = New System.Drawing.Point(131, 230)
        Me.cboProvState.Name = "cboProvState"
        Me.cboProvState.Size = New System.Drawing.Size(162, 21)
        Me.cboProvState.TabIndex = 13
        Me.cboProvState.Tag = "Province/State"
        '
        'txtCreateDate
        '
        Me.txtCreateDate.BackColor = System.Drawing.Color.Gainsboro
        Me.txtCreateDate.Enabled = False
        Me.txtCreateDate.ForeColor = System.Drawing.Color.Black
        Me.txtCreateDate.Location = New System.Drawing.Point(106, 309)
        Me.txtCreateDate.Name = "txtCreateDate"
        Me.txtCreateDate.ReadOnly = True
        Me.txtCreateDate.Size = New System.Drawing.Size(162, 21)
        Me.txtCreateDate.TabIndex = 34
        Me.txtCreateDate.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(42, 138)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Address 1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(42, 170)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Address 2"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(43, 298)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(56, 13)
        Me.Label22.TabIndex = 16
        Me.Label22.Text = "Post Code"
        '
        'txtAddress1
        '
        Me.txtAddress1.BackColor = System.Drawing.Color.White
        Me.txtAddress1.ForeColor = System.Drawing.Color.Black
        Me.txtAddress1.Location = New System.Drawing.Point(131, 134)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(162, 21)
        Me.txtAddress1.TabIndex = 7
        Me.txtAddress1.Tag = "Address 1"
        '
        'txtPostCode
        '
        Me.txtPostCode.AsciiOnly = True
        Me.txtPostCode.BackColor = System.Drawing.Color.White
        Me.txtPostCode.ForeColor = System.Drawing.Color.Black
        Me.txtPostCode.Location = New System.Drawing.Point(131, 294)
        Me.txtPostCode.Mask = "00000-9999"
        Me.txtPostCode.Name = "txtPostCode"
        Me.txtPostCode.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtPostCode.Size = New System.Drawing.Size(162, 21)
        Me.txtPostCode.TabIndex = 17
        Me.txtPostCode.Tag = "Post Code"
        '
        'txtAddress2
        '
        Me.txtAddress2.BackColor = System.Drawing.Color.White
        Me.txtAddress2.ForeColor = System.Drawing.Color.Black
        Me.txtAddress2.Location = New System.Drawing.Point(131, 166)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(162, 21)
        Me.txtAddress2.TabIndex = 9
        Me.txtAddress2.Tag = "Address 2"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(43, 42)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(58, 13)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "First Name"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(42, 201)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(26, 13)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "City"
        '
        'txtFirstName
        '
        Me.txtFirstName.BackColor = System.Drawing.Color.White
        Me.txtFirstName.ForeColor = System.Drawing.Color.Black
        Me.txtFirstName.Location = New System.Drawing.Point(131, 38)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(162, 21)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Tag = "First Name"
        '
        'txtCity
        '
        Me.txtCity.BackColor = System.Drawing.Color.White
        Me.txtCity.ForeColor = System.Drawing.Color.Black
        Me.txtCity.Location = New System.Drawing.Point(131, 198)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(162, 21)
        Me.txtCity.TabIndex = 11
        Me.txtCity.Tag = "City"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(42, 266)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(46, 13)
        Me.Label20.TabIndex = 14
        Me.Label20.Text = "Country"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(42, 234)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(78, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Province/State"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(43, 106)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Email Address"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 345)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Last Updated"
        Me.Label7.Visible = False
        '
        'txtLastUpdated
        '
        Me.txtLastUpdated.BackColor = System.Drawing.Color.Gainsboro
        Me.txtLastUpdated.Enabled = False
        Me.txtLastUpdated.ForeColor = System.Drawing.Color.Black
        Me.txtLastUpdated.Location = New System.Drawing.Point(106, 341)
        Me.txtLastUpdated.Name = "txtLastUpdated"
        Me.txtLastUpdated.ReadOnly = True
        Me.txtLastUpdated.Size = New System.Drawing.Size(162, 21)
        Me.txtLastUpdated.TabIndex = 36
        Me.txtLastUpdated.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 44
        Me.PictureBox2.TabStop = False
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.BackColor = System.Drawing.Color.Transparent
        Me.Label80.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label80.ForeColor = System.Drawing.Color.Black
        Me.Label80.Location = New System.Drawing.Point(31, 14)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(162, 24)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "Contact Information"
        '
        'tabListings
        '
        Me.tabListings.Controls.Add(Me.Panel8)
        Me.tabListings.ImageKey = "flag_white.gif"
        Me.tabListings.Location = New System.Drawing.Point(4, 23)
        Me.tabListings.Name = "tabListings"
        Me.tabListings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabListings.Size = New System.Drawing.Size(898, 452)
        Me.tabListings.TabIndex = 9
        Me.tabListings.Text = "Seller Listings"
        Me.tabListings.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel8.BackColor = System.Drawing.Color.White
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel8.Controls.Add(Me.PictureBox11)
        Me.Panel8.Controls.Add(Me.btnNewListing)
        Me.Panel8.Controls.Add(Me.btnDeleteListing)
        Me.Panel8.Controls.Add(Me.btnEditListing)
        Me.Panel8.Controls.Add(Me.Label89)
        Me.Panel8.Controls.Add(Me.gridListings)
        Me.Panel8.Location = New System.Drawing.Point(6, 7)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(886, 439)
        Me.Panel8.TabIndex = 1
        '
        'PictureBox11
        '
        Me.PictureBox11.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 116
        Me.PictureBox11.TabStop = False
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.BackColor = System.Drawing.Color.Transparent
        Me.Label89.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label89.ForeColor = System.Drawing.Color.Black
        Me.Label89.Location = New System.Drawing.Point(31, 14)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(118, 24)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "Seller Listings"
        '
        'gridListings
        '
        Me.gridListings.AcceptsEscape = False
        Me.gridListings.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridListings.AlternatingColors = True
        Me.gridListings.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridListings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridListings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridListings.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridListings.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridListings.ColumnAutoResize = True
        Me.gridListings.EmptyRows = True
        Me.gridListings.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.gridListings.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridListings.FlatBorderColor = System.Drawing.Color.Black
        Me.gridListings.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridListings.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridListings.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridListings.FrozenColumns = 2
        Me.gridListings.GridLineColor = System.Drawing.Color.Silver
        Me.gridListings.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridListings.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridListings.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridListings.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridListings.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridListings.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridListings.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridListings.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridListings.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridListings.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
        Me.gridListings.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridListings.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridListings.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridListings.Location = New System.Drawing.Point(14, 41)
        Me.gridListings.Name = "gridListings"
        Me.gridListings.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridListings.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridListings.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridListings.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridListings.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridListings.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridListings.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridListings.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridListings.Size = New System.Drawing.Size(853, 358)
        Me.gridListings.TabIndex = 1
        Me.gridListings.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridListings.TabStop = False
        Me.gridListings.ThemedAreas = CType(1011, Janus.Windows.GridEX.ThemedArea)
        '
        'tabBuyerInfo
        '
        Me.tabBuyerInfo.Controls.Add(Me.panelBuyer)
        Me.tabBuyerInfo.ImageKey = "magnifier.png"
        Me.tabBuyerInfo.Location = New System.Drawing.Point(4, 23)
        Me.tabBuyerInfo.Name = "tabBuyerInfo"
        Me.tabBuyerInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabBuyerInfo.Size = New System.Drawing.Size(898, 452)
        Me.tabBuyerInfo.TabIndex = 4
        Me.tabBuyerInfo.Tag = "Buyer Info"
        Me.tabBuyerInfo.Text = "Buyer Preferences"
        Me.tabBuyerInfo.UseVisualStyleBackColor = True
        '
        'panelBuyer
        '
        Me.panelBuyer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelBuyer.BackColor = System.Drawing.Color.White
        Me.panelBuyer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelBuyer.Controls.Add(Me.txtBuyerNotes)
        Me.panelBuyer.Controls.Add(Me.picNotesIcon)
        Me.panelBuyer.Controls.Add(Me.GroupBox11)
        Me.panelBuyer.Controls.Add(Me.PictureBox4)
        Me.panelBuyer.Controls.Add(Me.Label78)
        Me.panelBuyer.Controls.Add(Me.Label72)
        Me.panelBuyer.Location = New System.Drawing.Point(6, 7)
        Me.panelBuyer.Name = "panelBuyer"
        Me.panelBuyer.Size = New System.Drawing.Size(886, 439)
        Me.panelBuyer.TabIndex = 0
        '
        'txtBuyerNotes
        '
        Me.txtBuyerNotes.BackColor = System.Drawing.Color.LightGoldenrodYellow
        Me.txtBuyerNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBuyerNotes.Location = New System.Drawing.Point(534, 26)
        Me.txtBuyerNotes.Multiline = True
        Me.txtBuyerNotes.Name = "txtBuyerNotes"
        Me.txtBuyerNotes.Size = New System.Drawing.Size(298, 254)
        Me.txtBuyerNotes.TabIndex = 42
        Me.txtBuyerNotes.Visible = False
        '
        'picNotesIcon
        '
        Me.picNotesIcon.BackColor = System.Drawing.Color.Transparent
        Me.picNotesIcon.Image = CType(resources.GetObject("picNotesIcon.Image"), System.Drawing.Image)
        Me.picNotesIcon.InitialImage = CType(resources.GetObject("picNotesIcon.InitialImage"), System.Drawing.Image)
        Me.picNotesIcon.Location = New System.Drawing.Point(828, 14)
        Me.picNotesIcon.Name = "picNotesIcon"
        Me.picNotesIcon.Size = New System.Drawing.Size(16, 16)
        Me.picNotesIcon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picNotesIcon.TabIndex = 108
        Me.picNotesIcon.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label46)
        Me.GroupBox11.Controls.Add(Me.Label43)
        Me.GroupBox11.Controls.Add(Me.cboPlanningToBuy)
        Me.GroupBox11.Controls.Add(Me.cboProvStateSecondary)
        Me.GroupBox11.Controls.Add(Me.Label45)
        Me.GroupBox11.Controls.Add(Me.txtMinPrice)
        Me.GroupBox11.Controls.Add(Me.cboRentOrOwnBuyer)
        Me.GroupBox11.Controls.Add(Me.txtSchoolDistrict)
        Me.GroupBox11.Controls.Add(Me.Label44)
        Me.GroupBox11.Controls.Add(Me.Label41)
        Me.GroupBox11.Controls.Add(Me.Label60)
        Me.GroupBox11.Controls.Add(Me.cboParkingBuyer)
        Me.GroupBox11.Controls.Add(Me.txtMaxPrice)
        Me.GroupBox11.Controls.Add(Me.txtNumBedroomsBuyer)
        Me.GroupBox11.Controls.Add(Me.Label56)
        Me.GroupBox11.Controls.Add(Me.txtNumHalfBathBuyer)
        Me.GroupBox11.Controls.Add(Me.Label71)
        Me.GroupBox11.Controls.Add(Me.Label64)
        Me.GroupBox11.Controls.Add(Me.txtNumFullBathBuyer)
        Me.GroupBox11.Controls.Add(Me.Label68)
        Me.GroupBox11.Controls.Add(Me.cboPropTypeBuyer)
        Me.GroupBox11.Controls.Add(Me.Label65)
        Me.GroupBox11.Controls.Add(Me.Label55)
        Me.GroupBox11.Controls.Add(Me.Label67)
        Me.GroupBox11.Controls.Add(Me.txtNeighbourhoodBuyer)
        Me.GroupBox11.Controls.Add(Me.Label66)
        Me.GroupBox11.Controls.Add(Me.Label54)
        Me.GroupBox11.Controls.Add(Me.txtMLSAreas)
        Me.GroupBox11.Controls.Add(Me.txtLotSizeBuyer)
        Me.GroupBox11.Controls.Add(Me.Label53)
        Me.GroupBox11.Controls.Add(Me.Label49)
        Me.GroupBox11.Controls.Add(Me.btnViewPropTypeBuyer)
        Me.GroupBox11.Controls.Add(Me.txtSecondaryCity)
        Me.GroupBox11.Controls.Add(Me.txtPrimaryCity)
        Me.GroupBox11.Controls.Add(Me.cboHomeStyleBuyer)
        Me.GroupBox11.Controls.Add(Me.Label42)
        Me.GroupBox11.Controls.Add(Me.cboProvStatePrimary)
        Me.GroupBox11.Controls.Add(Me.btnViewHomeStyleBuyer)
        Me.GroupBox11.Controls.Add(Me.txtSquareFootageBuyer)
        Me.GroupBox11.Controls.Add(Me.Label69)
        Me.GroupBox11.Location = New System.Drawing.Point(14, 38)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(832, 359)
        Me.GroupBox11.TabIndex = 1
        Me.GroupBox11.TabStop = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(398, 317)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(81, 13)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "Planning to Buy"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(398, 29)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(73, 13)
        Me.Label43.TabIndex = 20
        Me.Label43.Text = "Minimum Price"
        '
        'cboPlanningToBuy
        '
        Me.cboPlanningToBuy.BackColor = System.Drawing.Color.White
        Me.cboPlanningToBuy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPlanningToBuy.ForeColor = System.Drawing.Color.Black
        Me.cboPlanningToBuy.FormattingEnabled = True
        Me.cboPlanningToBuy.Items.AddRange(New Object() {"Immediately", "Within 1 Month", "Within 3 Months", "Within 6 Months", "Within 1 Year", "Over 1 Year"})
        Me.cboPlanningToBuy.Location = New System.Drawing.Point(509, 313)
        Me.cboPlanningToBuy.Name = "cboPlanningToBuy"
        Me.cboPlanningToBuy.Size = New System.Drawing.Size(163, 21)
        Me.cboPlanningToBuy.TabIndex = 39
        Me.cboPlanningToBuy.Tag = "Planning To Buy"
        '
        'cboProvStateSecondary
        '
        Me.cboProvStateSecondary.BackColor = System.Drawing.Color.White
        Me.cboProvStateSecondary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProvStateSecondary.ForeColor = System.Drawing.Color.Black
        Me.cboProvStateSecondary.FormattingEnabled = True
        Me.cboProvStateSecondary.Location = New System.Drawing.Point(132, 120)
        Me.cboProvStateSecondary.Name = "cboProvStateSecondary"
        Me.cboProvStateSecondary.Size = New System.Drawing.Size(162, 21)
        Me.cboProvStateSecondary.TabIndex = 7
        Me.cboProvStateSecondary.Tag = "Province/State"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(398, 281)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(68, 13)
        Me.Label45.TabIndex = 36
        Me.Label45.Text = "Rent or Own"
        '
        'txtMinPrice
        '
        Me.txtMinPrice.BackColor = System.Drawing.Color.White
        Me.txtMinPrice.ForeColor = System.Drawing.Color.Black
        Me.txtMinPrice.Location = New System.Drawing.Point(508, 25)
        Me.txtMinPrice.MaxLength = 25
        Me.txtMinPrice.Name = "txtMinPrice"
        Me.txtMinPrice.Size = New System.Drawing.Size(162, 21)
        Me.txtMinPrice.TabIndex = 21
        Me.txtMinPrice.Tag = "Minimum Price"
        '
        'cboRentOrOwnBuyer
        '
        Me.cboRentOrOwnBuyer.BackColor = System.Drawing.Color.White
        Me.cboRentOrOwnBuyer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRentOrOwnBuyer.ForeColor = System.Drawing.Color.Black
        Me.cboRentOrOwnBuyer.FormattingEnabled = True
        Me.cboRentOrOwnBuyer.Items.AddRange(New Object() {"Own", "Rent"})
        Me.cboRentOrOwnBuyer.Location = New System.Drawing.Point(509, 277)
        Me.cboRentOrOwnBuyer.Name = "cboRentOrOwnBuyer"
        Me.cboRentOrOwnBuyer.Size = New System.Drawing.Size(163, 21)
        Me.cboRentOrOwnBuyer.TabIndex = 37
        Me.cboRentOrOwnBuyer.Tag = "Rent or Own"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(398, 245)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 13)
        Me.Label44.TabIndex = 34
        Me.Label44.Text = "Parking"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(399, 65)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(77, 13)
        Me.Label41.TabIndex = 22
        Me.Label41.Text = "Maximum Price"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(12, 60)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(84, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "Province / State"
        '
        'cboParkingBuyer
        '
        Me.cboParkingBuyer.BackColor = System.Drawing.Color.White
        Me.cboParkingBuyer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboParkingBuyer.ForeColor = System.Drawing.Color.Black
        Me.cboParkingBuyer.FormattingEnabled = True
        Me.cboParkingBuyer.Location = New System.Drawing.Point(509, 241)
        Me.cboParkingBuyer.Name = "cboParkingBuyer"
        Me.cboParkingBuyer.Size = New System.Drawing.Size(163, 21)
        Me.cboParkingBuyer.TabIndex = 35
        Me.cboParkingBuyer.Tag = "Parking"
        '
        'txtMaxPrice
        '
        Me.txtMaxPrice.BackColor = System.Drawing.Color.White
        Me.txtMaxPrice.ForeColor = System.Drawing.Color.Black
        Me.txtMaxPrice.Location = New System.Drawing.Point(508, 61)
        Me.txtMaxPrice.MaxLength = 25
        Me.txtMaxPrice.Name = "txtMaxPrice"
        Me.txtMaxPrice.Size = New System.Drawing.Size(162, 21)
        Me.txtMaxPrice.TabIndex = 23
        Me.txtMaxPrice.Tag = "Maximum Price"
        '
        'txtNumBedroomsBuyer
        '
        Me.txtNumBedroomsBuyer.BackColor = System.Drawing.Color.White
        Me.txtNumBedroomsBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtNumBedroomsBuyer.Location = New System.Drawing.Point(131, 248)
        Me.txtNumBedroomsBuyer.MaxLength = 25
        Me.txtNumBedroomsBuyer.Name = "txtNumBedroomsBuyer"
        Me.txtNumBedroomsBuyer.Size = New System.Drawing.Size(163, 21)
        Me.txtNumBedroomsBuyer.TabIndex = 15
        Me.txtNumBedroomsBuyer.Tag = "# Bedrooms"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 124)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(84, 13)
        Me.Label56.TabIndex = 6
        Me.Label56.Text = "Province / State"
        '
        'txtNumHalfBathBuyer
        '
        Me.txtNumHalfBathBuyer.BackColor = System.Drawing.Color.White
        Me.txtNumHalfBathBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtNumHalfBathBuyer.Location = New System.Drawing.Point(131, 312)
        Me.txtNumHalfBathBuyer.MaxLength = 25
        Me.txtNumHalfBathBuyer.Name = "txtNumHalfBathBuyer"
        Me.txtNumHalfBathBuyer.Size = New System.Drawing.Size(163, 21)
        Me.txtNumHalfBathBuyer.TabIndex = 19
        Me.txtNumHalfBathBuyer.Tag = "# Half Bathrooms"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(400, 101)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(76, 13)
        Me.Label71.TabIndex = 24
        Me.Label71.Text = "Property Type"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(12, 316)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(111, 13)
        Me.Label64.TabIndex = 18
        Me.Label64.Text = "Min. Bathrooms (Half)"
        '
        'txtNumFullBathBuyer
        '
        Me.txtNumFullBathBuyer.BackColor = System.Drawing.Color.White
        Me.txtNumFullBathBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtNumFullBathBuyer.Location = New System.Drawing.Point(131, 280)
        Me.txtNumFullBathBuyer.MaxLength = 25
        Me.txtNumFullBathBuyer.Name = "txtNumFullBathBuyer"
        Me.txtNumFullBathBuyer.Size = New System.Drawing.Size(163, 21)
        Me.txtNumFullBathBuyer.TabIndex = 17
        Me.txtNumFullBathBuyer.Tag = "# Full Bathrooms"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(12, 252)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(77, 13)
        Me.Label68.TabIndex = 14
        Me.Label68.Text = "Min. Bedrooms"
        '
        'cboPropTypeBuyer
        '
        Me.cboPropTypeBuyer.BackColor = System.Drawing.Color.White
        Me.cboPropTypeBuyer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPropTypeBuyer.ForeColor = System.Drawing.Color.Black
        Me.cboPropTypeBuyer.FormattingEnabled = True
        Me.cboPropTypeBuyer.Location = New System.Drawing.Point(508, 97)
        Me.cboPropTypeBuyer.Name = "cboPropTypeBuyer"
        Me.cboPropTypeBuyer.Size = New System.Drawing.Size(162, 21)
        Me.cboPropTypeBuyer.TabIndex = 25
        Me.cboPropTypeBuyer.Tag = "Property Type"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(12, 284)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(108, 13)
        Me.Label65.TabIndex = 16
        Me.Label65.Text = "Min. Bathrooms (Full)"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(11, 156)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(80, 13)
        Me.Label55.TabIndex = 8
        Me.Label55.Text = "Neighbourhood"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(399, 137)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(61, 13)
        Me.Label67.TabIndex = 27
        Me.Label67.Text = "Home Style"
        '
        'txtNeighbourhoodBuyer
        '
        Me.txtNeighbourhoodBuyer.BackColor = System.Drawing.Color.White
        Me.txtNeighbourhoodBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtNeighbourhoodBuyer.Location = New System.Drawing.Point(132, 152)
        Me.txtNeighbourhoodBuyer.MaxLength = 25
        Me.txtNeighbourhoodBuyer.Name = "txtNeighbourhoodBuyer"
        Me.txtNeighbourhoodBuyer.Size = New System.Drawing.Size(162, 21)
        Me.txtNeighbourhoodBuyer.TabIndex = 9
        Me.txtNeighbourhoodBuyer.Tag = "Neighbourhood"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(399, 173)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(44, 13)
        Me.Label66.TabIndex = 30
        Me.Label66.Text = "Lot Size"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(10, 188)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(57, 13)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "MLS Areas"
        '
        'txtMLSAreas
        '
        Me.txtMLSAreas.BackColor = System.Drawing.Color.White
        Me.txtMLSAreas.ForeColor = System.Drawing.Color.Black
        Me.txtMLSAreas.Location = New System.Drawing.Point(132, 184)
        Me.txtMLSAreas.MaxLength = 25
        Me.txtMLSAreas.Name = "txtMLSAreas"
        Me.txtMLSAreas.Size = New System.Drawing.Size(162, 21)
        Me.txtMLSAreas.TabIndex = 11
        Me.txtMLSAreas.Tag = "MLS Areas"
        '
        'txtLotSizeBuyer
        '
        Me.txtLotSizeBuyer.BackColor = System.Drawing.Color.White
        Me.txtLotSizeBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtLotSizeBuyer.Location = New System.Drawing.Point(509, 169)
        Me.txtLotSizeBuyer.MaxLength = 25
        Me.txtLotSizeBuyer.Name = "txtLotSizeBuyer"
        Me.txtLotSizeBuyer.Size = New System.Drawing.Size(162, 21)
        Me.txtLotSizeBuyer.TabIndex = 31
        Me.txtLotSizeBuyer.Tag = "Lot Size"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(11, 220)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(74, 13)
        Me.Label53.TabIndex = 12
        Me.Label53.Text = "School District"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(12, 92)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(80, 13)
        Me.Label49.TabIndex = 4
        Me.Label49.Text = "Secondary City"
        '
        'btnViewPropTypeBuyer
        '
        Me.btnViewPropTypeBuyer.Location = New System.Drawing.Point(676, 96)
        Me.btnViewPropTypeBuyer.Name = "btnViewPropTypeBuyer"
        Me.btnViewPropTypeBuyer.Size = New System.Drawing.Size(29, 23)
        Me.btnViewPropTypeBuyer.TabIndex = 26
        Me.btnViewPropTypeBuyer.Text = "..."
        Me.btnViewPropTypeBuyer.UseVisualStyleBackColor = True
        '
        'txtSecondaryCity
        '
        Me.txtSecondaryCity.BackColor = System.Drawing.Color.White
        Me.txtSecondaryCity.ForeColor = System.Drawing.Color.Black
        Me.txtSecondaryCity.Location = New System.Drawing.Point(132, 88)
        Me.txtSecondaryCity.MaxLength = 25
        Me.txtSecondaryCity.Name = "txtSecondaryCity"
        Me.txtSecondaryCity.Size = New System.Drawing.Size(162, 21)
        Me.txtSecondaryCity.TabIndex = 5
        Me.txtSecondaryCity.Tag = "Secondary City"
        '
        'cboHomeStyleBuyer
        '
        Me.cboHomeStyleBuyer.BackColor = System.Drawing.Color.White
        Me.cboHomeStyleBuyer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboHomeStyleBuyer.ForeColor = System.Drawing.Color.Black
        Me.cboHomeStyleBuyer.FormattingEnabled = True
        Me.cboHomeStyleBuyer.Location = New System.Drawing.Point(508, 133)
        Me.cboHomeStyleBuyer.Name = "cboHomeStyleBuyer"
        Me.cboHomeStyleBuyer.Size = New System.Drawing.Size(162, 21)
        Me.cboHomeStyleBuyer.TabIndex = 28
        Me.cboHomeStyleBuyer.Tag = "Home Style"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(12, 28)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(65, 13)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "Primary City"
        '
        'cboProvStatePrimary
        '
        Me.cboProvStatePrimary.BackColor = System.Drawing.Color.White
        Me.cboProvStatePrimary.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProvStatePrimary.ForeColor = System.Drawing.Color.Black
        Me.cboProvStatePrimary.FormattingEnabled = True
        Me.cboProvStatePrimary.Location = New System.Drawing.Point(132, 56)
        Me.cboProvStatePrimary.Name = "cboProvStatePrimary"
        Me.cboProvStatePrimary.Size = New System.Drawing.Size(162, 21)
        Me.cboProvStatePrimary.TabIndex = 3
        Me.cboProvStatePrimary.Tag = "Province/State"
        '
        'btnViewHomeStyleBuyer
        '
        Me.btnViewHomeStyleBuyer.Location = New System.Drawing.Point(676, 132)
        Me.btnViewHomeStyleBuyer.Name = "btnViewHomeStyleBuyer"
        Me.btnViewHomeStyleBuyer.Size = New System.Drawing.Size(29, 23)
        Me.btnViewHomeStyleBuyer.TabIndex = 29
        Me.btnViewHomeStyleBuyer.Text = "..."
        Me.btnViewHomeStyleBuyer.UseVisualStyleBackColor = True
        '
        'txtSquareFootageBuyer
        '
        Me.txtSquareFootageBuyer.BackColor = System.Drawing.Color.White
        Me.txtSquareFootageBuyer.ForeColor = System.Drawing.Color.Black
        Me.txtSquareFootageBuyer.Location = New System.Drawing.Point(509, 205)
        Me.txtSquareFootageBuyer.MaxLength = 25
        Me.txtSquareFootageBuyer.Name = "txtSquareFootageBuyer"
        Me.txtSquareFootageBuyer.Size = New System.Drawing.Size(163, 21)
        Me.txtSquareFootageBuyer.TabIndex = 33
        Me.txtSquareFootageBuyer.Tag = "Square Footage"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(398, 209)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(84, 13)
        Me.Label69.TabIndex = 32
        Me.Label69.Text = "Square Footage"
        '
        'PictureBox4
        '
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 106
        Me.PictureBox4.TabStop = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.BackColor = System.Drawing.Color.Transparent
        Me.Label78.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label78.ForeColor = System.Drawing.Color.Black
        Me.Label78.Location = New System.Drawing.Point(31, 14)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(153, 24)
        Me.Label78.TabIndex = 0
        Me.Label78.Text = "Buyer Preferences"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.Color.Black
        Me.Label72.Location = New System.Drawing.Point(765, 16)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(62, 13)
        Me.Label72.TabIndex = 41
        Me.Label72.Text = "More Notes"
        '
        'tabHomePurchased
        '
        Me.tabHomePurchased.Controls.Add(Me.Panel5)
        Me.tabHomePurchased.ImageKey = "icon_key.gif"
        Me.tabHomePurchased.Location = New System.Drawing.Point(4, 23)
        Me.tabHomePurchased.Name = "tabHomePurchased"
        Me.tabHomePurchased.Size = New System.Drawing.Size(898, 452)
        Me.tabHomePurchased.TabIndex = 7
        Me.tabHomePurchased.Text = "Purchase && Mortgage"
        Me.tabHomePurchased.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel5.BackColor = System.Drawing.Color.White
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.GroupBox12)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Controls.Add(Me.Label84)
        Me.Panel5.Location = New System.Drawing.Point(6, 7)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(886, 439)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.chkRealRemindPurchaseDate)
        Me.GroupBox12.Controls.Add(Me.chkIsPurchased)
        Me.GroupBox12.Controls.Add(Me.txtLoanCompanyName)
        Me.GroupBox12.Controls.Add(Me.cboPrequalified)
        Me.GroupBox12.Controls.Add(Me.Label38)
        Me.GroupBox12.Controls.Add(Me.Label39)
        Me.GroupBox12.Controls.Add(Me.txtHomePurchaseNotes)
        Me.GroupBox12.Controls.Add(Me.Label52)
        Me.GroupBox12.Controls.Add(Me.Label76)
        Me.GroupBox12.Controls.Add(Me.Label57)
        Me.GroupBox12.Controls.Add(Me.Label58)
        Me.GroupBox12.Controls.Add(Me.Label59)
        Me.GroupBox12.Controls.Add(Me.cboPurchaseDate)
        Me.GroupBox12.Controls.Add(Me.Label47)
        Me.GroupBox12.Controls.Add(Me.Label73)
        Me.GroupBox12.Controls.Add(Me.Label48)
        Me.GroupBox12.Controls.Add(Me.txtLoanCompanyFax)
        Me.GroupBox12.Controls.Add(Me.txtPurchasePrice)
        Me.GroupBox12.Controls.Add(Me.txtLoanOfficer)
        Me.GroupBox12.Controls.Add(Me.txtLoanCompanyTelephone)
        Me.GroupBox12.Controls.Add(Me.txtLoanCompanyAddress)
        Me.GroupBox12.Controls.Add(Me.txtLoanCompanyEmail)
        Me.GroupBox12.Location = New System.Drawing.Point(14, 50)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(834, 346)
        Me.GroupBox12.TabIndex = 1
        Me.GroupBox12.TabStop = False
        '
        'txtLoanCompanyName
        '
        Me.txtLoanCompanyName.BackColor = System.Drawing.Color.White
        Me.txtLoanCompanyName.ForeColor = System.Drawing.Color.Black
        Me.txtLoanCompanyName.Location = New System.Drawing.Point(114, 85)
        Me.txtLoanCompanyName.MaxLength = 254
        Me.txtLoanCompanyName.Name = "txtLoanCompanyName"
        Me.txtLoanCompanyName.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanCompanyName.TabIndex = 3
        Me.txtLoanCompanyName.Tag = "Loan Company"
        '
        'cboPrequalified
        '
        Me.cboPrequalified.BackColor = System.Drawing.Color.White
        Me.cboPrequalified.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPrequalified.ForeColor = System.Drawing.Color.Black
        Me.cboPrequalified.FormattingEnabled = True
        Me.cboPrequalified.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboPrequalified.Location = New System.Drawing.Point(114, 46)
        Me.cboPrequalified.Name = "cboPrequalified"
        Me.cboPrequalified.Size = New System.Drawing.Size(162, 21)
        Me.cboPrequalified.TabIndex = 1
        Me.cboPrequalified.Tag = "Prequalified"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(27, 167)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(75, 13)
        Me.Label38.TabIndex = 6
        Me.Label38.Text = "Contact Name"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(27, 284)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(73, 13)
        Me.Label39.TabIndex = 12
        Me.Label39.Text = "Email Address"
        '
        'txtHomePurchaseNotes
        '
        Me.txtHomePurchaseNotes.Location = New System.Drawing.Point(307, 189)
        Me.txtHomePurchaseNotes.Multiline = True
        Me.txtHomePurchaseNotes.Name = "txtHomePurchaseNotes"
        Me.txtHomePurchaseNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHomePurchaseNotes.Size = New System.Drawing.Size(505, 136)
        Me.txtHomePurchaseNotes.TabIndex = 20
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(27, 89)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(88, 13)
        Me.Label52.TabIndex = 2
        Me.Label52.Text = "Lender Company"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(305, 166)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(35, 13)
        Me.Label76.TabIndex = 19
        Me.Label76.Text = "Notes"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(27, 128)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(82, 13)
        Me.Label57.TabIndex = 4
        Me.Label57.Text = "Lender Address"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(27, 206)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(57, 13)
        Me.Label58.TabIndex = 8
        Me.Label58.Text = "Telephone"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(27, 245)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(25, 13)
        Me.Label59.TabIndex = 10
        Me.Label59.Text = "Fax"
        '
        'cboPurchaseDate
        '
        Me.cboPurchaseDate.BackColor = System.Drawing.Color.White
        Me.cboPurchaseDate.BorderStyle = Janus.Windows.CalendarCombo.BorderStyle.Flat
        Me.cboPurchaseDate.CustomFormat = "MMM-dd-yyyy"
        Me.cboPurchaseDate.DateFormat = Janus.Windows.CalendarCombo.DateFormat.Custom
        '
        'cboPurchaseDate.DropDownCalendar
        '
        Me.cboPurchaseDate.DropDownCalendar.FirstMonth = New Date(2006, 5, 1, 0, 0, 0, 0)
        Me.cboPurchaseDate.DropDownCalendar.Location = New System.Drawing.Point(0, 0)
        Me.cboPurchaseDate.DropDownCalendar.Name = ""
        Me.cboPurchaseDate.DropDownCalendar.Size = New System.Drawing.Size(164, 167)
        Me.cboPurchaseDate.DropDownCalendar.TabIndex = 0
        Me.cboPurchaseDate.DropDownCalendar.VisualStyle = Janus.Windows.CalendarCombo.VisualStyle.Office2003
        Me.cboPurchaseDate.EditStyle = Janus.Windows.CalendarCombo.EditStyle.Standard
        Me.cboPurchaseDate.Enabled = False
        Me.cboPurchaseDate.ForeColor = System.Drawing.Color.Black
        Me.cboPurchaseDate.Location = New System.Drawing.Point(414, 81)
        Me.cboPurchaseDate.Name = "cboPurchaseDate"
        Me.cboPurchaseDate.Size = New System.Drawing.Size(162, 21)
        Me.cboPurchaseDate.TabIndex = 16
        Me.cboPurchaseDate.Tag = "Date of Home Purchase"
        Me.cboPurchaseDate.TodayButtonText = "Go To Today"
        Me.cboPurchaseDate.Value = New Date(2006, 8, 4, 0, 0, 0, 0)
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(304, 124)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 13)
        Me.Label47.TabIndex = 17
        Me.Label47.Text = "Purchase Price $"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(27, 49)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(63, 13)
        Me.Label73.TabIndex = 0
        Me.Label73.Text = "Prequalified"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(305, 85)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(77, 13)
        Me.Label48.TabIndex = 15
        Me.Label48.Text = "Purchase Date"
        '
        'txtLoanCompanyFax
        '
        Me.txtLoanCompanyFax.AsciiOnly = True
        Me.txtLoanCompanyFax.ForeColor = System.Drawing.Color.Black
        Me.txtLoanCompanyFax.Location = New System.Drawing.Point(114, 241)
        Me.txtLoanCompanyFax.Mask = "(999) 000-0000"
        Me.txtLoanCompanyFax.Name = "txtLoanCompanyFax"
        Me.txtLoanCompanyFax.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtLoanCompanyFax.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanCompanyFax.TabIndex = 11
        Me.txtLoanCompanyFax.Tag = "Lender Fax"
        '
        'txtPurchasePrice
        '
        Me.txtPurchasePrice.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPurchasePrice.Enabled = False
        Me.txtPurchasePrice.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchasePrice.ForeColor = System.Drawing.Color.Black
        Me.txtPurchasePrice.Location = New System.Drawing.Point(414, 120)
        Me.txtPurchasePrice.MaxLength = 25
        Me.txtPurchasePrice.Name = "txtPurchasePrice"
        Me.txtPurchasePrice.Size = New System.Drawing.Size(162, 22)
        Me.txtPurchasePrice.TabIndex = 18
        Me.txtPurchasePrice.Tag = "Purchase Price"
        Me.txtPurchasePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoanOfficer
        '
        Me.txtLoanOfficer.BackColor = System.Drawing.Color.White
        Me.txtLoanOfficer.ForeColor = System.Drawing.Color.Black
        Me.txtLoanOfficer.Location = New System.Drawing.Point(114, 163)
        Me.txtLoanOfficer.MaxLength = 254
        Me.txtLoanOfficer.Name = "txtLoanOfficer"
        Me.txtLoanOfficer.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanOfficer.TabIndex = 7
        Me.txtLoanOfficer.Tag = "Contact Name"
        '
        'txtLoanCompanyTelephone
        '
        Me.txtLoanCompanyTelephone.AsciiOnly = True
        Me.txtLoanCompanyTelephone.ForeColor = System.Drawing.Color.Black
        Me.txtLoanCompanyTelephone.Location = New System.Drawing.Point(114, 202)
        Me.txtLoanCompanyTelephone.Mask = "(999) 000-0000"
        Me.txtLoanCompanyTelephone.Name = "txtLoanCompanyTelephone"
        Me.txtLoanCompanyTelephone.PromptChar = Global.Microsoft.VisualBasic.ChrW(35)
        Me.txtLoanCompanyTelephone.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanCompanyTelephone.TabIndex = 9
        Me.txtLoanCompanyTelephone.Tag = "Lender Telephone"
        '
        'txtLoanCompanyAddress
        '
        Me.txtLoanCompanyAddress.BackColor = System.Drawing.Color.White
        Me.txtLoanCompanyAddress.ForeColor = System.Drawing.Color.Black
        Me.txtLoanCompanyAddress.Location = New System.Drawing.Point(114, 124)
        Me.txtLoanCompanyAddress.MaxLength = 254
        Me.txtLoanCompanyAddress.Name = "txtLoanCompanyAddress"
        Me.txtLoanCompanyAddress.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanCompanyAddress.TabIndex = 5
        Me.txtLoanCompanyAddress.Tag = "Lender Address"
        '
        'txtLoanCompanyEmail
        '
        Me.txtLoanCompanyEmail.BackColor = System.Drawing.Color.White
        Me.txtLoanCompanyEmail.ForeColor = System.Drawing.Color.Black
        Me.txtLoanCompanyEmail.Location = New System.Drawing.Point(114, 280)
        Me.txtLoanCompanyEmail.MaxLength = 254
        Me.txtLoanCompanyEmail.Name = "txtLoanCompanyEmail"
        Me.txtLoanCompanyEmail.Size = New System.Drawing.Size(162, 21)
        Me.txtLoanCompanyEmail.TabIndex = 13
        Me.txtLoanCompanyEmail.Tag = "Lender Email"
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 170
        Me.PictureBox5.TabStop = False
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.BackColor = System.Drawing.Color.Transparent
        Me.Label84.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.Color.Black
        Me.Label84.Location = New System.Drawing.Point(31, 14)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(256, 24)
        Me.Label84.TabIndex = 0
        Me.Label84.Text = "Purchase and Mortgage Details"
        '
        'tabFees
        '
        Me.tabFees.Controls.Add(Me.Panel2)
        Me.tabFees.ImageKey = "money_delete.png"
        Me.tabFees.Location = New System.Drawing.Point(4, 23)
        Me.tabFees.Name = "tabFees"
        Me.tabFees.Padding = New System.Windows.Forms.Padding(3)
        Me.tabFees.Size = New System.Drawing.Size(898, 452)
        Me.tabFees.TabIndex = 10
        Me.tabFees.Text = "Fees on Purchase"
        Me.tabFees.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lblFeesDisabled)
        Me.Panel2.Controls.Add(Me.optOverrideStdFees)
        Me.Panel2.Controls.Add(Me.optUseStandardFees)
        Me.Panel2.Controls.Add(Me.btnNewFee)
        Me.Panel2.Controls.Add(Me.btnDeleteFee)
        Me.Panel2.Controls.Add(Me.btnEditFee)
        Me.Panel2.Controls.Add(Me.btnDuplicateStdFees)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label15)
        Me.Panel2.Controls.Add(Me.gridFees)
        Me.Panel2.Location = New System.Drawing.Point(6, 7)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(886, 439)
        Me.Panel2.TabIndex = 1
        '
        'lblFeesDisabled
        '
        Me.lblFeesDisabled.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFeesDisabled.ForeColor = System.Drawing.Color.Black
        Me.lblFeesDisabled.Location = New System.Drawing.Point(243, 23)
        Me.lblFeesDisabled.Name = "lblFeesDisabled"
        Me.lblFeesDisabled.Size = New System.Drawing.Size(624, 16)
        Me.lblFeesDisabled.TabIndex = 118
        Me.lblFeesDisabled.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(31, 14)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(145, 24)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Fees on Purchase"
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
        Me.gridFees.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.gridFees.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridFees.FlatBorderColor = System.Drawing.Color.Black
        Me.gridFees.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridFees.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridFees.FocusStyle = Janus.Windows.GridEX.FocusStyle.[None]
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
        Me.gridFees.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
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
        Me.gridFees.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridFees.Size = New System.Drawing.Size(853, 320)
        Me.gridFees.TabIndex = 1
        Me.gridFees.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridFees.TabStop = False
        Me.gridFees.ThemedAreas = CType(1011, Janus.Windows.GridEX.ThemedArea)
        Me.gridFees.WatermarkImage.Alpha = 30
        Me.gridFees.WatermarkImage.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.gridFees.WatermarkImage.MaskColor = System.Drawing.Color.Transparent
        '
        'tabCommissionPurchase
        '
        Me.tabCommissionPurchase.Controls.Add(Me.Panel3)
        Me.tabCommissionPurchase.ImageKey = "money.png"
        Me.tabCommissionPurchase.Location = New System.Drawing.Point(4, 23)
        Me.tabCommissionPurchase.Name = "tabCommissionPurchase"
        Me.tabCommissionPurchase.Size = New System.Drawing.Size(898, 452)
        Me.tabCommissionPurchase.TabIndex = 8
        Me.tabCommissionPurchase.Text = "Remuneration on Purchase"
        Me.tabCommissionPurchase.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label98)
        Me.Panel3.Controls.Add(Me.GroupBox13)
        Me.Panel3.Controls.Add(Me.GroupBox14)
        Me.Panel3.Controls.Add(Me.ClientCommissionCtlPurchase)
        Me.Panel3.Controls.Add(Me.PictureBox9)
        Me.Panel3.Location = New System.Drawing.Point(6, 7)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(886, 439)
        Me.Panel3.TabIndex = 0
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.BackColor = System.Drawing.Color.Transparent
        Me.Label98.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.Location = New System.Drawing.Point(31, 15)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(221, 24)
        Me.Label98.TabIndex = 0
        Me.Label98.Text = "Remuneration on Purchase"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.chkOverridePurchase)
        Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.Location = New System.Drawing.Point(19, 40)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(134, 153)
        Me.GroupBox13.TabIndex = 1
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Override Default Settings"
        '
        'chkOverridePurchase
        '
        Me.chkOverridePurchase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOverridePurchase.Location = New System.Drawing.Point(22, 46)
        Me.chkOverridePurchase.Name = "chkOverridePurchase"
        Me.chkOverridePurchase.Size = New System.Drawing.Size(94, 68)
        Me.chkOverridePurchase.TabIndex = 0
        Me.chkOverridePurchase.Text = "Use custom remuneration rates for this client"
        Me.chkOverridePurchase.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.gridCommissionPurchase)
        Me.GroupBox14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.Location = New System.Drawing.Point(19, 197)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(720, 227)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Calculated Remuneration"
        '
        'gridCommissionPurchase
        '
        Me.gridCommissionPurchase.AcceptsEscape = False
        Me.gridCommissionPurchase.AllowColumnDrag = False
        Me.gridCommissionPurchase.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridCommissionPurchase.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommissionPurchase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridCommissionPurchase.AutoEdit = True
        Me.gridCommissionPurchase.AutomaticSort = False
        Me.gridCommissionPurchase.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridCommissionPurchase.CellSelectionMode = Janus.Windows.GridEX.CellSelectionMode.CurrentColumn
        Me.gridCommissionPurchase.ColumnAutoResize = True
        GridEXLayout1.LayoutString = "<GridEXLayoutData><RootTable><GroupCondition ID="""" /></RootTable></GridEXLayoutD" & _
            "ata>"
        Me.gridCommissionPurchase.DesignTimeLayout = GridEXLayout1
        Me.gridCommissionPurchase.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.[Default]
        Me.gridCommissionPurchase.EmptyRows = True
        Me.gridCommissionPurchase.FlatBorderColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.FocusCellFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommissionPurchase.FocusCellFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridCommissionPurchase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridCommissionPurchase.FrozenColumns = 1
        Me.gridCommissionPurchase.GridLineColor = System.Drawing.Color.SteelBlue
        Me.gridCommissionPurchase.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridCommissionPurchase.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridCommissionPurchase.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridCommissionPurchase.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridCommissionPurchase.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.GroupByBoxVisible = False
        Me.gridCommissionPurchase.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
        Me.gridCommissionPurchase.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridCommissionPurchase.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridCommissionPurchase.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridCommissionPurchase.Location = New System.Drawing.Point(14, 17)
        Me.gridCommissionPurchase.Name = "gridCommissionPurchase"
        Me.gridCommissionPurchase.NewRowPosition = Janus.Windows.GridEX.NewRowPosition.BottomRow
        Me.gridCommissionPurchase.RowFormatStyle.BackColor = System.Drawing.Color.White
        Me.gridCommissionPurchase.RowFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.SelectedFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommissionPurchase.SelectedFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridCommissionPurchase.SelectedInactiveFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridCommissionPurchase.Size = New System.Drawing.Size(690, 204)
        Me.gridCommissionPurchase.TabIndex = 0
        Me.gridCommissionPurchase.TabStop = False
        Me.gridCommissionPurchase.ThemedAreas = CType(1011, Janus.Windows.GridEX.ThemedArea)
        Me.gridCommissionPurchase.TreeLineColor = System.Drawing.Color.SteelBlue
        Me.gridCommissionPurchase.UpdateMode = Janus.Windows.GridEX.UpdateMode.CellUpdate
        '
        'ClientCommissionCtlPurchase
        '
        Me.ClientCommissionCtlPurchase.BackColor = System.Drawing.Color.Transparent
        Me.ClientCommissionCtlPurchase.Enabled = False
        Me.ClientCommissionCtlPurchase.IsDirty = False
        Me.ClientCommissionCtlPurchase.Location = New System.Drawing.Point(159, 37)
        Me.ClientCommissionCtlPurchase.Name = "ClientCommissionCtlPurchase"
        Me.ClientCommissionCtlPurchase.Size = New System.Drawing.Size(590, 166)
        Me.ClientCommissionCtlPurchase.TabIndex = 2
        '
        'PictureBox9
        '
        Me.PictureBox9.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(14, 19)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 172
        Me.PictureBox9.TabStop = False
        '
        'tabNotes
        '
        Me.tabNotes.Controls.Add(Me.Panel1)
        Me.tabNotes.ImageKey = "note.png"
        Me.tabNotes.Location = New System.Drawing.Point(4, 23)
        Me.tabNotes.Name = "tabNotes"
        Me.tabNotes.Size = New System.Drawing.Size(898, 452)
        Me.tabNotes.TabIndex = 3
        Me.tabNotes.Text = "Notes"
        Me.tabNotes.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btnAddNote)
        Me.Panel1.Controls.Add(Me.btnDeleteNote)
        Me.Panel1.Controls.Add(Me.btnEditNote)
        Me.Panel1.Controls.Add(Me.gridNotes)
        Me.Panel1.Controls.Add(Me.PictureBox6)
        Me.Panel1.Controls.Add(Me.Label85)
        Me.Panel1.Location = New System.Drawing.Point(6, 7)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(886, 439)
        Me.Panel1.TabIndex = 0
        '
        'gridNotes
        '
        Me.gridNotes.AcceptsEscape = False
        Me.gridNotes.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridNotes.AlternatingColors = True
        Me.gridNotes.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridNotes.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridNotes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridNotes.ColumnAutoResize = True
        Me.gridNotes.EditorsControlStyle.ButtonAppearance = Janus.Windows.GridEX.ButtonAppearance.[Default]
        Me.gridNotes.EmptyRows = True
        Me.gridNotes.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.gridNotes.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridNotes.FlatBorderColor = System.Drawing.Color.Black
        Me.gridNotes.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridNotes.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridNotes.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridNotes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridNotes.FrozenColumns = 2
        Me.gridNotes.GridLineColor = System.Drawing.Color.Silver
        Me.gridNotes.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridNotes.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridNotes.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridNotes.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridNotes.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridNotes.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
        Me.gridNotes.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridNotes.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridNotes.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridNotes.Location = New System.Drawing.Point(14, 41)
        Me.gridNotes.Name = "gridNotes"
        Me.gridNotes.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridNotes.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridNotes.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridNotes.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridNotes.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridNotes.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridNotes.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.gridNotes.Size = New System.Drawing.Size(853, 358)
        Me.gridNotes.TabIndex = 109
        Me.gridNotes.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridNotes.TabStop = False
        Me.gridNotes.ThemedAreas = CType(1011, Janus.Windows.GridEX.ThemedArea)
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 108
        Me.PictureBox6.TabStop = False
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.ForeColor = System.Drawing.Color.Black
        Me.Label85.Location = New System.Drawing.Point(31, 14)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(90, 24)
        Me.Label85.TabIndex = 0
        Me.Label85.Text = "Comments"
        '
        'tabHistory
        '
        Me.tabHistory.Controls.Add(Me.Panel4)
        Me.tabHistory.ImageKey = "clock_edit.png"
        Me.tabHistory.Location = New System.Drawing.Point(4, 23)
        Me.tabHistory.Name = "tabHistory"
        Me.tabHistory.Size = New System.Drawing.Size(898, 452)
        Me.tabHistory.TabIndex = 2
        Me.tabHistory.Text = "Contact History"
        Me.tabHistory.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.btnNewContactHist)
        Me.Panel4.Controls.Add(Me.btnDeleteContactHist)
        Me.Panel4.Controls.Add(Me.btnEditContactHist)
        Me.Panel4.Controls.Add(Me.btnClearClientHistory)
        Me.Panel4.Controls.Add(Me.PictureBox7)
        Me.Panel4.Controls.Add(Me.Label86)
        Me.Panel4.Controls.Add(Me.gridMain)
        Me.Panel4.Location = New System.Drawing.Point(6, 7)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(886, 439)
        Me.Panel4.TabIndex = 0
        '
        'PictureBox7
        '
        Me.PictureBox7.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(14, 18)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(16, 16)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 108
        Me.PictureBox7.TabStop = False
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Font = New System.Drawing.Font("Tw Cen MT Condensed Extra Bold", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Black
        Me.Label86.Location = New System.Drawing.Point(31, 14)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(211, 24)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "Contact History with Client"
        '
        'gridMain
        '
        Me.gridMain.AcceptsEscape = False
        Me.gridMain.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.[False]
        Me.gridMain.AlternatingColors = True
        Me.gridMain.AlternatingRowFormatStyle.BackColor = System.Drawing.Color.Gainsboro
        Me.gridMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gridMain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.BlendColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.BorderStyle = Janus.Windows.GridEX.BorderStyle.Flat
        Me.gridMain.ColumnAutoResize = True
        Me.gridMain.EmptyRows = True
        Me.gridMain.EnterKeyBehavior = Janus.Windows.GridEX.EnterKeyBehavior.TabToNextControl
        Me.gridMain.FilterMode = Janus.Windows.GridEX.FilterMode.Automatic
        Me.gridMain.FlatBorderColor = System.Drawing.Color.Black
        Me.gridMain.FocusCellFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridMain.FocusCellFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridMain.FocusStyle = Janus.Windows.GridEX.FocusStyle.None
        Me.gridMain.FrozenColumns = 2
        Me.gridMain.GridLineColor = System.Drawing.Color.Silver
        Me.gridMain.GridLineStyle = Janus.Windows.GridEX.GridLineStyle.Solid
        Me.gridMain.GroupByBoxFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.GroupByBoxFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridMain.GroupByBoxFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.GroupByBoxFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridMain.GroupByBoxInfoFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.GroupByBoxInfoFormatStyle.BackColorGradient = System.Drawing.Color.WhiteSmoke
        Me.gridMain.GroupByBoxInfoFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.GroupByBoxInfoFormatStyle.ForeColor = System.Drawing.Color.Black
        Me.gridMain.HeaderFormatStyle.Appearance = Janus.Windows.GridEX.Appearance.Raised
        Me.gridMain.HeaderFormatStyle.BackColor = System.Drawing.Color.Silver
        Me.gridMain.HeaderFormatStyle.TextAlignment = Janus.Windows.GridEX.TextAlignment.Center
        Me.gridMain.HideSelection = Janus.Windows.GridEX.HideSelection.HighlightInactive
        Me.gridMain.Location = New System.Drawing.Point(14, 41)
        Me.gridMain.Name = "gridMain"
        Me.gridMain.RowFormatStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.gridMain.RowFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.SelectedFormatStyle.BackColor = System.Drawing.Color.SteelBlue
        Me.gridMain.SelectedFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.SelectedFormatStyle.ForeColor = System.Drawing.Color.White
        Me.gridMain.SelectedInactiveFormatStyle.BackColor = System.Drawing.Color.DarkGray
        Me.gridMain.SelectedInactiveFormatStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gridMain.SelectionMode = Janus.Windows.GridEX.SelectionMode.MultipleSelection
        Me.gridMain.Size = New System.Drawing.Size(853, 358)
        Me.gridMain.TabIndex = 1
        Me.gridMain.TabKeyBehavior = Janus.Windows.GridEX.TabKeyBehavior.ControlNavigation
        Me.gridMain.TabStop = False
        Me.gridMain.ThemedAreas = CType(1011, Janus.Windows.GridEX.ThemedArea)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(925, 24)
        Me.MenuStrip1.TabIndex = 11
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TasksForThisClientsToolStripMenuItem, Me.DocumentsForThisClientToolStripMenuItem, Me.IncomeFromThisClientToolStripMenuItem, Me.ExpensesForThisClientToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ViewToolStripMenuItem.Text = "More..."
        '
        'TasksForThisClientsToolStripMenuItem
        '
        Me.TasksForThisClientsToolStripMenuItem.Image = CType(resources.GetObject("TasksForThisClientsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TasksForThisClientsToolStripMenuItem.Name = "TasksForThisClientsToolStripMenuItem"
        Me.TasksForThisClientsToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.TasksForThisClientsToolStripMenuItem.Text = "Tasks for this Client"
        Me.TasksForThisClientsToolStripMenuItem.ToolTipText = "Display Tasks for this Client (closes this screen)"
        '
        'DocumentsForThisClientToolStripMenuItem
        '
        Me.DocumentsForThisClientToolStripMenuItem.Image = CType(resources.GetObject("DocumentsForThisClientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DocumentsForThisClientToolStripMenuItem.Name = "DocumentsForThisClientToolStripMenuItem"
        Me.DocumentsForThisClientToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.DocumentsForThisClientToolStripMenuItem.Text = "Documents for this Client"
        Me.DocumentsForThisClientToolStripMenuItem.ToolTipText = "Display Documents for this Client (closes this screen)"
        '
        'IncomeFromThisClientToolStripMenuItem
        '
        Me.IncomeFromThisClientToolStripMenuItem.Image = CType(resources.GetObject("IncomeFromThisClientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.IncomeFromThisClientToolStripMenuItem.Name = "IncomeFromThisClientToolStripMenuItem"
        Me.IncomeFromThisClientToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.IncomeFromThisClientToolStripMenuItem.Text = "Income from this Client"
        Me.IncomeFromThisClientToolStripMenuItem.ToolTipText = "Display Income records for this Client (closes this screen)"
        '
        'ExpensesForThisClientToolStripMenuItem
        '
        Me.ExpensesForThisClientToolStripMenuItem.Image = CType(resources.GetObject("ExpensesForThisClientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExpensesForThisClientToolStripMenuItem.Name = "ExpensesForThisClientToolStripMenuItem"
        Me.ExpensesForThisClientToolStripMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.ExpensesForThisClientToolStripMenuItem.Text = "Expenses for this Client"
        Me.ExpensesForThisClientToolStripMenuItem.ToolTipText = "Display Expense records for this Client (closes this screen)"
        '
        'frmClientsV2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(925, 561)
        Me.Controls.Add(Me.panelAll)
        Me.Controls.Add(Me.lblHintOrError)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = True
        Me.Name = "frmClientsV2"
        Me.Text = "Add New Client"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.panelAll.ResumeLayout(False)
        Me.panelAll.PerformLayout()
        Me.tabClient.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.panelMain.ResumeLayout(False)
        Me.panelMain.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabListings.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridListings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabBuyerInfo.ResumeLayout(False)
        Me.panelBuyer.ResumeLayout(False)
        Me.panelBuyer.PerformLayout()
        CType(Me.picNotesIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHomePurchased.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabFees.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabCommissionPurchase.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.gridCommissionPurchase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabNotes.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.gridNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabHistory.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gridMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
