Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
		Me.tabSettings = New Janus.Windows.UI.Tab.UITab()
		Me.UiTabPage1 = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox9 = New System.Windows.Forms.GroupBox()
		Me.txtCellular = New System.Windows.Forms.TextBox()
		Me.txtFax = New System.Windows.Forms.TextBox()
		Me.txtTelephone = New System.Windows.Forms.TextBox()
		Me.txtPostCode = New System.Windows.Forms.TextBox()
		Me.txtEmail = New System.Windows.Forms.TextBox()
		Me.Label21 = New System.Windows.Forms.Label()
		Me.cboCountryUser = New Janus.Windows.EditControls.UIComboBox()
		Me.cboProvStateUser = New Janus.Windows.EditControls.UIComboBox()
		Me.Label22 = New System.Windows.Forms.Label()
		Me.Label18 = New System.Windows.Forms.Label()
		Me.Label19 = New System.Windows.Forms.Label()
		Me.Label17 = New System.Windows.Forms.Label()
		Me.txtCity = New System.Windows.Forms.TextBox()
		Me.Label16 = New System.Windows.Forms.Label()
		Me.Label14 = New System.Windows.Forms.Label()
		Me.Label13 = New System.Windows.Forms.Label()
		Me.Label12 = New System.Windows.Forms.Label()
		Me.txtAddress = New System.Windows.Forms.TextBox()
		Me.Label11 = New System.Windows.Forms.Label()
		Me.txtName = New System.Windows.Forms.TextBox()
		Me.GroupBox6 = New System.Windows.Forms.GroupBox()
		Me.optSuppressWelcomeNo = New System.Windows.Forms.RadioButton()
		Me.optSuppressWelcomeYes = New System.Windows.Forms.RadioButton()
		Me.GroupBox5 = New System.Windows.Forms.GroupBox()
		Me.optSuppressSaveNo = New System.Windows.Forms.RadioButton()
		Me.optSuppressSaveYes = New System.Windows.Forms.RadioButton()
		Me.tabLocalSettings = New Janus.Windows.UI.Tab.UITabPage()
		Me.grpImages = New System.Windows.Forms.GroupBox()
		Me.Label43 = New System.Windows.Forms.Label()
		Me.Label42 = New System.Windows.Forms.Label()
		Me.imgAgentPhoto = New ImageGallery()
		Me.btnZoomAgentPhoto = New System.Windows.Forms.Button()
		Me.btnDeleteAgentPhoto = New System.Windows.Forms.Button()
		Me.btnAddAgentPhoto = New System.Windows.Forms.Button()
		Me.imgCompanyLogo = New ImageGallery()
		Me.btnZoomLogo = New System.Windows.Forms.Button()
		Me.btnDeleteLogo = New System.Windows.Forms.Button()
		Me.btnAddLogo = New System.Windows.Forms.Button()
		Me.GroupBox8 = New System.Windows.Forms.GroupBox()
		Me.Label23 = New System.Windows.Forms.Label()
		Me.txtDefaultCity = New System.Windows.Forms.TextBox()
		Me.cboCountry = New Janus.Windows.EditControls.UIComboBox()
		Me.cboProvState = New Janus.Windows.EditControls.UIComboBox()
		Me.Label20 = New System.Windows.Forms.Label()
		Me.Label10 = New System.Windows.Forms.Label()
		Me.GroupBox4 = New System.Windows.Forms.GroupBox()
		Me.txtCustomTelMask = New System.Windows.Forms.MaskedTextBox()
		Me.optTelephoneStyleOther = New System.Windows.Forms.RadioButton()
		Me.optTelephoneStyleNorthAm = New System.Windows.Forms.RadioButton()
		Me.GroupBox3 = New System.Windows.Forms.GroupBox()
		Me.txtCustomPostCodeMask = New System.Windows.Forms.MaskedTextBox()
		Me.optPostCodeOther = New System.Windows.Forms.RadioButton()
		Me.optPostCodeCanada = New System.Windows.Forms.RadioButton()
		Me.optPostCodeUSA = New System.Windows.Forms.RadioButton()
		Me.tabProjectSchedule = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox10 = New System.Windows.Forms.GroupBox()
		Me.optMonth = New System.Windows.Forms.RadioButton()
		Me.optWeek = New System.Windows.Forms.RadioButton()
		Me.optWorkWeek = New System.Windows.Forms.RadioButton()
		Me.optDay = New System.Windows.Forms.RadioButton()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.dtmEndTime = New System.Windows.Forms.DateTimePicker()
		Me.dtmStartTime = New System.Windows.Forms.DateTimePicker()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.tabEmailTemplates = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox11 = New System.Windows.Forms.GroupBox()
		Me.txtSMTPPort = New System.Windows.Forms.TextBox()
		Me.Label26 = New System.Windows.Forms.Label()
		Me.txtSMTPOutServer = New System.Windows.Forms.TextBox()
		Me.Label28 = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.txtSubject = New System.Windows.Forms.TextBox()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.txtSendName = New System.Windows.Forms.TextBox()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.txtSendAddress = New System.Windows.Forms.TextBox()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.grpSendMethod = New System.Windows.Forms.GroupBox()
		Me.optOutlook = New System.Windows.Forms.RadioButton()
		Me.optSMTP = New System.Windows.Forms.RadioButton()
		Me.tabCommission = New Janus.Windows.UI.Tab.UITabPage()
		Me.chkIncludeStandardFees = New System.Windows.Forms.CheckBox()
		Me.lblProvStatePercent = New System.Windows.Forms.Label()
		Me.lblCommissionIncludesProvStateTax = New System.Windows.Forms.Label()
		Me.txtCommissionProvStateTaxRate = New System.Windows.Forms.TextBox()
		Me.chkCommissionIncludesProvStateTax = New System.Windows.Forms.CheckBox()
		Me.lblGSTPercent = New System.Windows.Forms.Label()
		Me.lblCommissionIncludesGST = New System.Windows.Forms.Label()
		Me.txtCommissionGSTRate = New System.Windows.Forms.TextBox()
		Me.chkCommissionIncludeGST = New System.Windows.Forms.CheckBox()
		Me.lblPercent = New System.Windows.Forms.Label()
		Me.lblCommissionTaxRate = New System.Windows.Forms.Label()
		Me.txtCommissionTaxRate = New System.Windows.Forms.TextBox()
		Me.chkIncludeExpenses = New System.Windows.Forms.CheckBox()
		Me.chkCommissionIsTaxable = New System.Windows.Forms.CheckBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.CommissionRatesCtl = New DorvaTor.CommissionRates()
		Me.tabClientsAndProperties = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox7 = New System.Windows.Forms.GroupBox()
		Me.Label9 = New System.Windows.Forms.Label()
		Me.Label8 = New System.Windows.Forms.Label()
		Me.Label27 = New System.Windows.Forms.Label()
		Me.cboPayFreq = New System.Windows.Forms.ComboBox()
		Me.cboType = New System.Windows.Forms.ComboBox()
		Me.Label15 = New System.Windows.Forms.Label()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Label32 = New System.Windows.Forms.Label()
		Me.cboHeatType = New System.Windows.Forms.ComboBox()
		Me.cboGeneralCondition = New System.Windows.Forms.ComboBox()
		Me.cboLegalRelationship = New System.Windows.Forms.ComboBox()
		Me.Label24 = New System.Windows.Forms.Label()
		Me.cboParking = New System.Windows.Forms.ComboBox()
		Me.cboACType = New System.Windows.Forms.ComboBox()
		Me.Label30 = New System.Windows.Forms.Label()
		Me.cboBasementType = New System.Windows.Forms.ComboBox()
		Me.Label25 = New System.Windows.Forms.Label()
		Me.Label40 = New System.Windows.Forms.Label()
		Me.cboPropertyType = New System.Windows.Forms.ComboBox()
		Me.cboHomeStyle = New System.Windows.Forms.ComboBox()
		Me.Label29 = New System.Windows.Forms.Label()
		Me.tabCustomFields = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox12 = New System.Windows.Forms.GroupBox()
		Me.Label39 = New System.Windows.Forms.Label()
		Me.txtDate3 = New System.Windows.Forms.TextBox()
		Me.Label38 = New System.Windows.Forms.Label()
		Me.txtDate2 = New System.Windows.Forms.TextBox()
		Me.Label37 = New System.Windows.Forms.Label()
		Me.txtDate1 = New System.Windows.Forms.TextBox()
		Me.Label36 = New System.Windows.Forms.Label()
		Me.txtText5 = New System.Windows.Forms.TextBox()
		Me.Label35 = New System.Windows.Forms.Label()
		Me.txtText4 = New System.Windows.Forms.TextBox()
		Me.Label34 = New System.Windows.Forms.Label()
		Me.txtText3 = New System.Windows.Forms.TextBox()
		Me.Label33 = New System.Windows.Forms.Label()
		Me.txtText2 = New System.Windows.Forms.TextBox()
		Me.Label31 = New System.Windows.Forms.Label()
		Me.txtText1 = New System.Windows.Forms.TextBox()
		Me.UiTabPage2 = New Janus.Windows.UI.Tab.UITabPage()
		Me.GroupBox13 = New System.Windows.Forms.GroupBox()
		Me.btnNewNetworkDBFile = New System.Windows.Forms.Button()
		Me.btnSelectExistingNetworkDBFile = New System.Windows.Forms.Button()
		Me.lblNetworkDBPath = New System.Windows.Forms.Label()
		Me.Label44 = New System.Windows.Forms.Label()
		Me.optUseNetworkDatabase = New System.Windows.Forms.RadioButton()
		Me.optUseLocalDatabase = New System.Windows.Forms.RadioButton()
		Me.Label41 = New System.Windows.Forms.Label()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.OK_Button = New System.Windows.Forms.Button()
		Me.Cancel_Button = New System.Windows.Forms.Button()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.openImageFile = New System.Windows.Forms.OpenFileDialog()
		Me.dlgOpenNetworkedDBFile = New System.Windows.Forms.OpenFileDialog()
		CType(Me.tabSettings, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.tabSettings.SuspendLayout()
		Me.UiTabPage1.SuspendLayout()
		Me.GroupBox9.SuspendLayout()
		Me.GroupBox6.SuspendLayout()
		Me.GroupBox5.SuspendLayout()
		Me.tabLocalSettings.SuspendLayout()
		Me.grpImages.SuspendLayout()
		Me.GroupBox8.SuspendLayout()
		Me.GroupBox4.SuspendLayout()
		Me.GroupBox3.SuspendLayout()
		Me.tabProjectSchedule.SuspendLayout()
		Me.GroupBox10.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.tabEmailTemplates.SuspendLayout()
		Me.GroupBox11.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.grpSendMethod.SuspendLayout()
		Me.tabCommission.SuspendLayout()
		Me.tabClientsAndProperties.SuspendLayout()
		Me.GroupBox7.SuspendLayout()
		Me.tabCustomFields.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.UiTabPage2.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'tabSettings
		'
		Me.tabSettings.Controls.Add(Me.UiTabPage1)
		Me.tabSettings.Controls.Add(Me.tabLocalSettings)
		Me.tabSettings.Controls.Add(Me.tabProjectSchedule)
		Me.tabSettings.Controls.Add(Me.tabEmailTemplates)
		Me.tabSettings.Controls.Add(Me.tabCommission)
		Me.tabSettings.Controls.Add(Me.tabClientsAndProperties)
		Me.tabSettings.Controls.Add(Me.tabCustomFields)
		Me.tabSettings.Controls.Add(Me.UiTabPage2)
		Me.tabSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tabSettings.Location = New System.Drawing.Point(12, 12)
		Me.tabSettings.Name = "tabSettings"
		Me.tabSettings.Size = New System.Drawing.Size(801, 367)
		Me.tabSettings.TabIndex = 0
		Me.tabSettings.TabPages.AddRange(New Janus.Windows.UI.Tab.UITabPage() {Me.UiTabPage1, Me.tabLocalSettings, Me.tabProjectSchedule, Me.tabEmailTemplates, Me.tabCommission, Me.tabClientsAndProperties, Me.tabCustomFields, Me.UiTabPage2})
		'
		'UiTabPage1
		'
		Me.UiTabPage1.Controls.Add(Me.GroupBox9)
		Me.UiTabPage1.Controls.Add(Me.GroupBox6)
		Me.UiTabPage1.Controls.Add(Me.GroupBox5)
		Me.UiTabPage1.Image = CType(resources.GetObject("UiTabPage1.Image"), System.Drawing.Image)
		Me.UiTabPage1.Location = New System.Drawing.Point(1, 23)
		Me.UiTabPage1.Name = "UiTabPage1"
		Me.UiTabPage1.Size = New System.Drawing.Size(797, 341)
		Me.UiTabPage1.TabIndex = 0
		Me.UiTabPage1.Text = "General"
		'
		'GroupBox9
		'
		Me.GroupBox9.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox9.Controls.Add(Me.txtCellular)
		Me.GroupBox9.Controls.Add(Me.txtFax)
		Me.GroupBox9.Controls.Add(Me.txtTelephone)
		Me.GroupBox9.Controls.Add(Me.txtPostCode)
		Me.GroupBox9.Controls.Add(Me.txtEmail)
		Me.GroupBox9.Controls.Add(Me.Label21)
		Me.GroupBox9.Controls.Add(Me.cboCountryUser)
		Me.GroupBox9.Controls.Add(Me.cboProvStateUser)
		Me.GroupBox9.Controls.Add(Me.Label22)
		Me.GroupBox9.Controls.Add(Me.Label18)
		Me.GroupBox9.Controls.Add(Me.Label19)
		Me.GroupBox9.Controls.Add(Me.Label17)
		Me.GroupBox9.Controls.Add(Me.txtCity)
		Me.GroupBox9.Controls.Add(Me.Label16)
		Me.GroupBox9.Controls.Add(Me.Label14)
		Me.GroupBox9.Controls.Add(Me.Label13)
		Me.GroupBox9.Controls.Add(Me.Label12)
		Me.GroupBox9.Controls.Add(Me.txtAddress)
		Me.GroupBox9.Controls.Add(Me.Label11)
		Me.GroupBox9.Controls.Add(Me.txtName)
		Me.GroupBox9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox9.Location = New System.Drawing.Point(13, 12)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.Size = New System.Drawing.Size(770, 182)
		Me.GroupBox9.TabIndex = 0
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "Brokerage Contact Information"
		'
		'txtCellular
		'
		Me.txtCellular.BackColor = System.Drawing.Color.White
		Me.txtCellular.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCellular.Location = New System.Drawing.Point(530, 149)
		Me.txtCellular.MaxLength = 50
		Me.txtCellular.Name = "txtCellular"
		Me.txtCellular.Size = New System.Drawing.Size(132, 21)
		Me.txtCellular.TabIndex = 18
		Me.txtCellular.Tag = "Cellular"
		Me.ToolTip1.SetToolTip(Me.txtCellular, "Cellular number if applicable")
		'
		'txtFax
		'
		Me.txtFax.BackColor = System.Drawing.Color.White
		Me.txtFax.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFax.Location = New System.Drawing.Point(278, 149)
		Me.txtFax.MaxLength = 50
		Me.txtFax.Name = "txtFax"
		Me.txtFax.Size = New System.Drawing.Size(132, 21)
		Me.txtFax.TabIndex = 16
		Me.txtFax.Tag = "Fax"
		Me.ToolTip1.SetToolTip(Me.txtFax, "Fax # for the brokerage")
		'
		'txtTelephone
		'
		Me.txtTelephone.BackColor = System.Drawing.Color.White
		Me.txtTelephone.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTelephone.Location = New System.Drawing.Point(74, 149)
		Me.txtTelephone.MaxLength = 50
		Me.txtTelephone.Name = "txtTelephone"
		Me.txtTelephone.Size = New System.Drawing.Size(132, 21)
		Me.txtTelephone.TabIndex = 15
		Me.txtTelephone.Tag = "Telephone"
		Me.ToolTip1.SetToolTip(Me.txtTelephone, "Contact telephone # for the brokerage")
		'
		'txtPostCode
		'
		Me.txtPostCode.BackColor = System.Drawing.Color.White
		Me.txtPostCode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPostCode.Location = New System.Drawing.Point(474, 116)
		Me.txtPostCode.MaxLength = 50
		Me.txtPostCode.Name = "txtPostCode"
		Me.txtPostCode.Size = New System.Drawing.Size(188, 21)
		Me.txtPostCode.TabIndex = 13
		Me.txtPostCode.Tag = "Post Code"
		Me.ToolTip1.SetToolTip(Me.txtPostCode, "Post/zip code")
		'
		'txtEmail
		'
		Me.txtEmail.BackColor = System.Drawing.Color.White
		Me.txtEmail.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtEmail.Location = New System.Drawing.Point(385, 20)
		Me.txtEmail.MaxLength = 255
		Me.txtEmail.Name = "txtEmail"
		Me.txtEmail.Size = New System.Drawing.Size(277, 21)
		Me.txtEmail.TabIndex = 3
		Me.txtEmail.Tag = "Email"
		Me.ToolTip1.SetToolTip(Me.txtEmail, "A contact email address for the brokerage")
		'
		'Label21
		'
		Me.Label21.AutoSize = True
		Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.Location = New System.Drawing.Point(350, 24)
		Me.Label21.Name = "Label21"
		Me.Label21.Size = New System.Drawing.Size(31, 13)
		Me.Label21.TabIndex = 2
		Me.Label21.Text = "Email"
		'
		'cboCountryUser
		'
		Me.cboCountryUser.BackColor = System.Drawing.Color.White
		Me.cboCountryUser.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
		Me.cboCountryUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCountryUser.ForeColor = System.Drawing.Color.Black
		Me.cboCountryUser.Location = New System.Drawing.Point(74, 116)
		Me.cboCountryUser.Name = "cboCountryUser"
		Me.cboCountryUser.Size = New System.Drawing.Size(282, 21)
		Me.cboCountryUser.TabIndex = 11
		Me.cboCountryUser.Tag = "Country"
		Me.ToolTip1.SetToolTip(Me.cboCountryUser, "Country where the brokerage is located")
		'
		'cboProvStateUser
		'
		Me.cboProvStateUser.BackColor = System.Drawing.Color.White
		Me.cboProvStateUser.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
		Me.cboProvStateUser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboProvStateUser.ForeColor = System.Drawing.Color.Black
		Me.cboProvStateUser.Location = New System.Drawing.Point(474, 84)
		Me.cboProvStateUser.Name = "cboProvStateUser"
		Me.cboProvStateUser.Size = New System.Drawing.Size(188, 21)
		Me.cboProvStateUser.TabIndex = 9
		Me.cboProvStateUser.Tag = "Province/State"
		Me.ToolTip1.SetToolTip(Me.cboProvStateUser, "Province/State where the brokerage is located")
		'
		'Label22
		'
		Me.Label22.AutoSize = True
		Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.Location = New System.Drawing.Point(412, 120)
		Me.Label22.Name = "Label22"
		Me.Label22.Size = New System.Drawing.Size(56, 13)
		Me.Label22.TabIndex = 12
		Me.Label22.Text = "Post Code"
		'
		'Label18
		'
		Me.Label18.AutoSize = True
		Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.Location = New System.Drawing.Point(14, 120)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(46, 13)
		Me.Label18.TabIndex = 10
		Me.Label18.Text = "Country"
		'
		'Label19
		'
		Me.Label19.AutoSize = True
		Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.Location = New System.Drawing.Point(393, 88)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(78, 13)
		Me.Label19.TabIndex = 8
		Me.Label19.Text = "Province/State"
		'
		'Label17
		'
		Me.Label17.AutoSize = True
		Me.Label17.BackColor = System.Drawing.Color.Transparent
		Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.Location = New System.Drawing.Point(14, 88)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(26, 13)
		Me.Label17.TabIndex = 6
		Me.Label17.Text = "City"
		'
		'txtCity
		'
		Me.txtCity.BackColor = System.Drawing.Color.White
		Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCity.Location = New System.Drawing.Point(74, 84)
		Me.txtCity.MaxLength = 50
		Me.txtCity.Name = "txtCity"
		Me.txtCity.Size = New System.Drawing.Size(282, 21)
		Me.txtCity.TabIndex = 7
		Me.txtCity.Tag = "City"
		Me.ToolTip1.SetToolTip(Me.txtCity, "City where the brokerage is located")
		'
		'Label16
		'
		Me.Label16.AutoSize = True
		Me.Label16.BackColor = System.Drawing.Color.Transparent
		Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.Location = New System.Drawing.Point(486, 152)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(42, 13)
		Me.Label16.TabIndex = 17
		Me.Label16.Text = "Cellular"
		'
		'Label14
		'
		Me.Label14.AutoSize = True
		Me.Label14.BackColor = System.Drawing.Color.Transparent
		Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.Location = New System.Drawing.Point(252, 152)
		Me.Label14.Name = "Label14"
		Me.Label14.Size = New System.Drawing.Size(25, 13)
		Me.Label14.TabIndex = 5
		Me.Label14.Text = "Fax"
		'
		'Label13
		'
		Me.Label13.AutoSize = True
		Me.Label13.BackColor = System.Drawing.Color.Transparent
		Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.Location = New System.Drawing.Point(14, 152)
		Me.Label13.Name = "Label13"
		Me.Label13.Size = New System.Drawing.Size(57, 13)
		Me.Label13.TabIndex = 14
		Me.Label13.Text = "Telephone"
		'
		'Label12
		'
		Me.Label12.AutoSize = True
		Me.Label12.BackColor = System.Drawing.Color.Transparent
		Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.Location = New System.Drawing.Point(14, 56)
		Me.Label12.Name = "Label12"
		Me.Label12.Size = New System.Drawing.Size(46, 13)
		Me.Label12.TabIndex = 4
		Me.Label12.Text = "Address"
		'
		'txtAddress
		'
		Me.txtAddress.BackColor = System.Drawing.Color.White
		Me.txtAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddress.Location = New System.Drawing.Point(75, 52)
		Me.txtAddress.MaxLength = 50
		Me.txtAddress.Name = "txtAddress"
		Me.txtAddress.Size = New System.Drawing.Size(587, 21)
		Me.txtAddress.TabIndex = 5
		Me.txtAddress.Tag = "Address"
		Me.ToolTip1.SetToolTip(Me.txtAddress, "The address of the brokerage company")
		'
		'Label11
		'
		Me.Label11.AutoSize = True
		Me.Label11.BackColor = System.Drawing.Color.Transparent
		Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.Location = New System.Drawing.Point(14, 24)
		Me.Label11.Name = "Label11"
		Me.Label11.Size = New System.Drawing.Size(34, 13)
		Me.Label11.TabIndex = 0
		Me.Label11.Text = "Name"
		'
		'txtName
		'
		Me.txtName.BackColor = System.Drawing.Color.White
		Me.txtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.Location = New System.Drawing.Point(74, 20)
		Me.txtName.MaxLength = 50
		Me.txtName.Name = "txtName"
		Me.txtName.Size = New System.Drawing.Size(270, 21)
		Me.txtName.TabIndex = 1
		Me.txtName.Tag = "Brokerage Name"
		Me.ToolTip1.SetToolTip(Me.txtName, "The name of your brokerage company")
		'
		'GroupBox6
		'
		Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox6.Controls.Add(Me.optSuppressWelcomeNo)
		Me.GroupBox6.Controls.Add(Me.optSuppressWelcomeYes)
		Me.GroupBox6.Enabled = False
		Me.GroupBox6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.Location = New System.Drawing.Point(234, 200)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.Size = New System.Drawing.Size(549, 129)
		Me.GroupBox6.TabIndex = 1
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "Dashboard"
		'
		'optSuppressWelcomeNo
		'
		Me.optSuppressWelcomeNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuppressWelcomeNo.ForeColor = System.Drawing.Color.Black
		Me.optSuppressWelcomeNo.Location = New System.Drawing.Point(17, 74)
		Me.optSuppressWelcomeNo.Name = "optSuppressWelcomeNo"
		Me.optSuppressWelcomeNo.Size = New System.Drawing.Size(172, 44)
		Me.optSuppressWelcomeNo.TabIndex = 1
		Me.optSuppressWelcomeNo.TabStop = True
		Me.optSuppressWelcomeNo.Text = "Display the Dashboard tab - I want to stay up to date with a summary of all my da" & _
			"ta."
		Me.ToolTip1.SetToolTip(Me.optSuppressWelcomeNo, "Turn on Dashboard tab")
		Me.optSuppressWelcomeNo.UseVisualStyleBackColor = True
		'
		'optSuppressWelcomeYes
		'
		Me.optSuppressWelcomeYes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuppressWelcomeYes.ForeColor = System.Drawing.Color.Black
		Me.optSuppressWelcomeYes.Location = New System.Drawing.Point(17, 16)
		Me.optSuppressWelcomeYes.Name = "optSuppressWelcomeYes"
		Me.optSuppressWelcomeYes.Size = New System.Drawing.Size(172, 51)
		Me.optSuppressWelcomeYes.TabIndex = 0
		Me.optSuppressWelcomeYes.TabStop = True
		Me.optSuppressWelcomeYes.Text = "Do NOT display the Dashboard tab when the program starts"
		Me.ToolTip1.SetToolTip(Me.optSuppressWelcomeYes, "Turn off Dashboard tab")
		Me.optSuppressWelcomeYes.UseVisualStyleBackColor = True
		'
		'GroupBox5
		'
		Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox5.Controls.Add(Me.optSuppressSaveNo)
		Me.GroupBox5.Controls.Add(Me.optSuppressSaveYes)
		Me.GroupBox5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.Location = New System.Drawing.Point(13, 200)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(206, 129)
		Me.GroupBox5.TabIndex = 0
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Save Warnings"
		'
		'optSuppressSaveNo
		'
		Me.optSuppressSaveNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuppressSaveNo.ForeColor = System.Drawing.Color.Black
		Me.optSuppressSaveNo.Location = New System.Drawing.Point(17, 75)
		Me.optSuppressSaveNo.Name = "optSuppressSaveNo"
		Me.optSuppressSaveNo.Size = New System.Drawing.Size(172, 44)
		Me.optSuppressSaveNo.TabIndex = 1
		Me.optSuppressSaveNo.TabStop = True
		Me.optSuppressSaveNo.Text = "I want to be warned when closing unsaved screens."
		Me.ToolTip1.SetToolTip(Me.optSuppressSaveNo, "Turn on unsaved data warnings")
		Me.optSuppressSaveNo.UseVisualStyleBackColor = True
		'
		'optSuppressSaveYes
		'
		Me.optSuppressSaveYes.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuppressSaveYes.ForeColor = System.Drawing.Color.Black
		Me.optSuppressSaveYes.Location = New System.Drawing.Point(17, 18)
		Me.optSuppressSaveYes.Name = "optSuppressSaveYes"
		Me.optSuppressSaveYes.Size = New System.Drawing.Size(172, 51)
		Me.optSuppressSaveYes.TabIndex = 0
		Me.optSuppressSaveYes.TabStop = True
		Me.optSuppressSaveYes.Text = "Don't warn me about unsaved data when I close a screen."
		Me.ToolTip1.SetToolTip(Me.optSuppressSaveYes, "Turn off unsaved data warnings")
		Me.optSuppressSaveYes.UseVisualStyleBackColor = True
		'
		'tabLocalSettings
		'
		Me.tabLocalSettings.Controls.Add(Me.grpImages)
		Me.tabLocalSettings.Controls.Add(Me.GroupBox8)
		Me.tabLocalSettings.Controls.Add(Me.GroupBox4)
		Me.tabLocalSettings.Controls.Add(Me.GroupBox3)
		Me.tabLocalSettings.Image = CType(resources.GetObject("tabLocalSettings.Image"), System.Drawing.Image)
		Me.tabLocalSettings.Location = New System.Drawing.Point(1, 23)
		Me.tabLocalSettings.Name = "tabLocalSettings"
		Me.tabLocalSettings.Size = New System.Drawing.Size(797, 341)
		Me.tabLocalSettings.TabIndex = 0
		Me.tabLocalSettings.Text = "Preferences"
		'
		'grpImages
		'
		Me.grpImages.BackColor = System.Drawing.Color.Transparent
		Me.grpImages.Controls.Add(Me.Label43)
		Me.grpImages.Controls.Add(Me.Label42)
		Me.grpImages.Controls.Add(Me.imgAgentPhoto)
		Me.grpImages.Controls.Add(Me.btnZoomAgentPhoto)
		Me.grpImages.Controls.Add(Me.btnDeleteAgentPhoto)
		Me.grpImages.Controls.Add(Me.btnAddAgentPhoto)
		Me.grpImages.Controls.Add(Me.imgCompanyLogo)
		Me.grpImages.Controls.Add(Me.btnZoomLogo)
		Me.grpImages.Controls.Add(Me.btnDeleteLogo)
		Me.grpImages.Controls.Add(Me.btnAddLogo)
		Me.grpImages.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpImages.Location = New System.Drawing.Point(456, 12)
		Me.grpImages.Name = "grpImages"
		Me.grpImages.Size = New System.Drawing.Size(326, 314)
		Me.grpImages.TabIndex = 3
		Me.grpImages.TabStop = False
		Me.grpImages.Text = "Photos and Logos"
		'
		'Label43
		'
		Me.Label43.AutoSize = True
		Me.Label43.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label43.Location = New System.Drawing.Point(66, 182)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(78, 13)
		Me.Label43.TabIndex = 5
		Me.Label43.Text = "Company Logo"
		'
		'Label42
		'
		Me.Label42.AutoSize = True
		Me.Label42.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label42.Location = New System.Drawing.Point(199, 150)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(67, 13)
		Me.Label42.TabIndex = 4
		Me.Label42.Text = "Agent Photo"
		'
		'imgAgentPhoto
		'
		Me.imgAgentPhoto.ImageHeight = 64
		Me.imgAgentPhoto.Images = CType(resources.GetObject("imgAgentPhoto.Images"), System.Collections.ArrayList)
		Me.imgAgentPhoto.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.imgAgentPhoto.ImageWidth = 64
		Me.imgAgentPhoto.Location = New System.Drawing.Point(178, 20)
		Me.imgAgentPhoto.Name = "imgAgentPhoto"
		Me.imgAgentPhoto.Size = New System.Drawing.Size(105, 125)
		Me.imgAgentPhoto.TabIndex = 3
		'
		'btnZoomAgentPhoto
		'
		Me.btnZoomAgentPhoto.Image = CType(resources.GetObject("btnZoomAgentPhoto.Image"), System.Drawing.Image)
		Me.btnZoomAgentPhoto.Location = New System.Drawing.Point(93, 122)
		Me.btnZoomAgentPhoto.Name = "btnZoomAgentPhoto"
		Me.btnZoomAgentPhoto.Size = New System.Drawing.Size(35, 24)
		Me.btnZoomAgentPhoto.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.btnZoomAgentPhoto, "View Larger Image")
		Me.btnZoomAgentPhoto.UseVisualStyleBackColor = True
		'
		'btnDeleteAgentPhoto
		'
		Me.btnDeleteAgentPhoto.Image = CType(resources.GetObject("btnDeleteAgentPhoto.Image"), System.Drawing.Image)
		Me.btnDeleteAgentPhoto.Location = New System.Drawing.Point(52, 122)
		Me.btnDeleteAgentPhoto.Name = "btnDeleteAgentPhoto"
		Me.btnDeleteAgentPhoto.Size = New System.Drawing.Size(35, 24)
		Me.btnDeleteAgentPhoto.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.btnDeleteAgentPhoto, "Remove Agent Photo")
		Me.btnDeleteAgentPhoto.UseVisualStyleBackColor = True
		'
		'btnAddAgentPhoto
		'
		Me.btnAddAgentPhoto.Image = CType(resources.GetObject("btnAddAgentPhoto.Image"), System.Drawing.Image)
		Me.btnAddAgentPhoto.Location = New System.Drawing.Point(11, 122)
		Me.btnAddAgentPhoto.Name = "btnAddAgentPhoto"
		Me.btnAddAgentPhoto.Size = New System.Drawing.Size(35, 24)
		Me.btnAddAgentPhoto.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.btnAddAgentPhoto, "Add Agent Photo")
		Me.btnAddAgentPhoto.UseVisualStyleBackColor = True
		'
		'imgCompanyLogo
		'
		Me.imgCompanyLogo.ImageHeight = 64
		Me.imgCompanyLogo.Images = CType(resources.GetObject("imgCompanyLogo.Images"), System.Collections.ArrayList)
		Me.imgCompanyLogo.ImageSizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
		Me.imgCompanyLogo.ImageWidth = 64
		Me.imgCompanyLogo.Location = New System.Drawing.Point(71, 202)
		Me.imgCompanyLogo.Name = "imgCompanyLogo"
		Me.imgCompanyLogo.Size = New System.Drawing.Size(185, 70)
		Me.imgCompanyLogo.TabIndex = 9
		'
		'btnZoomLogo
		'
		Me.btnZoomLogo.Image = CType(resources.GetObject("btnZoomLogo.Image"), System.Drawing.Image)
		Me.btnZoomLogo.Location = New System.Drawing.Point(185, 281)
		Me.btnZoomLogo.Name = "btnZoomLogo"
		Me.btnZoomLogo.Size = New System.Drawing.Size(35, 24)
		Me.btnZoomLogo.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me.btnZoomLogo, "View Larger Image")
		Me.btnZoomLogo.UseVisualStyleBackColor = True
		'
		'btnDeleteLogo
		'
		Me.btnDeleteLogo.Image = CType(resources.GetObject("btnDeleteLogo.Image"), System.Drawing.Image)
		Me.btnDeleteLogo.Location = New System.Drawing.Point(144, 281)
		Me.btnDeleteLogo.Name = "btnDeleteLogo"
		Me.btnDeleteLogo.Size = New System.Drawing.Size(35, 24)
		Me.btnDeleteLogo.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me.btnDeleteLogo, "Remove Company Logo")
		Me.btnDeleteLogo.UseVisualStyleBackColor = True
		'
		'btnAddLogo
		'
		Me.btnAddLogo.Image = CType(resources.GetObject("btnAddLogo.Image"), System.Drawing.Image)
		Me.btnAddLogo.Location = New System.Drawing.Point(103, 281)
		Me.btnAddLogo.Name = "btnAddLogo"
		Me.btnAddLogo.Size = New System.Drawing.Size(35, 24)
		Me.btnAddLogo.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me.btnAddLogo, "Add Company Logo")
		Me.btnAddLogo.UseVisualStyleBackColor = True
		'
		'GroupBox8
		'
		Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox8.Controls.Add(Me.Label23)
		Me.GroupBox8.Controls.Add(Me.txtDefaultCity)
		Me.GroupBox8.Controls.Add(Me.cboCountry)
		Me.GroupBox8.Controls.Add(Me.cboProvState)
		Me.GroupBox8.Controls.Add(Me.Label20)
		Me.GroupBox8.Controls.Add(Me.Label10)
		Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox8.Location = New System.Drawing.Point(14, 193)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.Size = New System.Drawing.Size(427, 133)
		Me.GroupBox8.TabIndex = 2
		Me.GroupBox8.TabStop = False
		Me.GroupBox8.Text = "Default Location"
		'
		'Label23
		'
		Me.Label23.AutoSize = True
		Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.Location = New System.Drawing.Point(17, 104)
		Me.Label23.Name = "Label23"
		Me.Label23.Size = New System.Drawing.Size(26, 13)
		Me.Label23.TabIndex = 4
		Me.Label23.Text = "City"
		'
		'txtDefaultCity
		'
		Me.txtDefaultCity.BackColor = System.Drawing.Color.White
		Me.txtDefaultCity.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDefaultCity.Location = New System.Drawing.Point(102, 100)
		Me.txtDefaultCity.MaxLength = 50
		Me.txtDefaultCity.Name = "txtDefaultCity"
		Me.txtDefaultCity.Size = New System.Drawing.Size(310, 21)
		Me.txtDefaultCity.TabIndex = 5
		Me.txtDefaultCity.Tag = "City"
		Me.ToolTip1.SetToolTip(Me.txtDefaultCity, "The address of the brokerage company")
		'
		'cboCountry
		'
		Me.cboCountry.BackColor = System.Drawing.Color.White
		Me.cboCountry.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
		Me.cboCountry.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCountry.ForeColor = System.Drawing.Color.Black
		Me.cboCountry.Location = New System.Drawing.Point(102, 24)
		Me.cboCountry.Name = "cboCountry"
		Me.cboCountry.Size = New System.Drawing.Size(310, 21)
		Me.cboCountry.TabIndex = 1
		Me.cboCountry.Tag = "Province/State"
		Me.ToolTip1.SetToolTip(Me.cboCountry, "Select the Country where you work most frequently")
		'
		'cboProvState
		'
		Me.cboProvState.BackColor = System.Drawing.Color.White
		Me.cboProvState.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
		Me.cboProvState.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboProvState.ForeColor = System.Drawing.Color.Black
		Me.cboProvState.Location = New System.Drawing.Point(102, 62)
		Me.cboProvState.Name = "cboProvState"
		Me.cboProvState.Size = New System.Drawing.Size(310, 21)
		Me.cboProvState.TabIndex = 3
		Me.cboProvState.Tag = "Province/State"
		Me.ToolTip1.SetToolTip(Me.cboProvState, "Select the Province/State where you work most frequently")
		'
		'Label20
		'
		Me.Label20.AutoSize = True
		Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.Location = New System.Drawing.Point(17, 28)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(46, 13)
		Me.Label20.TabIndex = 0
		Me.Label20.Text = "Country"
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.Location = New System.Drawing.Point(17, 66)
		Me.Label10.Name = "Label10"
		Me.Label10.Size = New System.Drawing.Size(78, 13)
		Me.Label10.TabIndex = 2
		Me.Label10.Text = "Province/State"
		'
		'GroupBox4
		'
		Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox4.Controls.Add(Me.txtCustomTelMask)
		Me.GroupBox4.Controls.Add(Me.optTelephoneStyleOther)
		Me.GroupBox4.Controls.Add(Me.optTelephoneStyleNorthAm)
		Me.GroupBox4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox4.Location = New System.Drawing.Point(234, 12)
		Me.GroupBox4.Name = "GroupBox4"
		Me.GroupBox4.Size = New System.Drawing.Size(206, 169)
		Me.GroupBox4.TabIndex = 1
		Me.GroupBox4.TabStop = False
		Me.GroupBox4.Text = "Default Telephone Number Style"
		'
		'txtCustomTelMask
		'
		Me.txtCustomTelMask.BackColor = System.Drawing.Color.White
		Me.txtCustomTelMask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCustomTelMask.Location = New System.Drawing.Point(19, 122)
		Me.txtCustomTelMask.Name = "txtCustomTelMask"
		Me.txtCustomTelMask.Size = New System.Drawing.Size(172, 21)
		Me.txtCustomTelMask.TabIndex = 2
		'
		'optTelephoneStyleOther
		'
		Me.optTelephoneStyleOther.AutoSize = True
		Me.optTelephoneStyleOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTelephoneStyleOther.ForeColor = System.Drawing.Color.Black
		Me.optTelephoneStyleOther.Location = New System.Drawing.Point(19, 99)
		Me.optTelephoneStyleOther.Name = "optTelephoneStyleOther"
		Me.optTelephoneStyleOther.Size = New System.Drawing.Size(53, 17)
		Me.optTelephoneStyleOther.TabIndex = 1
		Me.optTelephoneStyleOther.TabStop = True
		Me.optTelephoneStyleOther.Text = "Other"
		Me.ToolTip1.SetToolTip(Me.optTelephoneStyleOther, "Select and type a custom telephone numbering scheme")
		Me.optTelephoneStyleOther.UseVisualStyleBackColor = True
		'
		'optTelephoneStyleNorthAm
		'
		Me.optTelephoneStyleNorthAm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTelephoneStyleNorthAm.ForeColor = System.Drawing.Color.Black
		Me.optTelephoneStyleNorthAm.Location = New System.Drawing.Point(19, 34)
		Me.optTelephoneStyleNorthAm.Name = "optTelephoneStyleNorthAm"
		Me.optTelephoneStyleNorthAm.Size = New System.Drawing.Size(163, 31)
		Me.optTelephoneStyleNorthAm.TabIndex = 0
		Me.optTelephoneStyleNorthAm.TabStop = True
		Me.optTelephoneStyleNorthAm.Text = "North America" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(eg., (###) ###-####)"
		Me.ToolTip1.SetToolTip(Me.optTelephoneStyleNorthAm, "Sets the default telephone style to the North American numbering system")
		Me.optTelephoneStyleNorthAm.UseVisualStyleBackColor = True
		'
		'GroupBox3
		'
		Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox3.Controls.Add(Me.txtCustomPostCodeMask)
		Me.GroupBox3.Controls.Add(Me.optPostCodeOther)
		Me.GroupBox3.Controls.Add(Me.optPostCodeCanada)
		Me.GroupBox3.Controls.Add(Me.optPostCodeUSA)
		Me.GroupBox3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.Location = New System.Drawing.Point(13, 12)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.Size = New System.Drawing.Size(206, 169)
		Me.GroupBox3.TabIndex = 0
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Default Postal Code Style"
		'
		'txtCustomPostCodeMask
		'
		Me.txtCustomPostCodeMask.BackColor = System.Drawing.Color.White
		Me.txtCustomPostCodeMask.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCustomPostCodeMask.Location = New System.Drawing.Point(19, 133)
		Me.txtCustomPostCodeMask.Name = "txtCustomPostCodeMask"
		Me.txtCustomPostCodeMask.Size = New System.Drawing.Size(172, 21)
		Me.txtCustomPostCodeMask.TabIndex = 3
		'
		'optPostCodeOther
		'
		Me.optPostCodeOther.AutoSize = True
		Me.optPostCodeOther.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPostCodeOther.ForeColor = System.Drawing.Color.Black
		Me.optPostCodeOther.Location = New System.Drawing.Point(19, 110)
		Me.optPostCodeOther.Name = "optPostCodeOther"
		Me.optPostCodeOther.Size = New System.Drawing.Size(53, 17)
		Me.optPostCodeOther.TabIndex = 2
		Me.optPostCodeOther.TabStop = True
		Me.optPostCodeOther.Text = "Other"
		Me.ToolTip1.SetToolTip(Me.optPostCodeOther, "Select and type a custom post code scheme")
		Me.optPostCodeOther.UseVisualStyleBackColor = True
		'
		'optPostCodeCanada
		'
		Me.optPostCodeCanada.AutoSize = True
		Me.optPostCodeCanada.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPostCodeCanada.ForeColor = System.Drawing.Color.Black
		Me.optPostCodeCanada.Location = New System.Drawing.Point(19, 73)
		Me.optPostCodeCanada.Name = "optPostCodeCanada"
		Me.optPostCodeCanada.Size = New System.Drawing.Size(134, 17)
		Me.optPostCodeCanada.TabIndex = 1
		Me.optPostCodeCanada.TabStop = True
		Me.optPostCodeCanada.Text = "Canada (eg., L5B 2B4)"
		Me.ToolTip1.SetToolTip(Me.optPostCodeCanada, "Sets the default postal code style to the Canada system")
		Me.optPostCodeCanada.UseVisualStyleBackColor = True
		'
		'optPostCodeUSA
		'
		Me.optPostCodeUSA.AutoSize = True
		Me.optPostCodeUSA.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPostCodeUSA.ForeColor = System.Drawing.Color.Black
		Me.optPostCodeUSA.Location = New System.Drawing.Point(19, 36)
		Me.optPostCodeUSA.Name = "optPostCodeUSA"
		Me.optPostCodeUSA.Size = New System.Drawing.Size(154, 17)
		Me.optPostCodeUSA.TabIndex = 0
		Me.optPostCodeUSA.TabStop = True
		Me.optPostCodeUSA.Text = "United States (eg., 90045)"
		Me.ToolTip1.SetToolTip(Me.optPostCodeUSA, "Sets the default postal code style to the US system")
		Me.optPostCodeUSA.UseVisualStyleBackColor = True
		'
		'tabProjectSchedule
		'
		Me.tabProjectSchedule.Controls.Add(Me.GroupBox10)
		Me.tabProjectSchedule.Controls.Add(Me.GroupBox1)
		Me.tabProjectSchedule.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tabProjectSchedule.Image = CType(resources.GetObject("tabProjectSchedule.Image"), System.Drawing.Image)
		Me.tabProjectSchedule.Location = New System.Drawing.Point(1, 23)
		Me.tabProjectSchedule.Name = "tabProjectSchedule"
		Me.tabProjectSchedule.Size = New System.Drawing.Size(797, 341)
		Me.tabProjectSchedule.TabIndex = 0
		Me.tabProjectSchedule.Text = "Calendar"
		'
		'GroupBox10
		'
		Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox10.Controls.Add(Me.optMonth)
		Me.GroupBox10.Controls.Add(Me.optWeek)
		Me.GroupBox10.Controls.Add(Me.optWorkWeek)
		Me.GroupBox10.Controls.Add(Me.optDay)
		Me.GroupBox10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox10.Location = New System.Drawing.Point(229, 12)
		Me.GroupBox10.Name = "GroupBox10"
		Me.GroupBox10.Size = New System.Drawing.Size(363, 91)
		Me.GroupBox10.TabIndex = 1
		Me.GroupBox10.TabStop = False
		Me.GroupBox10.Text = "Default View"
		'
		'optMonth
		'
		Me.optMonth.AutoSize = True
		Me.optMonth.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optMonth.Location = New System.Drawing.Point(289, 41)
		Me.optMonth.Name = "optMonth"
		Me.optMonth.Size = New System.Drawing.Size(55, 17)
		Me.optMonth.TabIndex = 3
		Me.optMonth.TabStop = True
		Me.optMonth.Text = "Month"
		Me.optMonth.UseVisualStyleBackColor = True
		'
		'optWeek
		'
		Me.optWeek.AutoSize = True
		Me.optWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optWeek.Location = New System.Drawing.Point(206, 41)
		Me.optWeek.Name = "optWeek"
		Me.optWeek.Size = New System.Drawing.Size(52, 17)
		Me.optWeek.TabIndex = 2
		Me.optWeek.TabStop = True
		Me.optWeek.Text = "Week"
		Me.optWeek.UseVisualStyleBackColor = True
		'
		'optWorkWeek
		'
		Me.optWorkWeek.AutoSize = True
		Me.optWorkWeek.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optWorkWeek.Location = New System.Drawing.Point(95, 41)
		Me.optWorkWeek.Name = "optWorkWeek"
		Me.optWorkWeek.Size = New System.Drawing.Size(80, 17)
		Me.optWorkWeek.TabIndex = 1
		Me.optWorkWeek.TabStop = True
		Me.optWorkWeek.Text = "Work Week"
		Me.optWorkWeek.UseVisualStyleBackColor = True
		'
		'optDay
		'
		Me.optDay.AutoSize = True
		Me.optDay.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDay.Location = New System.Drawing.Point(20, 41)
		Me.optDay.Name = "optDay"
		Me.optDay.Size = New System.Drawing.Size(44, 17)
		Me.optDay.TabIndex = 0
		Me.optDay.TabStop = True
		Me.optDay.Text = "Day"
		Me.optDay.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox1.Controls.Add(Me.dtmEndTime)
		Me.GroupBox1.Controls.Add(Me.dtmStartTime)
		Me.GroupBox1.Controls.Add(Me.Label1)
		Me.GroupBox1.Controls.Add(Me.Label2)
		Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(206, 91)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Work Day"
		'
		'dtmEndTime
		'
		Me.dtmEndTime.CustomFormat = "h:mm tt"
		Me.dtmEndTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dtmEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtmEndTime.Location = New System.Drawing.Point(82, 54)
		Me.dtmEndTime.Name = "dtmEndTime"
		Me.dtmEndTime.ShowUpDown = True
		Me.dtmEndTime.Size = New System.Drawing.Size(104, 21)
		Me.dtmEndTime.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.dtmEndTime, "End of the work day")
		'
		'dtmStartTime
		'
		Me.dtmStartTime.CustomFormat = "h:mm tt"
		Me.dtmStartTime.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.dtmStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtmStartTime.Location = New System.Drawing.Point(82, 25)
		Me.dtmStartTime.Name = "dtmStartTime"
		Me.dtmStartTime.ShowUpDown = True
		Me.dtmStartTime.Size = New System.Drawing.Size(104, 21)
		Me.dtmStartTime.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.dtmStartTime, "Start of the work day")
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.BackColor = System.Drawing.Color.Transparent
		Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.Location = New System.Drawing.Point(20, 29)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(56, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Start Time"
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.BackColor = System.Drawing.Color.Transparent
		Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.Location = New System.Drawing.Point(20, 58)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(50, 13)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "End Time"
		'
		'tabEmailTemplates
		'
		Me.tabEmailTemplates.Controls.Add(Me.GroupBox11)
		Me.tabEmailTemplates.Controls.Add(Me.GroupBox2)
		Me.tabEmailTemplates.Controls.Add(Me.grpSendMethod)
		Me.tabEmailTemplates.Image = CType(resources.GetObject("tabEmailTemplates.Image"), System.Drawing.Image)
		Me.tabEmailTemplates.Location = New System.Drawing.Point(1, 23)
		Me.tabEmailTemplates.Name = "tabEmailTemplates"
		Me.tabEmailTemplates.Size = New System.Drawing.Size(797, 341)
		Me.tabEmailTemplates.TabIndex = 1
		Me.tabEmailTemplates.Text = "Email"
		'
		'GroupBox11
		'
		Me.GroupBox11.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox11.Controls.Add(Me.txtSMTPPort)
		Me.GroupBox11.Controls.Add(Me.Label26)
		Me.GroupBox11.Controls.Add(Me.txtSMTPOutServer)
		Me.GroupBox11.Controls.Add(Me.Label28)
		Me.GroupBox11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox11.Location = New System.Drawing.Point(339, 12)
		Me.GroupBox11.Name = "GroupBox11"
		Me.GroupBox11.Size = New System.Drawing.Size(264, 156)
		Me.GroupBox11.TabIndex = 1
		Me.GroupBox11.TabStop = False
		Me.GroupBox11.Text = "Outgoing Mail Server"
		'
		'txtSMTPPort
		'
		Me.txtSMTPPort.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSMTPPort.Location = New System.Drawing.Point(19, 110)
		Me.txtSMTPPort.MaxLength = 50
		Me.txtSMTPPort.Name = "txtSMTPPort"
		Me.txtSMTPPort.Size = New System.Drawing.Size(225, 21)
		Me.txtSMTPPort.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.txtSMTPPort, "Type the correct outgoing SMTP port as supplied by your internet service provider")
		'
		'Label26
		'
		Me.Label26.AutoSize = True
		Me.Label26.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.Location = New System.Drawing.Point(16, 91)
		Me.Label26.Name = "Label26"
		Me.Label26.Size = New System.Drawing.Size(113, 13)
		Me.Label26.TabIndex = 2
		Me.Label26.Text = "SMTP (outgoing) Port:"
		'
		'txtSMTPOutServer
		'
		Me.txtSMTPOutServer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSMTPOutServer.Location = New System.Drawing.Point(19, 59)
		Me.txtSMTPOutServer.MaxLength = 50
		Me.txtSMTPOutServer.Name = "txtSMTPOutServer"
		Me.txtSMTPOutServer.Size = New System.Drawing.Size(225, 21)
		Me.txtSMTPOutServer.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.txtSMTPOutServer, "Type the outgoing SMTP mail server as supplied by your internet service provider")
		'
		'Label28
		'
		Me.Label28.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.Location = New System.Drawing.Point(16, 27)
		Me.Label28.Name = "Label28"
		Me.Label28.Size = New System.Drawing.Size(161, 41)
		Me.Label28.TabIndex = 0
		Me.Label28.Text = "SMTP (outgoing) Mail Server (eg., mail.yourisp.com) :"
		'
		'GroupBox2
		'
		Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox2.Controls.Add(Me.txtSubject)
		Me.GroupBox2.Controls.Add(Me.Label3)
		Me.GroupBox2.Controls.Add(Me.txtSendName)
		Me.GroupBox2.Controls.Add(Me.Label5)
		Me.GroupBox2.Controls.Add(Me.txtSendAddress)
		Me.GroupBox2.Controls.Add(Me.Label4)
		Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.Location = New System.Drawing.Point(14, 86)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(316, 216)
		Me.GroupBox2.TabIndex = 2
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Default Email Properties"
		'
		'txtSubject
		'
		Me.txtSubject.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSubject.Location = New System.Drawing.Point(19, 180)
		Me.txtSubject.MaxLength = 50
		Me.txtSubject.Name = "txtSubject"
		Me.txtSubject.Size = New System.Drawing.Size(274, 21)
		Me.txtSubject.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me.txtSubject, "Default subject for outgoing Email (can be overridden)")
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.Location = New System.Drawing.Point(16, 155)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(112, 13)
		Me.Label3.TabIndex = 4
		Me.Label3.Text = "Default Email Subject:"
		'
		'txtSendName
		'
		Me.txtSendName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSendName.Location = New System.Drawing.Point(19, 116)
		Me.txtSendName.MaxLength = 50
		Me.txtSendName.Name = "txtSendName"
		Me.txtSendName.Size = New System.Drawing.Size(274, 21)
		Me.txtSendName.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.txtSendName, "All Email sent from DorvaTor Accelerator will appear in your clients' inboxes fr" & _
				"om this name")
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.Location = New System.Drawing.Point(16, 91)
		Me.Label5.Name = "Label5"
		Me.Label5.Size = New System.Drawing.Size(63, 13)
		Me.Label5.TabIndex = 2
		Me.Label5.Text = "Your Name:"
		'
		'txtSendAddress
		'
		Me.txtSendAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSendAddress.Location = New System.Drawing.Point(19, 52)
		Me.txtSendAddress.MaxLength = 50
		Me.txtSendAddress.Name = "txtSendAddress"
		Me.txtSendAddress.Size = New System.Drawing.Size(274, 21)
		Me.txtSendAddress.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.txtSendAddress, "All Email sent from DorvaTor Accelerator will appear in your clients' inboxes fr" & _
				"om this address")
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.Location = New System.Drawing.Point(16, 27)
		Me.Label4.Name = "Label4"
		Me.Label4.Size = New System.Drawing.Size(102, 13)
		Me.Label4.TabIndex = 0
		Me.Label4.Text = "Your Email Address:"
		'
		'grpSendMethod
		'
		Me.grpSendMethod.BackColor = System.Drawing.Color.Transparent
		Me.grpSendMethod.Controls.Add(Me.optOutlook)
		Me.grpSendMethod.Controls.Add(Me.optSMTP)
		Me.grpSendMethod.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpSendMethod.Location = New System.Drawing.Point(13, 12)
		Me.grpSendMethod.Name = "grpSendMethod"
		Me.grpSendMethod.Size = New System.Drawing.Size(316, 68)
		Me.grpSendMethod.TabIndex = 0
		Me.grpSendMethod.TabStop = False
		Me.grpSendMethod.Text = "Preferred Email Send Method"
		'
		'optOutlook
		'
		Me.optOutlook.AutoSize = True
		Me.optOutlook.BackColor = System.Drawing.Color.Transparent
		Me.optOutlook.Checked = True
		Me.optOutlook.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOutlook.Location = New System.Drawing.Point(23, 29)
		Me.optOutlook.Name = "optOutlook"
		Me.optOutlook.Size = New System.Drawing.Size(121, 17)
		Me.optOutlook.TabIndex = 0
		Me.optOutlook.TabStop = True
		Me.optOutlook.Text = "Outlook (if installed)"
		Me.ToolTip1.SetToolTip(Me.optOutlook, "Use Outlook as your preferred way to send Email (Outlook must be installed)")
		Me.optOutlook.UseVisualStyleBackColor = False
		'
		'optSMTP
		'
		Me.optSMTP.AutoSize = True
		Me.optSMTP.BackColor = System.Drawing.Color.Transparent
		Me.optSMTP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSMTP.Location = New System.Drawing.Point(161, 29)
		Me.optSMTP.Name = "optSMTP"
		Me.optSMTP.Size = New System.Drawing.Size(144, 17)
		Me.optSMTP.TabIndex = 1
		Me.optSMTP.Text = "SMTP (Direct to internet)"
		Me.ToolTip1.SetToolTip(Me.optSMTP, "Use SMTP as your preferred way to send email. Choose this if Outlook is not insta" & _
				"lled")
		Me.optSMTP.UseVisualStyleBackColor = False
		'
		'tabCommission
		'
		Me.tabCommission.Controls.Add(Me.chkIncludeStandardFees)
		Me.tabCommission.Controls.Add(Me.lblProvStatePercent)
		Me.tabCommission.Controls.Add(Me.lblCommissionIncludesProvStateTax)
		Me.tabCommission.Controls.Add(Me.txtCommissionProvStateTaxRate)
		Me.tabCommission.Controls.Add(Me.chkCommissionIncludesProvStateTax)
		Me.tabCommission.Controls.Add(Me.lblGSTPercent)
		Me.tabCommission.Controls.Add(Me.lblCommissionIncludesGST)
		Me.tabCommission.Controls.Add(Me.txtCommissionGSTRate)
		Me.tabCommission.Controls.Add(Me.chkCommissionIncludeGST)
		Me.tabCommission.Controls.Add(Me.lblPercent)
		Me.tabCommission.Controls.Add(Me.lblCommissionTaxRate)
		Me.tabCommission.Controls.Add(Me.txtCommissionTaxRate)
		Me.tabCommission.Controls.Add(Me.chkIncludeExpenses)
		Me.tabCommission.Controls.Add(Me.chkCommissionIsTaxable)
		Me.tabCommission.Controls.Add(Me.Label6)
		Me.tabCommission.Controls.Add(Me.CommissionRatesCtl)
		Me.tabCommission.Image = CType(resources.GetObject("tabCommission.Image"), System.Drawing.Image)
		Me.tabCommission.Location = New System.Drawing.Point(1, 23)
		Me.tabCommission.Name = "tabCommission"
		Me.tabCommission.Size = New System.Drawing.Size(797, 341)
		Me.tabCommission.TabIndex = 0
		Me.tabCommission.Text = "Remuneration"
		'
		'chkIncludeStandardFees
		'
		Me.chkIncludeStandardFees.AutoSize = True
		Me.chkIncludeStandardFees.BackColor = System.Drawing.Color.Transparent
		Me.chkIncludeStandardFees.Location = New System.Drawing.Point(275, 259)
		Me.chkIncludeStandardFees.Name = "chkIncludeStandardFees"
		Me.chkIncludeStandardFees.Size = New System.Drawing.Size(270, 17)
		Me.chkIncludeStandardFees.TabIndex = 7
		Me.chkIncludeStandardFees.Text = "Include Standard Fees in remuneration calculations"
		Me.ToolTip1.SetToolTip(Me.chkIncludeStandardFees, "Check this box to include standard fee deductions on the Client and/or Listing Re" & _
				"muneration tab.  Standard Fees are deducted from Gross.")
		Me.chkIncludeStandardFees.UseVisualStyleBackColor = False
		'
		'lblProvStatePercent
		'
		Me.lblProvStatePercent.AutoSize = True
		Me.lblProvStatePercent.BackColor = System.Drawing.Color.Transparent
		Me.lblProvStatePercent.Location = New System.Drawing.Point(454, 306)
		Me.lblProvStatePercent.Name = "lblProvStatePercent"
		Me.lblProvStatePercent.Size = New System.Drawing.Size(18, 13)
		Me.lblProvStatePercent.TabIndex = 15
		Me.lblProvStatePercent.Text = "%"
		'
		'lblCommissionIncludesProvStateTax
		'
		Me.lblCommissionIncludesProvStateTax.AutoSize = True
		Me.lblCommissionIncludesProvStateTax.BackColor = System.Drawing.Color.Transparent
		Me.lblCommissionIncludesProvStateTax.Location = New System.Drawing.Point(340, 306)
		Me.lblCommissionIncludesProvStateTax.Name = "lblCommissionIncludesProvStateTax"
		Me.lblCommissionIncludesProvStateTax.Size = New System.Drawing.Size(64, 13)
		Me.lblCommissionIncludesProvStateTax.TabIndex = 13
		Me.lblCommissionIncludesProvStateTax.Text = "at this rate:"
		'
		'txtCommissionProvStateTaxRate
		'
		Me.txtCommissionProvStateTaxRate.BackColor = System.Drawing.Color.White
		Me.txtCommissionProvStateTaxRate.ForeColor = System.Drawing.Color.Black
		Me.txtCommissionProvStateTaxRate.Location = New System.Drawing.Point(406, 302)
		Me.txtCommissionProvStateTaxRate.MaxLength = 10
		Me.txtCommissionProvStateTaxRate.Name = "txtCommissionProvStateTaxRate"
		Me.txtCommissionProvStateTaxRate.Size = New System.Drawing.Size(46, 21)
		Me.txtCommissionProvStateTaxRate.TabIndex = 14
		Me.txtCommissionProvStateTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtCommissionProvStateTaxRate, "Type the tax rate for this type")
		'
		'chkCommissionIncludesProvStateTax
		'
		Me.chkCommissionIncludesProvStateTax.AutoSize = True
		Me.chkCommissionIncludesProvStateTax.BackColor = System.Drawing.Color.Transparent
		Me.chkCommissionIncludesProvStateTax.Location = New System.Drawing.Point(24, 305)
		Me.chkCommissionIncludesProvStateTax.Name = "chkCommissionIncludesProvStateTax"
		Me.chkCommissionIncludesProvStateTax.Size = New System.Drawing.Size(323, 17)
		Me.chkCommissionIncludesProvStateTax.TabIndex = 12
		Me.chkCommissionIncludesProvStateTax.Text = "Include Provincial/State/Sales tax in remuneration calculations"
		Me.ToolTip1.SetToolTip(Me.chkCommissionIncludesProvStateTax, "Check this box to include Provincial/State/Sales or other tax in your remuneration" & _
				" calculations")
		Me.chkCommissionIncludesProvStateTax.UseVisualStyleBackColor = False
		'
		'lblGSTPercent
		'
		Me.lblGSTPercent.AutoSize = True
		Me.lblGSTPercent.BackColor = System.Drawing.Color.Transparent
		Me.lblGSTPercent.Location = New System.Drawing.Point(398, 283)
		Me.lblGSTPercent.Name = "lblGSTPercent"
		Me.lblGSTPercent.Size = New System.Drawing.Size(18, 13)
		Me.lblGSTPercent.TabIndex = 11
		Me.lblGSTPercent.Text = "%"
		'
		'lblCommissionIncludesGST
		'
		Me.lblCommissionIncludesGST.AutoSize = True
		Me.lblCommissionIncludesGST.BackColor = System.Drawing.Color.Transparent
		Me.lblCommissionIncludesGST.Location = New System.Drawing.Point(284, 283)
		Me.lblCommissionIncludesGST.Name = "lblCommissionIncludesGST"
		Me.lblCommissionIncludesGST.Size = New System.Drawing.Size(64, 13)
		Me.lblCommissionIncludesGST.TabIndex = 9
		Me.lblCommissionIncludesGST.Text = "at this rate:"
		'
		'txtCommissionGSTRate
		'
		Me.txtCommissionGSTRate.BackColor = System.Drawing.Color.White
		Me.txtCommissionGSTRate.ForeColor = System.Drawing.Color.Black
		Me.txtCommissionGSTRate.Location = New System.Drawing.Point(350, 279)
		Me.txtCommissionGSTRate.MaxLength = 10
		Me.txtCommissionGSTRate.Name = "txtCommissionGSTRate"
		Me.txtCommissionGSTRate.Size = New System.Drawing.Size(46, 21)
		Me.txtCommissionGSTRate.TabIndex = 10
		Me.txtCommissionGSTRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtCommissionGSTRate, "Type the current GST rate")
		'
		'chkCommissionIncludeGST
		'
		Me.chkCommissionIncludeGST.AutoSize = True
		Me.chkCommissionIncludeGST.BackColor = System.Drawing.Color.Transparent
		Me.chkCommissionIncludeGST.Location = New System.Drawing.Point(24, 282)
		Me.chkCommissionIncludeGST.Name = "chkCommissionIncludeGST"
		Me.chkCommissionIncludeGST.Size = New System.Drawing.Size(267, 17)
		Me.chkCommissionIncludeGST.TabIndex = 8
		Me.chkCommissionIncludeGST.Text = "Include GST (Canada) in remuneration calculations"
		Me.ToolTip1.SetToolTip(Me.chkCommissionIncludeGST, "Check this box to include Goods & Services Tax (GST) in your remuneration calcula" & _
				"tions")
		Me.chkCommissionIncludeGST.UseVisualStyleBackColor = False
		'
		'lblPercent
		'
		Me.lblPercent.AutoSize = True
		Me.lblPercent.BackColor = System.Drawing.Color.Transparent
		Me.lblPercent.Location = New System.Drawing.Point(272, 237)
		Me.lblPercent.Name = "lblPercent"
		Me.lblPercent.Size = New System.Drawing.Size(18, 13)
		Me.lblPercent.TabIndex = 5
		Me.lblPercent.Text = "%"
		'
		'lblCommissionTaxRate
		'
		Me.lblCommissionTaxRate.AutoSize = True
		Me.lblCommissionTaxRate.BackColor = System.Drawing.Color.Transparent
		Me.lblCommissionTaxRate.Location = New System.Drawing.Point(158, 237)
		Me.lblCommissionTaxRate.Name = "lblCommissionTaxRate"
		Me.lblCommissionTaxRate.Size = New System.Drawing.Size(64, 13)
		Me.lblCommissionTaxRate.TabIndex = 3
		Me.lblCommissionTaxRate.Text = "at this rate:"
		'
		'txtCommissionTaxRate
		'
		Me.txtCommissionTaxRate.BackColor = System.Drawing.Color.White
		Me.txtCommissionTaxRate.ForeColor = System.Drawing.Color.Black
		Me.txtCommissionTaxRate.Location = New System.Drawing.Point(224, 233)
		Me.txtCommissionTaxRate.MaxLength = 10
		Me.txtCommissionTaxRate.Name = "txtCommissionTaxRate"
		Me.txtCommissionTaxRate.Size = New System.Drawing.Size(46, 21)
		Me.txtCommissionTaxRate.TabIndex = 4
		Me.txtCommissionTaxRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		Me.ToolTip1.SetToolTip(Me.txtCommissionTaxRate, "Type the standard tax rate for your income")
		'
		'chkIncludeExpenses
		'
		Me.chkIncludeExpenses.AutoSize = True
		Me.chkIncludeExpenses.BackColor = System.Drawing.Color.Transparent
		Me.chkIncludeExpenses.Location = New System.Drawing.Point(24, 259)
		Me.chkIncludeExpenses.Name = "chkIncludeExpenses"
		Me.chkIncludeExpenses.Size = New System.Drawing.Size(246, 17)
		Me.chkIncludeExpenses.TabIndex = 6
		Me.chkIncludeExpenses.Text = "Include Expenses in remuneration calculations"
		Me.ToolTip1.SetToolTip(Me.chkIncludeExpenses, "Check this box to include client expenses on the Client and/or Listing Remuneratio" & _
				"n tab. Expenses are deducted from Gross.")
		Me.chkIncludeExpenses.UseVisualStyleBackColor = False
		'
		'chkCommissionIsTaxable
		'
		Me.chkCommissionIsTaxable.AutoSize = True
		Me.chkCommissionIsTaxable.BackColor = System.Drawing.Color.Transparent
		Me.chkCommissionIsTaxable.Location = New System.Drawing.Point(24, 236)
		Me.chkCommissionIsTaxable.Name = "chkCommissionIsTaxable"
		Me.chkCommissionIsTaxable.Size = New System.Drawing.Size(142, 17)
		Me.chkCommissionIsTaxable.TabIndex = 2
		Me.chkCommissionIsTaxable.Text = "Remuneration is taxable"
		Me.ToolTip1.SetToolTip(Me.chkCommissionIsTaxable, "Check this box to show tax deductions on the Client Remuneration tab")
		Me.chkCommissionIsTaxable.UseVisualStyleBackColor = False
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.Color.Transparent
		Me.Label6.Location = New System.Drawing.Point(21, 181)
		Me.Label6.Name = "Label6"
		Me.Label6.Size = New System.Drawing.Size(573, 34)
		Me.Label6.TabIndex = 1
		Me.Label6.Text = resources.GetString("Label6.Text")
		'
		'CommissionRatesCtl
		'
		Me.CommissionRatesCtl.BackColor = System.Drawing.Color.Transparent
		Me.CommissionRatesCtl.IsDirty = False
		Me.CommissionRatesCtl.Location = New System.Drawing.Point(13, 12)
		Me.CommissionRatesCtl.Name = "CommissionRatesCtl"
		Me.CommissionRatesCtl.Size = New System.Drawing.Size(584, 315)
		Me.CommissionRatesCtl.TabIndex = 0
		'
		'tabClientsAndProperties
		'
		Me.tabClientsAndProperties.Controls.Add(Me.GroupBox7)
		Me.tabClientsAndProperties.Image = CType(resources.GetObject("tabClientsAndProperties.Image"), System.Drawing.Image)
		Me.tabClientsAndProperties.Location = New System.Drawing.Point(1, 23)
		Me.tabClientsAndProperties.Name = "tabClientsAndProperties"
		Me.tabClientsAndProperties.Size = New System.Drawing.Size(797, 341)
		Me.tabClientsAndProperties.TabIndex = 0
		Me.tabClientsAndProperties.Text = "Clients && Properties"
		'
		'GroupBox7
		'
		Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox7.Controls.Add(Me.Label9)
		Me.GroupBox7.Controls.Add(Me.Label8)
		Me.GroupBox7.Controls.Add(Me.Label27)
		Me.GroupBox7.Controls.Add(Me.cboPayFreq)
		Me.GroupBox7.Controls.Add(Me.cboType)
		Me.GroupBox7.Controls.Add(Me.Label15)
		Me.GroupBox7.Controls.Add(Me.Label7)
		Me.GroupBox7.Controls.Add(Me.Label32)
		Me.GroupBox7.Controls.Add(Me.cboHeatType)
		Me.GroupBox7.Controls.Add(Me.cboGeneralCondition)
		Me.GroupBox7.Controls.Add(Me.cboLegalRelationship)
		Me.GroupBox7.Controls.Add(Me.Label24)
		Me.GroupBox7.Controls.Add(Me.cboParking)
		Me.GroupBox7.Controls.Add(Me.cboACType)
		Me.GroupBox7.Controls.Add(Me.Label30)
		Me.GroupBox7.Controls.Add(Me.cboBasementType)
		Me.GroupBox7.Controls.Add(Me.Label25)
		Me.GroupBox7.Controls.Add(Me.Label40)
		Me.GroupBox7.Controls.Add(Me.cboPropertyType)
		Me.GroupBox7.Controls.Add(Me.cboHomeStyle)
		Me.GroupBox7.Controls.Add(Me.Label29)
		Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox7.Location = New System.Drawing.Point(13, 12)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.Size = New System.Drawing.Size(559, 297)
		Me.GroupBox7.TabIndex = 0
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Default Client / Property Values"
		'
		'Label9
		'
		Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.Location = New System.Drawing.Point(430, 11)
		Me.Label9.Name = "Label9"
		Me.Label9.Size = New System.Drawing.Size(123, 87)
		Me.Label9.TabIndex = 20
		Me.Label9.Text = "Select the most common values for these fields. This will make data entry on the C" & _
			"lient screen faster."
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.Location = New System.Drawing.Point(230, 247)
		Me.Label8.Name = "Label8"
		Me.Label8.Size = New System.Drawing.Size(79, 13)
		Me.Label8.TabIndex = 18
		Me.Label8.Text = "Pay Frequency"
		'
		'Label27
		'
		Me.Label27.AutoSize = True
		Me.Label27.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.Location = New System.Drawing.Point(230, 23)
		Me.Label27.Name = "Label27"
		Me.Label27.Size = New System.Drawing.Size(69, 13)
		Me.Label27.TabIndex = 10
		Me.Label27.Text = "Parking Type"
		'
		'cboPayFreq
		'
		Me.cboPayFreq.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboPayFreq.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPayFreq.BackColor = System.Drawing.Color.White
		Me.cboPayFreq.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPayFreq.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPayFreq.ForeColor = System.Drawing.Color.Black
		Me.cboPayFreq.FormattingEnabled = True
		Me.cboPayFreq.Location = New System.Drawing.Point(233, 263)
		Me.cboPayFreq.Name = "cboPayFreq"
		Me.cboPayFreq.Size = New System.Drawing.Size(162, 21)
		Me.cboPayFreq.TabIndex = 19
		Me.cboPayFreq.Tag = "Pay Frequency"
		Me.ToolTip1.SetToolTip(Me.cboPayFreq, "The default Pay Frequency")
		'
		'cboType
		'
		Me.cboType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboType.BackColor = System.Drawing.Color.White
		Me.cboType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboType.ForeColor = System.Drawing.Color.Black
		Me.cboType.FormattingEnabled = True
		Me.cboType.Location = New System.Drawing.Point(233, 206)
		Me.cboType.Name = "cboType"
		Me.cboType.Size = New System.Drawing.Size(162, 21)
		Me.cboType.TabIndex = 17
		Me.cboType.Tag = "Type"
		Me.ToolTip1.SetToolTip(Me.cboType, "The default Client Type")
		'
		'Label15
		'
		Me.Label15.AutoSize = True
		Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.Location = New System.Drawing.Point(13, 136)
		Me.Label15.Name = "Label15"
		Me.Label15.Size = New System.Drawing.Size(71, 13)
		Me.Label15.TabIndex = 4
		Me.Label15.Text = "Heating Type"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.Location = New System.Drawing.Point(230, 190)
		Me.Label7.Name = "Label7"
		Me.Label7.Size = New System.Drawing.Size(61, 13)
		Me.Label7.TabIndex = 16
		Me.Label7.Text = "Client Type"
		'
		'Label32
		'
		Me.Label32.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label32.Location = New System.Drawing.Point(230, 140)
		Me.Label32.Name = "Label32"
		Me.Label32.Size = New System.Drawing.Size(144, 13)
		Me.Label32.TabIndex = 14
		Me.Label32.Text = "Legal Relationship"
		'
		'cboHeatType
		'
		Me.cboHeatType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboHeatType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboHeatType.BackColor = System.Drawing.Color.White
		Me.cboHeatType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboHeatType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboHeatType.ForeColor = System.Drawing.Color.Black
		Me.cboHeatType.FormattingEnabled = True
		Me.cboHeatType.Location = New System.Drawing.Point(13, 151)
		Me.cboHeatType.Name = "cboHeatType"
		Me.cboHeatType.Size = New System.Drawing.Size(162, 21)
		Me.cboHeatType.TabIndex = 5
		Me.cboHeatType.Tag = "Heating Type"
		Me.ToolTip1.SetToolTip(Me.cboHeatType, "The default Heating Type")
		'
		'cboGeneralCondition
		'
		Me.cboGeneralCondition.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboGeneralCondition.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboGeneralCondition.BackColor = System.Drawing.Color.White
		Me.cboGeneralCondition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboGeneralCondition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboGeneralCondition.ForeColor = System.Drawing.Color.Black
		Me.cboGeneralCondition.FormattingEnabled = True
		Me.cboGeneralCondition.Items.AddRange(New Object() {"Minor Damage", "Needs Repair", "Renovated", "Needs Cleaning", "Good Condition", "Very Good Condition", "New Home - Mint"})
		Me.cboGeneralCondition.Location = New System.Drawing.Point(233, 95)
		Me.cboGeneralCondition.Name = "cboGeneralCondition"
		Me.cboGeneralCondition.Size = New System.Drawing.Size(162, 21)
		Me.cboGeneralCondition.TabIndex = 13
		Me.cboGeneralCondition.Tag = "General Condition"
		Me.ToolTip1.SetToolTip(Me.cboGeneralCondition, "The default Property Condition")
		'
		'cboLegalRelationship
		'
		Me.cboLegalRelationship.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboLegalRelationship.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboLegalRelationship.BackColor = System.Drawing.Color.White
		Me.cboLegalRelationship.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboLegalRelationship.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboLegalRelationship.ForeColor = System.Drawing.Color.Black
		Me.cboLegalRelationship.FormattingEnabled = True
		Me.cboLegalRelationship.Location = New System.Drawing.Point(233, 156)
		Me.cboLegalRelationship.Name = "cboLegalRelationship"
		Me.cboLegalRelationship.Size = New System.Drawing.Size(162, 21)
		Me.cboLegalRelationship.TabIndex = 15
		Me.cboLegalRelationship.Tag = "Legal Relationship"
		Me.ToolTip1.SetToolTip(Me.cboLegalRelationship, "The default Legal Relationship of your clients")
		'
		'Label24
		'
		Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.Location = New System.Drawing.Point(13, 190)
		Me.Label24.Name = "Label24"
		Me.Label24.Size = New System.Drawing.Size(162, 16)
		Me.Label24.TabIndex = 6
		Me.Label24.Text = "Air Conditioning Type"
		'
		'cboParking
		'
		Me.cboParking.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboParking.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboParking.BackColor = System.Drawing.Color.White
		Me.cboParking.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboParking.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboParking.ForeColor = System.Drawing.Color.Black
		Me.cboParking.FormattingEnabled = True
		Me.cboParking.Location = New System.Drawing.Point(233, 39)
		Me.cboParking.Name = "cboParking"
		Me.cboParking.Size = New System.Drawing.Size(162, 21)
		Me.cboParking.TabIndex = 11
		Me.cboParking.Tag = "Parking"
		Me.ToolTip1.SetToolTip(Me.cboParking, "The default Parking Type")
		'
		'cboACType
		'
		Me.cboACType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboACType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboACType.BackColor = System.Drawing.Color.White
		Me.cboACType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboACType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboACType.ForeColor = System.Drawing.Color.Black
		Me.cboACType.FormattingEnabled = True
		Me.cboACType.Location = New System.Drawing.Point(13, 207)
		Me.cboACType.Name = "cboACType"
		Me.cboACType.Size = New System.Drawing.Size(162, 21)
		Me.cboACType.TabIndex = 7
		Me.cboACType.Tag = "Air Conditioning Type"
		Me.ToolTip1.SetToolTip(Me.cboACType, "The default Air Conditioning Type")
		'
		'Label30
		'
		Me.Label30.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.Location = New System.Drawing.Point(230, 79)
		Me.Label30.Name = "Label30"
		Me.Label30.Size = New System.Drawing.Size(152, 13)
		Me.Label30.TabIndex = 12
		Me.Label30.Text = "Property Condition"
		'
		'cboBasementType
		'
		Me.cboBasementType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboBasementType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboBasementType.BackColor = System.Drawing.Color.White
		Me.cboBasementType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboBasementType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboBasementType.ForeColor = System.Drawing.Color.Black
		Me.cboBasementType.FormattingEnabled = True
		Me.cboBasementType.Location = New System.Drawing.Point(13, 263)
		Me.cboBasementType.Name = "cboBasementType"
		Me.cboBasementType.Size = New System.Drawing.Size(162, 21)
		Me.cboBasementType.TabIndex = 9
		Me.cboBasementType.Tag = "Basement Type"
		Me.ToolTip1.SetToolTip(Me.cboBasementType, "The default Basement Type")
		'
		'Label25
		'
		Me.Label25.AutoSize = True
		Me.Label25.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.Location = New System.Drawing.Point(13, 247)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(81, 13)
		Me.Label25.TabIndex = 8
		Me.Label25.Text = "Basement Type"
		'
		'Label40
		'
		Me.Label40.AutoSize = True
		Me.Label40.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label40.Location = New System.Drawing.Point(10, 23)
		Me.Label40.Name = "Label40"
		Me.Label40.Size = New System.Drawing.Size(76, 13)
		Me.Label40.TabIndex = 0
		Me.Label40.Text = "Property Type"
		'
		'cboPropertyType
		'
		Me.cboPropertyType.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboPropertyType.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboPropertyType.BackColor = System.Drawing.Color.White
		Me.cboPropertyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPropertyType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPropertyType.ForeColor = System.Drawing.Color.Black
		Me.cboPropertyType.FormattingEnabled = True
		Me.cboPropertyType.Location = New System.Drawing.Point(13, 39)
		Me.cboPropertyType.Name = "cboPropertyType"
		Me.cboPropertyType.Size = New System.Drawing.Size(162, 21)
		Me.cboPropertyType.TabIndex = 1
		Me.cboPropertyType.Tag = "Property Type"
		Me.ToolTip1.SetToolTip(Me.cboPropertyType, "The default Property Type")
		'
		'cboHomeStyle
		'
		Me.cboHomeStyle.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
		Me.cboHomeStyle.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
		Me.cboHomeStyle.BackColor = System.Drawing.Color.White
		Me.cboHomeStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboHomeStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboHomeStyle.ForeColor = System.Drawing.Color.Black
		Me.cboHomeStyle.FormattingEnabled = True
		Me.cboHomeStyle.Location = New System.Drawing.Point(13, 95)
		Me.cboHomeStyle.Name = "cboHomeStyle"
		Me.cboHomeStyle.Size = New System.Drawing.Size(162, 21)
		Me.cboHomeStyle.TabIndex = 3
		Me.cboHomeStyle.Tag = "Home Style"
		Me.ToolTip1.SetToolTip(Me.cboHomeStyle, "The default Home Style")
		'
		'Label29
		'
		Me.Label29.AutoSize = True
		Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.Location = New System.Drawing.Point(10, 79)
		Me.Label29.Name = "Label29"
		Me.Label29.Size = New System.Drawing.Size(61, 13)
		Me.Label29.TabIndex = 2
		Me.Label29.Text = "Home Style"
		'
		'tabCustomFields
		'
		Me.tabCustomFields.Controls.Add(Me.GroupBox12)
		Me.tabCustomFields.Image = CType(resources.GetObject("tabCustomFields.Image"), System.Drawing.Image)
		Me.tabCustomFields.Location = New System.Drawing.Point(1, 23)
		Me.tabCustomFields.Name = "tabCustomFields"
		Me.tabCustomFields.Size = New System.Drawing.Size(797, 341)
		Me.tabCustomFields.TabIndex = 0
		Me.tabCustomFields.Text = "Custom Fields"
		'
		'GroupBox12
		'
		Me.GroupBox12.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox12.Controls.Add(Me.Label39)
		Me.GroupBox12.Controls.Add(Me.txtDate3)
		Me.GroupBox12.Controls.Add(Me.Label38)
		Me.GroupBox12.Controls.Add(Me.txtDate2)
		Me.GroupBox12.Controls.Add(Me.Label37)
		Me.GroupBox12.Controls.Add(Me.txtDate1)
		Me.GroupBox12.Controls.Add(Me.Label36)
		Me.GroupBox12.Controls.Add(Me.txtText5)
		Me.GroupBox12.Controls.Add(Me.Label35)
		Me.GroupBox12.Controls.Add(Me.txtText4)
		Me.GroupBox12.Controls.Add(Me.Label34)
		Me.GroupBox12.Controls.Add(Me.txtText3)
		Me.GroupBox12.Controls.Add(Me.Label33)
		Me.GroupBox12.Controls.Add(Me.txtText2)
		Me.GroupBox12.Controls.Add(Me.Label31)
		Me.GroupBox12.Controls.Add(Me.txtText1)
		Me.GroupBox12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox12.Location = New System.Drawing.Point(13, 13)
		Me.GroupBox12.Name = "GroupBox12"
		Me.GroupBox12.Size = New System.Drawing.Size(571, 240)
		Me.GroupBox12.TabIndex = 0
		Me.GroupBox12.TabStop = False
		Me.GroupBox12.Text = "Custom Fields Tab Column Headings"
		'
		'Label39
		'
		Me.Label39.AutoSize = True
		Me.Label39.BackColor = System.Drawing.Color.Transparent
		Me.Label39.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label39.Location = New System.Drawing.Point(295, 115)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(39, 13)
		Me.Label39.TabIndex = 14
		Me.Label39.Text = "Date 3"
		'
		'txtDate3
		'
		Me.txtDate3.BackColor = System.Drawing.Color.White
		Me.txtDate3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDate3.ForeColor = System.Drawing.Color.Black
		Me.txtDate3.Location = New System.Drawing.Point(339, 111)
		Me.txtDate3.MaxLength = 50
		Me.txtDate3.Name = "txtDate3"
		Me.txtDate3.Size = New System.Drawing.Size(206, 21)
		Me.txtDate3.TabIndex = 15
		Me.txtDate3.Tag = "Date 3"
		'
		'Label38
		'
		Me.Label38.AutoSize = True
		Me.Label38.BackColor = System.Drawing.Color.Transparent
		Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label38.Location = New System.Drawing.Point(295, 76)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(39, 13)
		Me.Label38.TabIndex = 12
		Me.Label38.Text = "Date 2"
		'
		'txtDate2
		'
		Me.txtDate2.BackColor = System.Drawing.Color.White
		Me.txtDate2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDate2.ForeColor = System.Drawing.Color.Black
		Me.txtDate2.Location = New System.Drawing.Point(339, 72)
		Me.txtDate2.MaxLength = 50
		Me.txtDate2.Name = "txtDate2"
		Me.txtDate2.Size = New System.Drawing.Size(206, 21)
		Me.txtDate2.TabIndex = 13
		Me.txtDate2.Tag = "Date 2"
		'
		'Label37
		'
		Me.Label37.AutoSize = True
		Me.Label37.BackColor = System.Drawing.Color.Transparent
		Me.Label37.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label37.Location = New System.Drawing.Point(295, 37)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(39, 13)
		Me.Label37.TabIndex = 10
		Me.Label37.Text = "Date 1"
		'
		'txtDate1
		'
		Me.txtDate1.BackColor = System.Drawing.Color.White
		Me.txtDate1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDate1.ForeColor = System.Drawing.Color.Black
		Me.txtDate1.Location = New System.Drawing.Point(339, 33)
		Me.txtDate1.MaxLength = 50
		Me.txtDate1.Name = "txtDate1"
		Me.txtDate1.Size = New System.Drawing.Size(206, 21)
		Me.txtDate1.TabIndex = 11
		Me.txtDate1.Tag = "Date 1"
		'
		'Label36
		'
		Me.Label36.AutoSize = True
		Me.Label36.BackColor = System.Drawing.Color.Transparent
		Me.Label36.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label36.Location = New System.Drawing.Point(28, 193)
		Me.Label36.Name = "Label36"
		Me.Label36.Size = New System.Drawing.Size(38, 13)
		Me.Label36.TabIndex = 8
		Me.Label36.Text = "Text 5"
		'
		'txtText5
		'
		Me.txtText5.BackColor = System.Drawing.Color.White
		Me.txtText5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText5.ForeColor = System.Drawing.Color.Black
		Me.txtText5.Location = New System.Drawing.Point(72, 189)
		Me.txtText5.MaxLength = 50
		Me.txtText5.Name = "txtText5"
		Me.txtText5.Size = New System.Drawing.Size(206, 21)
		Me.txtText5.TabIndex = 9
		Me.txtText5.Tag = "Text 5"
		'
		'Label35
		'
		Me.Label35.AutoSize = True
		Me.Label35.BackColor = System.Drawing.Color.Transparent
		Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.Location = New System.Drawing.Point(28, 154)
		Me.Label35.Name = "Label35"
		Me.Label35.Size = New System.Drawing.Size(38, 13)
		Me.Label35.TabIndex = 6
		Me.Label35.Text = "Text 4"
		'
		'txtText4
		'
		Me.txtText4.BackColor = System.Drawing.Color.White
		Me.txtText4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText4.ForeColor = System.Drawing.Color.Black
		Me.txtText4.Location = New System.Drawing.Point(72, 150)
		Me.txtText4.MaxLength = 50
		Me.txtText4.Name = "txtText4"
		Me.txtText4.Size = New System.Drawing.Size(206, 21)
		Me.txtText4.TabIndex = 7
		Me.txtText4.Tag = "Text 4"
		'
		'Label34
		'
		Me.Label34.AutoSize = True
		Me.Label34.BackColor = System.Drawing.Color.Transparent
		Me.Label34.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.Location = New System.Drawing.Point(28, 115)
		Me.Label34.Name = "Label34"
		Me.Label34.Size = New System.Drawing.Size(38, 13)
		Me.Label34.TabIndex = 4
		Me.Label34.Text = "Text 3"
		'
		'txtText3
		'
		Me.txtText3.BackColor = System.Drawing.Color.White
		Me.txtText3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText3.ForeColor = System.Drawing.Color.Black
		Me.txtText3.Location = New System.Drawing.Point(72, 111)
		Me.txtText3.MaxLength = 50
		Me.txtText3.Name = "txtText3"
		Me.txtText3.Size = New System.Drawing.Size(206, 21)
		Me.txtText3.TabIndex = 5
		Me.txtText3.Tag = "Text 3"
		'
		'Label33
		'
		Me.Label33.AutoSize = True
		Me.Label33.BackColor = System.Drawing.Color.Transparent
		Me.Label33.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.Location = New System.Drawing.Point(28, 76)
		Me.Label33.Name = "Label33"
		Me.Label33.Size = New System.Drawing.Size(38, 13)
		Me.Label33.TabIndex = 2
		Me.Label33.Text = "Text 2"
		'
		'txtText2
		'
		Me.txtText2.BackColor = System.Drawing.Color.White
		Me.txtText2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText2.ForeColor = System.Drawing.Color.Black
		Me.txtText2.Location = New System.Drawing.Point(72, 72)
		Me.txtText2.MaxLength = 50
		Me.txtText2.Name = "txtText2"
		Me.txtText2.Size = New System.Drawing.Size(206, 21)
		Me.txtText2.TabIndex = 3
		Me.txtText2.Tag = "Text 2"
		'
		'Label31
		'
		Me.Label31.AutoSize = True
		Me.Label31.BackColor = System.Drawing.Color.Transparent
		Me.Label31.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label31.Location = New System.Drawing.Point(28, 37)
		Me.Label31.Name = "Label31"
		Me.Label31.Size = New System.Drawing.Size(38, 13)
		Me.Label31.TabIndex = 0
		Me.Label31.Text = "Text 1"
		'
		'txtText1
		'
		Me.txtText1.BackColor = System.Drawing.Color.White
		Me.txtText1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtText1.ForeColor = System.Drawing.Color.Black
		Me.txtText1.Location = New System.Drawing.Point(72, 33)
		Me.txtText1.MaxLength = 50
		Me.txtText1.Name = "txtText1"
		Me.txtText1.Size = New System.Drawing.Size(206, 21)
		Me.txtText1.TabIndex = 1
		Me.txtText1.Tag = "Text 1"
		'
		'UiTabPage2
		'
		Me.UiTabPage2.Controls.Add(Me.GroupBox13)
		Me.UiTabPage2.Image = CType(resources.GetObject("UiTabPage2.Image"), System.Drawing.Image)
		Me.UiTabPage2.Location = New System.Drawing.Point(1, 23)
		Me.UiTabPage2.Name = "UiTabPage2"
		Me.UiTabPage2.Size = New System.Drawing.Size(797, 341)
		Me.UiTabPage2.TabIndex = 0
		Me.UiTabPage2.Text = "Network"
		'
		'GroupBox13
		'
		Me.GroupBox13.BackColor = System.Drawing.Color.Transparent
		Me.GroupBox13.Controls.Add(Me.btnNewNetworkDBFile)
		Me.GroupBox13.Controls.Add(Me.btnSelectExistingNetworkDBFile)
		Me.GroupBox13.Controls.Add(Me.lblNetworkDBPath)
		Me.GroupBox13.Controls.Add(Me.Label44)
		Me.GroupBox13.Controls.Add(Me.optUseNetworkDatabase)
		Me.GroupBox13.Controls.Add(Me.optUseLocalDatabase)
		Me.GroupBox13.Controls.Add(Me.Label41)
		Me.GroupBox13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox13.Location = New System.Drawing.Point(12, 14)
		Me.GroupBox13.Name = "GroupBox13"
		Me.GroupBox13.Size = New System.Drawing.Size(530, 308)
		Me.GroupBox13.TabIndex = 0
		Me.GroupBox13.TabStop = False
		Me.GroupBox13.Text = "Networked Database"
		'
		'btnNewNetworkDBFile
		'
		Me.btnNewNetworkDBFile.Enabled = False
		Me.btnNewNetworkDBFile.Image = CType(resources.GetObject("btnNewNetworkDBFile.Image"), System.Drawing.Image)
		Me.btnNewNetworkDBFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnNewNetworkDBFile.Location = New System.Drawing.Point(283, 171)
		Me.btnNewNetworkDBFile.Name = "btnNewNetworkDBFile"
		Me.btnNewNetworkDBFile.Size = New System.Drawing.Size(197, 38)
		Me.btnNewNetworkDBFile.TabIndex = 5
		Me.btnNewNetworkDBFile.Text = "New Network Database File..."
		Me.btnNewNetworkDBFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnNewNetworkDBFile.UseVisualStyleBackColor = True
		'
		'btnSelectExistingNetworkDBFile
		'
		Me.btnSelectExistingNetworkDBFile.Enabled = False
		Me.btnSelectExistingNetworkDBFile.Image = CType(resources.GetObject("btnSelectExistingNetworkDBFile.Image"), System.Drawing.Image)
		Me.btnSelectExistingNetworkDBFile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnSelectExistingNetworkDBFile.Location = New System.Drawing.Point(45, 171)
		Me.btnSelectExistingNetworkDBFile.Name = "btnSelectExistingNetworkDBFile"
		Me.btnSelectExistingNetworkDBFile.Size = New System.Drawing.Size(195, 38)
		Me.btnSelectExistingNetworkDBFile.TabIndex = 4
		Me.btnSelectExistingNetworkDBFile.Text = "Connect to Existing Network Database File..."
		Me.btnSelectExistingNetworkDBFile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.btnSelectExistingNetworkDBFile.UseVisualStyleBackColor = True
		'
		'lblNetworkDBPath
		'
		Me.lblNetworkDBPath.AutoEllipsis = True
		Me.lblNetworkDBPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNetworkDBPath.ForeColor = System.Drawing.Color.Black
		Me.lblNetworkDBPath.Location = New System.Drawing.Point(24, 116)
		Me.lblNetworkDBPath.Name = "lblNetworkDBPath"
		Me.lblNetworkDBPath.Size = New System.Drawing.Size(479, 41)
		Me.lblNetworkDBPath.TabIndex = 3
		Me.lblNetworkDBPath.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label44
		'
		Me.Label44.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label44.ForeColor = System.Drawing.Color.RoyalBlue
		Me.Label44.Location = New System.Drawing.Point(112, 242)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(286, 29)
		Me.Label44.TabIndex = 6
		Me.Label44.Text = "Changes to the current database configuration will require you to restart RealAgen" & _
			"t Accelerator."
		Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'optUseNetworkDatabase
		'
		Me.optUseNetworkDatabase.AutoSize = True
		Me.optUseNetworkDatabase.ForeColor = System.Drawing.Color.Black
		Me.optUseNetworkDatabase.Location = New System.Drawing.Point(27, 87)
		Me.optUseNetworkDatabase.Name = "optUseNetworkDatabase"
		Me.optUseNetworkDatabase.Size = New System.Drawing.Size(153, 17)
		Me.optUseNetworkDatabase.TabIndex = 2
		Me.optUseNetworkDatabase.Text = "Use Network Database"
		Me.ToolTip1.SetToolTip(Me.optUseNetworkDatabase, "Switch to a network database")
		Me.optUseNetworkDatabase.UseVisualStyleBackColor = True
		'
		'optUseLocalDatabase
		'
		Me.optUseLocalDatabase.AutoSize = True
		Me.optUseLocalDatabase.Checked = True
		Me.optUseLocalDatabase.ForeColor = System.Drawing.Color.Black
		Me.optUseLocalDatabase.Location = New System.Drawing.Point(27, 46)
		Me.optUseLocalDatabase.Name = "optUseLocalDatabase"
		Me.optUseLocalDatabase.Size = New System.Drawing.Size(188, 19)
		Me.optUseLocalDatabase.TabIndex = 1
		Me.optUseLocalDatabase.TabStop = True
		Me.optUseLocalDatabase.Text = "Use Local Database (Default)"
		Me.ToolTip1.SetToolTip(Me.optUseLocalDatabase, "Uses the default database")
		Me.optUseLocalDatabase.UseCompatibleTextRendering = True
		Me.optUseLocalDatabase.UseVisualStyleBackColor = True
		'
		'Label41
		'
		Me.Label41.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label41.ForeColor = System.Drawing.Color.Black
		Me.Label41.Location = New System.Drawing.Point(280, 35)
		Me.Label41.Name = "Label41"
		Me.Label41.Size = New System.Drawing.Size(223, 69)
		Me.Label41.TabIndex = 0
		Me.Label41.Text = "Select Use Local Database to keep your data on this computer, or choose Use Netwo" & _
			"rk Database to host your data on a shared drive for multiple computers to use."
		Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableLayoutPanel1.ColumnCount = 2
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(664, 385)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 1
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
		Me.TableLayoutPanel1.TabIndex = 1
		'
		'OK_Button
		'
		Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.OK_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OK_Button.Location = New System.Drawing.Point(3, 3)
		Me.OK_Button.Name = "OK_Button"
		Me.OK_Button.Size = New System.Drawing.Size(67, 23)
		Me.OK_Button.TabIndex = 0
		Me.OK_Button.Text = "OK"
		'
		'Cancel_Button
		'
		Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
		Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.Cancel_Button.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
		Me.Cancel_Button.Name = "Cancel_Button"
		Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
		Me.Cancel_Button.TabIndex = 1
		Me.Cancel_Button.Text = "Cancel"
		'
		'openImageFile
		'
		Me.openImageFile.Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF"
		Me.openImageFile.Title = "Select Photo"
		'
		'dlgOpenNetworkedDBFile
		'
		Me.dlgOpenNetworkedDBFile.Filter = "DorvaTor Accelerator Database (*.mdb)|*.mdb"
		Me.dlgOpenNetworkedDBFile.Title = "Select DorvaTor Accelerator Database File"
		'
		'frmSettings
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.Cancel_Button
		Me.ClientSize = New System.Drawing.Size(822, 425)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Controls.Add(Me.tabSettings)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSettings"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Options"
		CType(Me.tabSettings, System.ComponentModel.ISupportInitialize).EndInit()
		Me.tabSettings.ResumeLayout(False)
		Me.UiTabPage1.ResumeLayout(False)
		Me.GroupBox9.ResumeLayout(False)
		Me.GroupBox9.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.tabLocalSettings.ResumeLayout(False)
		Me.grpImages.ResumeLayout(False)
		Me.grpImages.PerformLayout()
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox8.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.GroupBox3.ResumeLayout(False)
		Me.GroupBox3.PerformLayout()
		Me.tabProjectSchedule.ResumeLayout(False)
		Me.GroupBox10.ResumeLayout(False)
		Me.GroupBox10.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me.tabEmailTemplates.ResumeLayout(False)
		Me.GroupBox11.ResumeLayout(False)
		Me.GroupBox11.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox2.PerformLayout()
		Me.grpSendMethod.ResumeLayout(False)
		Me.grpSendMethod.PerformLayout()
		Me.tabCommission.ResumeLayout(False)
		Me.tabCommission.PerformLayout()
		Me.tabClientsAndProperties.ResumeLayout(False)
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.tabCustomFields.ResumeLayout(False)
		Me.GroupBox12.ResumeLayout(False)
		Me.GroupBox12.PerformLayout()
		Me.UiTabPage2.ResumeLayout(False)
		Me.GroupBox13.ResumeLayout(False)
		Me.GroupBox13.PerformLayout()
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
