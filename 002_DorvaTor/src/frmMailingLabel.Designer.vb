<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMailingLabel
    Inherits DorvaTor.dlgBaseDialog

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMailingLabel))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnDynamicField = New System.Windows.Forms.ToolStripButton
        Me.toolBold = New System.Windows.Forms.ToolStripButton
        Me.toolUnderline = New System.Windows.Forms.ToolStripButton
        Me.toolItalics = New System.Windows.Forms.ToolStripButton
        Me.toolFont = New System.Windows.Forms.ToolStripButton
        Me.toolAlignLeft = New System.Windows.Forms.ToolStripButton
        Me.toolAlignmentCenter = New System.Windows.Forms.ToolStripButton
        Me.toolAlignRight = New System.Windows.Forms.ToolStripButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblName = New System.Windows.Forms.Label
        Me.txtCategory = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoTypingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoTypingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ClientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FirstNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LastNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LastNameFirstNameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailAddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddressToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Address2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProvinceStateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CountryToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.PostCodeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TelephoneToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CellularToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployerCompanyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AgentBrokerageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NameToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AddressToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CcityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProvinceStateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CountryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PostCodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TelephoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FaxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CellularToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCustomFields = New System.Windows.Forms.ToolStripMenuItem
        Me.Text1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Text2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Text3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Text4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Text5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Date1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Date2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Date3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentDateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCurrentDateLong = New System.Windows.Forms.ToolStripMenuItem
        Me.toolCurrentDateShort = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtNumber = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtType = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtSideMargin = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtTopMargin = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLabelHeight = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtLabelWidth = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtNumCols = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtNumRows = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtHorizontalPitch = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtVerticalPitch = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.richTextBox = New System.Windows.Forms.RichTextBox
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnDynamicField, Me.toolBold, Me.toolUnderline, Me.toolItalics, Me.toolFont, Me.toolAlignLeft, Me.toolAlignmentCenter, Me.toolAlignRight})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(700, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnDynamicField
        '
        Me.btnDynamicField.Image = CType(resources.GetObject("btnDynamicField.Image"), System.Drawing.Image)
        Me.btnDynamicField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDynamicField.Name = "btnDynamicField"
        Me.btnDynamicField.Size = New System.Drawing.Size(151, 22)
        Me.btnDynamicField.Text = "Insert Multiple Data Fields"
        '
        'toolBold
        '
        Me.toolBold.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolBold.Image = CType(resources.GetObject("toolBold.Image"), System.Drawing.Image)
        Me.toolBold.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolBold.Name = "toolBold"
        Me.toolBold.Size = New System.Drawing.Size(23, 22)
        Me.toolBold.Text = "ToolStripButton1"
        Me.toolBold.ToolTipText = "Bold"
        '
        'toolUnderline
        '
        Me.toolUnderline.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolUnderline.Image = CType(resources.GetObject("toolUnderline.Image"), System.Drawing.Image)
        Me.toolUnderline.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolUnderline.Name = "toolUnderline"
        Me.toolUnderline.Size = New System.Drawing.Size(23, 22)
        Me.toolUnderline.Text = "ToolStripButton4"
        Me.toolUnderline.ToolTipText = "Underline"
        '
        'toolItalics
        '
        Me.toolItalics.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolItalics.Image = CType(resources.GetObject("toolItalics.Image"), System.Drawing.Image)
        Me.toolItalics.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolItalics.Name = "toolItalics"
        Me.toolItalics.Size = New System.Drawing.Size(23, 22)
        Me.toolItalics.Text = "ToolStripButton3"
        Me.toolItalics.ToolTipText = "Italics"
        '
        'toolFont
        '
        Me.toolFont.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolFont.Image = CType(resources.GetObject("toolFont.Image"), System.Drawing.Image)
        Me.toolFont.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolFont.Name = "toolFont"
        Me.toolFont.Size = New System.Drawing.Size(23, 22)
        Me.toolFont.Text = "ToolStripButton2"
        Me.toolFont.ToolTipText = "Change Font"
        '
        'toolAlignLeft
        '
        Me.toolAlignLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignLeft.Image = CType(resources.GetObject("toolAlignLeft.Image"), System.Drawing.Image)
        Me.toolAlignLeft.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignLeft.Name = "toolAlignLeft"
        Me.toolAlignLeft.Size = New System.Drawing.Size(23, 22)
        Me.toolAlignLeft.Text = "ToolStripButton1"
        Me.toolAlignLeft.ToolTipText = "Align Left"
        '
        'toolAlignmentCenter
        '
        Me.toolAlignmentCenter.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignmentCenter.Image = CType(resources.GetObject("toolAlignmentCenter.Image"), System.Drawing.Image)
        Me.toolAlignmentCenter.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignmentCenter.Name = "toolAlignmentCenter"
        Me.toolAlignmentCenter.Size = New System.Drawing.Size(23, 22)
        Me.toolAlignmentCenter.Text = "ToolStripButton1"
        Me.toolAlignmentCenter.ToolTipText = "Align to Center"
        '
        'toolAlignRight
        '
        Me.toolAlignRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolAlignRight.Image = CType(resources.GetObject("toolAlignRight.Image"), System.Drawing.Image)
        Me.toolAlignRight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolAlignRight.Name = "toolAlignRight"
        Me.toolAlignRight.Size = New System.Drawing.Size(23, 22)
        Me.toolAlignRight.Text = "ToolStripButton1"
        Me.toolAlignRight.ToolTipText = "Align Right"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(533, 471)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 27
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(614, 471)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 28
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblStatusDescr
        '
        Me.lblStatusDescr.BackColor = System.Drawing.Color.Transparent
        Me.lblStatusDescr.Name = "lblStatusDescr"
        Me.lblStatusDescr.Size = New System.Drawing.Size(111, 17)
        Me.lblStatusDescr.Text = "[About this Template]"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusDescr})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 506)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(700, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 29
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblName
        '
        Me.lblName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.AutoSize = True
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(401, 61)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(52, 13)
        Me.lblName.TabIndex = 3
        Me.lblName.Text = "Category"
        '
        'txtCategory
        '
        Me.txtCategory.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCategory.Location = New System.Drawing.Point(466, 57)
        Me.txtCategory.MaxLength = 50
        Me.txtCategory.Name = "txtCategory"
        Me.txtCategory.Size = New System.Drawing.Size(173, 21)
        Me.txtCategory.TabIndex = 4
        '
        'lblDescr
        '
        Me.lblDescr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(401, 199)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(60, 13)
        Me.lblDescr.TabIndex = 9
        Me.lblDescr.Text = "Description"
        Me.lblDescr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(466, 181)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(210, 48)
        Me.txtDescription.TabIndex = 10
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem, Me.InsertToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(700, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoTypingToolStripMenuItem, Me.RedoTypingToolStripMenuItem, Me.ToolStripMenuItem2, Me.CutToolStripMenuItem, Me.CopuToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator2, Me.SelectAllToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'UndoTypingToolStripMenuItem
        '
        Me.UndoTypingToolStripMenuItem.Image = CType(resources.GetObject("UndoTypingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UndoTypingToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.UndoTypingToolStripMenuItem.Name = "UndoTypingToolStripMenuItem"
        Me.UndoTypingToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoTypingToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.UndoTypingToolStripMenuItem.Text = "Undo Typing"
        '
        'RedoTypingToolStripMenuItem
        '
        Me.RedoTypingToolStripMenuItem.Image = CType(resources.GetObject("RedoTypingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RedoTypingToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RedoTypingToolStripMenuItem.Name = "RedoTypingToolStripMenuItem"
        Me.RedoTypingToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoTypingToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.RedoTypingToolStripMenuItem.Text = "Redo Typing"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(180, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CutToolStripMenuItem.Text = "Cut"
        '
        'CopuToolStripMenuItem
        '
        Me.CopuToolStripMenuItem.Image = CType(resources.GetObject("CopuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopuToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopuToolStripMenuItem.Name = "CopuToolStripMenuItem"
        Me.CopuToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopuToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.CopuToolStripMenuItem.Text = "Copy"
        '
        'PasteToolStripMenuItem
        '
        Me.PasteToolStripMenuItem.Image = CType(resources.GetObject("PasteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PasteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PasteToolStripMenuItem.Name = "PasteToolStripMenuItem"
        Me.PasteToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.PasteToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.PasteToolStripMenuItem.Text = "Paste"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(180, 6)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientToolStripMenuItem, Me.AgentBrokerageToolStripMenuItem, Me.toolCustomFields, Me.CurrentDateToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.ToolStripSeparator4})
        Me.InsertToolStripMenuItem.Name = "InsertToolStripMenuItem"
        Me.InsertToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.InsertToolStripMenuItem.Text = "Insert "
        '
        'ClientToolStripMenuItem
        '
        Me.ClientToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FirstNameToolStripMenuItem, Me.LastNameToolStripMenuItem, Me.LastNameFirstNameToolStripMenuItem, Me.EmailAddressToolStripMenuItem, Me.AddressToolStripMenuItem, Me.Address2ToolStripMenuItem, Me.CityToolStripMenuItem, Me.ProvinceStateToolStripMenuItem1, Me.CountryToolStripMenuItem1, Me.PostCodeToolStripMenuItem1, Me.TelephoneToolStripMenuItem1, Me.CellularToolStripMenuItem1, Me.EmployerCompanyToolStripMenuItem})
        Me.ClientToolStripMenuItem.Image = CType(resources.GetObject("ClientToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ClientToolStripMenuItem.Name = "ClientToolStripMenuItem"
        Me.ClientToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ClientToolStripMenuItem.Text = "Client Data"
        '
        'FirstNameToolStripMenuItem
        '
        Me.FirstNameToolStripMenuItem.Name = "FirstNameToolStripMenuItem"
        Me.FirstNameToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.FirstNameToolStripMenuItem.Text = "First Name"
        '
        'LastNameToolStripMenuItem
        '
        Me.LastNameToolStripMenuItem.Name = "LastNameToolStripMenuItem"
        Me.LastNameToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.LastNameToolStripMenuItem.Text = "Last Name"
        '
        'LastNameFirstNameToolStripMenuItem
        '
        Me.LastNameFirstNameToolStripMenuItem.Name = "LastNameFirstNameToolStripMenuItem"
        Me.LastNameFirstNameToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.LastNameFirstNameToolStripMenuItem.Text = "Last Name, First Name"
        '
        'EmailAddressToolStripMenuItem
        '
        Me.EmailAddressToolStripMenuItem.Name = "EmailAddressToolStripMenuItem"
        Me.EmailAddressToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EmailAddressToolStripMenuItem.Text = "Email"
        '
        'AddressToolStripMenuItem
        '
        Me.AddressToolStripMenuItem.Name = "AddressToolStripMenuItem"
        Me.AddressToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AddressToolStripMenuItem.Text = "Address 1"
        '
        'Address2ToolStripMenuItem
        '
        Me.Address2ToolStripMenuItem.Name = "Address2ToolStripMenuItem"
        Me.Address2ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.Address2ToolStripMenuItem.Text = "Address 2"
        '
        'CityToolStripMenuItem
        '
        Me.CityToolStripMenuItem.Name = "CityToolStripMenuItem"
        Me.CityToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CityToolStripMenuItem.Text = "City"
        '
        'ProvinceStateToolStripMenuItem1
        '
        Me.ProvinceStateToolStripMenuItem1.Name = "ProvinceStateToolStripMenuItem1"
        Me.ProvinceStateToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.ProvinceStateToolStripMenuItem1.Text = "Province/State"
        '
        'CountryToolStripMenuItem1
        '
        Me.CountryToolStripMenuItem1.Name = "CountryToolStripMenuItem1"
        Me.CountryToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CountryToolStripMenuItem1.Text = "Country"
        '
        'PostCodeToolStripMenuItem1
        '
        Me.PostCodeToolStripMenuItem1.Name = "PostCodeToolStripMenuItem1"
        Me.PostCodeToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.PostCodeToolStripMenuItem1.Text = "Post Code"
        '
        'TelephoneToolStripMenuItem1
        '
        Me.TelephoneToolStripMenuItem1.Name = "TelephoneToolStripMenuItem1"
        Me.TelephoneToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.TelephoneToolStripMenuItem1.Text = "Telephone"
        '
        'CellularToolStripMenuItem1
        '
        Me.CellularToolStripMenuItem1.Name = "CellularToolStripMenuItem1"
        Me.CellularToolStripMenuItem1.Size = New System.Drawing.Size(193, 22)
        Me.CellularToolStripMenuItem1.Text = "Cellular"
        '
        'EmployerCompanyToolStripMenuItem
        '
        Me.EmployerCompanyToolStripMenuItem.Name = "EmployerCompanyToolStripMenuItem"
        Me.EmployerCompanyToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.EmployerCompanyToolStripMenuItem.Text = "Employer/Company"
        '
        'AgentBrokerageToolStripMenuItem
        '
        Me.AgentBrokerageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NameToolStripMenuItem, Me.EmailToolStripMenuItem, Me.AddressToolStripMenuItem1, Me.CcityToolStripMenuItem, Me.ProvinceStateToolStripMenuItem, Me.CountryToolStripMenuItem, Me.PostCodeToolStripMenuItem, Me.TelephoneToolStripMenuItem, Me.FaxToolStripMenuItem, Me.CellularToolStripMenuItem})
        Me.AgentBrokerageToolStripMenuItem.Image = CType(resources.GetObject("AgentBrokerageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AgentBrokerageToolStripMenuItem.Name = "AgentBrokerageToolStripMenuItem"
        Me.AgentBrokerageToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.AgentBrokerageToolStripMenuItem.Text = "Agent / Brokerage Data"
        '
        'NameToolStripMenuItem
        '
        Me.NameToolStripMenuItem.Name = "NameToolStripMenuItem"
        Me.NameToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.NameToolStripMenuItem.Text = "Name"
        '
        'EmailToolStripMenuItem
        '
        Me.EmailToolStripMenuItem.Name = "EmailToolStripMenuItem"
        Me.EmailToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.EmailToolStripMenuItem.Text = "Email"
        '
        'AddressToolStripMenuItem1
        '
        Me.AddressToolStripMenuItem1.Name = "AddressToolStripMenuItem1"
        Me.AddressToolStripMenuItem1.Size = New System.Drawing.Size(156, 22)
        Me.AddressToolStripMenuItem1.Text = "Address"
        '
        'CcityToolStripMenuItem
        '
        Me.CcityToolStripMenuItem.Name = "CcityToolStripMenuItem"
        Me.CcityToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CcityToolStripMenuItem.Text = "City"
        '
        'ProvinceStateToolStripMenuItem
        '
        Me.ProvinceStateToolStripMenuItem.Name = "ProvinceStateToolStripMenuItem"
        Me.ProvinceStateToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.ProvinceStateToolStripMenuItem.Text = "Province/State"
        '
        'CountryToolStripMenuItem
        '
        Me.CountryToolStripMenuItem.Name = "CountryToolStripMenuItem"
        Me.CountryToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CountryToolStripMenuItem.Text = "Country"
        '
        'PostCodeToolStripMenuItem
        '
        Me.PostCodeToolStripMenuItem.Name = "PostCodeToolStripMenuItem"
        Me.PostCodeToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.PostCodeToolStripMenuItem.Text = "Post Code"
        '
        'TelephoneToolStripMenuItem
        '
        Me.TelephoneToolStripMenuItem.Name = "TelephoneToolStripMenuItem"
        Me.TelephoneToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.TelephoneToolStripMenuItem.Text = "Telephone"
        '
        'FaxToolStripMenuItem
        '
        Me.FaxToolStripMenuItem.Name = "FaxToolStripMenuItem"
        Me.FaxToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.FaxToolStripMenuItem.Text = "Fax"
        '
        'CellularToolStripMenuItem
        '
        Me.CellularToolStripMenuItem.Name = "CellularToolStripMenuItem"
        Me.CellularToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.CellularToolStripMenuItem.Text = "Cellular"
        '
        'toolCustomFields
        '
        Me.toolCustomFields.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Text1ToolStripMenuItem, Me.Text2ToolStripMenuItem, Me.Text3ToolStripMenuItem, Me.Text4ToolStripMenuItem, Me.Text5ToolStripMenuItem, Me.Date1ToolStripMenuItem, Me.Date2ToolStripMenuItem, Me.Date3ToolStripMenuItem})
        Me.toolCustomFields.Image = CType(resources.GetObject("toolCustomFields.Image"), System.Drawing.Image)
        Me.toolCustomFields.Name = "toolCustomFields"
        Me.toolCustomFields.Size = New System.Drawing.Size(199, 22)
        Me.toolCustomFields.Text = "Custom Fields"
        '
        'Text1ToolStripMenuItem
        '
        Me.Text1ToolStripMenuItem.Name = "Text1ToolStripMenuItem"
        Me.Text1ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Text1ToolStripMenuItem.Text = "Text1"
        '
        'Text2ToolStripMenuItem
        '
        Me.Text2ToolStripMenuItem.Name = "Text2ToolStripMenuItem"
        Me.Text2ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Text2ToolStripMenuItem.Text = "Text2"
        '
        'Text3ToolStripMenuItem
        '
        Me.Text3ToolStripMenuItem.Name = "Text3ToolStripMenuItem"
        Me.Text3ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Text3ToolStripMenuItem.Text = "Text3"
        '
        'Text4ToolStripMenuItem
        '
        Me.Text4ToolStripMenuItem.Name = "Text4ToolStripMenuItem"
        Me.Text4ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Text4ToolStripMenuItem.Text = "Text4"
        '
        'Text5ToolStripMenuItem
        '
        Me.Text5ToolStripMenuItem.Name = "Text5ToolStripMenuItem"
        Me.Text5ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Text5ToolStripMenuItem.Text = "Text5"
        '
        'Date1ToolStripMenuItem
        '
        Me.Date1ToolStripMenuItem.Name = "Date1ToolStripMenuItem"
        Me.Date1ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Date1ToolStripMenuItem.Text = "Date1"
        '
        'Date2ToolStripMenuItem
        '
        Me.Date2ToolStripMenuItem.Name = "Date2ToolStripMenuItem"
        Me.Date2ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Date2ToolStripMenuItem.Text = "Date2"
        '
        'Date3ToolStripMenuItem
        '
        Me.Date3ToolStripMenuItem.Name = "Date3ToolStripMenuItem"
        Me.Date3ToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.Date3ToolStripMenuItem.Text = "Date3"
        '
        'CurrentDateToolStripMenuItem
        '
        Me.CurrentDateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolCurrentDateLong, Me.toolCurrentDateShort})
        Me.CurrentDateToolStripMenuItem.Image = CType(resources.GetObject("CurrentDateToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CurrentDateToolStripMenuItem.Name = "CurrentDateToolStripMenuItem"
        Me.CurrentDateToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CurrentDateToolStripMenuItem.Text = "Current Date"
        '
        'toolCurrentDateLong
        '
        Me.toolCurrentDateLong.Name = "toolCurrentDateLong"
        Me.toolCurrentDateLong.Size = New System.Drawing.Size(231, 22)
        Me.toolCurrentDateLong.Text = "Long Form (January 14, 1977)"
        '
        'toolCurrentDateShort
        '
        Me.toolCurrentDateShort.Name = "toolCurrentDateShort"
        Me.toolCurrentDateShort.Size = New System.Drawing.Size(231, 22)
        Me.toolCurrentDateShort.Text = "Short Form (1977-Jan-14)"
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.Image = CType(resources.GetObject("CustomerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.CustomerToolStripMenuItem.Text = "All Data Fields..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(196, 6)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 218)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(377, 61)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Text surrounded by brackets (eg., [Address]) will be replaced with client-specifi" & _
            "c information from the database when the label is printed."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNumber
        '
        Me.txtNumber.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumber.Location = New System.Drawing.Point(466, 99)
        Me.txtNumber.MaxLength = 50
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(80, 21)
        Me.txtNumber.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(401, 103)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Number"
        '
        'txtType
        '
        Me.txtType.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtType.Location = New System.Drawing.Point(466, 141)
        Me.txtType.MaxLength = 50
        Me.txtType.Name = "txtType"
        Me.txtType.Size = New System.Drawing.Size(209, 21)
        Me.txtType.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(401, 145)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Type"
        '
        'txtSideMargin
        '
        Me.txtSideMargin.Location = New System.Drawing.Point(611, 304)
        Me.txtSideMargin.MaxLength = 50
        Me.txtSideMargin.Name = "txtSideMargin"
        Me.txtSideMargin.Size = New System.Drawing.Size(67, 21)
        Me.txtSideMargin.TabIndex = 20
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(505, 308)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Side Margin (Inches)"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTopMargin
        '
        Me.txtTopMargin.Location = New System.Drawing.Point(611, 338)
        Me.txtTopMargin.MaxLength = 50
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.Size = New System.Drawing.Size(67, 21)
        Me.txtTopMargin.TabIndex = 22
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(507, 342)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Top Margin (Inches)"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLabelHeight
        '
        Me.txtLabelHeight.Location = New System.Drawing.Point(434, 374)
        Me.txtLabelHeight.MaxLength = 50
        Me.txtLabelHeight.Name = "txtLabelHeight"
        Me.txtLabelHeight.Size = New System.Drawing.Size(66, 21)
        Me.txtLabelHeight.TabIndex = 16
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(325, 378)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(109, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Label Height (Inches)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLabelWidth
        '
        Me.txtLabelWidth.Location = New System.Drawing.Point(434, 409)
        Me.txtLabelWidth.MaxLength = 50
        Me.txtLabelWidth.Name = "txtLabelWidth"
        Me.txtLabelWidth.Size = New System.Drawing.Size(66, 21)
        Me.txtLabelWidth.TabIndex = 18
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(328, 413)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Label Width (Inches)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumCols
        '
        Me.txtNumCols.Location = New System.Drawing.Point(434, 304)
        Me.txtNumCols.MaxLength = 50
        Me.txtNumCols.Name = "txtNumCols"
        Me.txtNumCols.Size = New System.Drawing.Size(66, 21)
        Me.txtNumCols.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(384, 308)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "# Across"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumRows
        '
        Me.txtNumRows.Location = New System.Drawing.Point(434, 339)
        Me.txtNumRows.MaxLength = 50
        Me.txtNumRows.Name = "txtNumRows"
        Me.txtNumRows.Size = New System.Drawing.Size(66, 21)
        Me.txtNumRows.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(389, 343)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(45, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "# Down"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtHorizontalPitch
        '
        Me.txtHorizontalPitch.Location = New System.Drawing.Point(611, 372)
        Me.txtHorizontalPitch.MaxLength = 50
        Me.txtHorizontalPitch.Name = "txtHorizontalPitch"
        Me.txtHorizontalPitch.Size = New System.Drawing.Size(66, 21)
        Me.txtHorizontalPitch.TabIndex = 24
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(529, 376)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 23
        Me.Label10.Text = "Horizontal Pitch"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtVerticalPitch
        '
        Me.txtVerticalPitch.Location = New System.Drawing.Point(611, 406)
        Me.txtVerticalPitch.MaxLength = 50
        Me.txtVerticalPitch.Name = "txtVerticalPitch"
        Me.txtVerticalPitch.Size = New System.Drawing.Size(66, 21)
        Me.txtVerticalPitch.TabIndex = 26
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(542, 410)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Vertical Pitch"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 286)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(303, 156)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'richTextBox
        '
        Me.richTextBox.AcceptsTab = True
        Me.richTextBox.AutoWordSelection = True
        Me.richTextBox.BackColor = System.Drawing.Color.White
        Me.richTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richTextBox.DetectUrls = False
        Me.richTextBox.EnableAutoDragDrop = True
        Me.richTextBox.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.richTextBox.ForeColor = System.Drawing.Color.Black
        Me.richTextBox.Location = New System.Drawing.Point(10, 57)
        Me.richTextBox.Name = "richTextBox"
        Me.richTextBox.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.richTextBox.Size = New System.Drawing.Size(373, 165)
        Me.richTextBox.TabIndex = 2
        Me.richTextBox.TabStop = False
        Me.richTextBox.Text = ""
        '
        'FontDialog1
        '
        Me.FontDialog1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontDialog1.FontMustExist = True
        Me.FontDialog1.ShowColor = True
        '
        'frmMailingLabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(700, 528)
        Me.Controls.Add(Me.richTextBox)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.txtVerticalPitch)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtHorizontalPitch)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtNumRows)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtNumCols)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLabelWidth)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtLabelHeight)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtTopMargin)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtSideMargin)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtNumber)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtCategory)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMailingLabel"
        Me.ShowInTaskbar = True
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Label Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblStatusDescr As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtCategory As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnDynamicField As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastNameFirstNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UndoTypingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoTypingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmailAddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvinceStateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostCodeToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelephoneToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellularToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AgentBrokerageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CcityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProvinceStateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CountryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostCodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TelephoneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FaxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CellularToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSideMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtLabelHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtLabelWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtNumCols As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtNumRows As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtHorizontalPitch As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVerticalPitch As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents richTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents toolBold As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolFont As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolItalics As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolUnderline As System.Windows.Forms.ToolStripButton
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents toolAlignmentCenter As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolAlignLeft As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolAlignRight As System.Windows.Forms.ToolStripButton
    Friend WithEvents CurrentDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCurrentDateLong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCurrentDateShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCustomFields As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Address2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployerCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
