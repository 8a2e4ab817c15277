Partial Class frmEmailTemplate
    Inherits DorvaTor.dlgBaseDialog

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmailTemplate))
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnSendTestEmail = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnDynamicField = New System.Windows.Forms.ToolStripButton
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.lblStatusDescr = New System.Windows.Forms.ToolStripStatusLabel
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblName = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.lblDescr = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoTypingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoTypingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PasteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.FindReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.UnselectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InWebBrowserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SendTestEmailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BackgroundColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ForegroundColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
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
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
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
        Me.LineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.WebLinkToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontDialogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BoldToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalicToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnderlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SuperscriptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SubscruptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StrikeoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.FontIncreaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontDecreaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InsertIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveIndentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.OrderedListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UnorderedListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.htmlEditor = New Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl
        Me.optUseHTML = New System.Windows.Forms.RadioButton
        Me.optUsePlainText = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.txtEmailSubject = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblTemplateGroup = New System.Windows.Forms.Label
        Me.cboGroup = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnNewTemplateGroup = New System.Windows.Forms.Button
        Me.HTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnSendTestEmail, Me.ToolStripSeparator1, Me.btnDynamicField})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStrip1.Size = New System.Drawing.Size(651, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnSendTestEmail
        '
        Me.btnSendTestEmail.Image = CType(resources.GetObject("btnSendTestEmail.Image"), System.Drawing.Image)
        Me.btnSendTestEmail.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSendTestEmail.Name = "btnSendTestEmail"
        Me.btnSendTestEmail.Size = New System.Drawing.Size(102, 22)
        Me.btnSendTestEmail.Text = "Send Test Email"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnDynamicField
        '
        Me.btnDynamicField.Image = CType(resources.GetObject("btnDynamicField.Image"), System.Drawing.Image)
        Me.btnDynamicField.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDynamicField.Name = "btnDynamicField"
        Me.btnDynamicField.Size = New System.Drawing.Size(151, 22)
        Me.btnDynamicField.Text = "Insert Multiple Data Fields"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(484, 533)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(565, 533)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 16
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
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 568)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(651, 22)
        Me.StatusStrip1.TabIndex = 17
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(15, 65)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(81, 13)
        Me.lblName.TabIndex = 2
        Me.lblName.Text = "Template Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(99, 61)
        Me.txtName.MaxLength = 50
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(191, 21)
        Me.txtName.TabIndex = 3
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.BackColor = System.Drawing.Color.Transparent
        Me.lblDescr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescr.Location = New System.Drawing.Point(36, 100)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Size = New System.Drawing.Size(60, 13)
        Me.lblDescr.TabIndex = 4
        Me.lblDescr.Text = "Description"
        Me.lblDescr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtDescription
        '
        Me.txtDescription.Location = New System.Drawing.Point(99, 96)
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(191, 21)
        Me.txtDescription.TabIndex = 5
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.InsertToolStripMenuItem, Me.FormatToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(651, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenHTMLToolStripMenuItem, Me.SaveAsHTMLToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenHTMLToolStripMenuItem
        '
        Me.OpenHTMLToolStripMenuItem.Image = CType(resources.GetObject("OpenHTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OpenHTMLToolStripMenuItem.Name = "OpenHTMLToolStripMenuItem"
        Me.OpenHTMLToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.OpenHTMLToolStripMenuItem.Text = "Open HTML..."
        '
        'SaveAsHTMLToolStripMenuItem
        '
        Me.SaveAsHTMLToolStripMenuItem.Image = CType(resources.GetObject("SaveAsHTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SaveAsHTMLToolStripMenuItem.Name = "SaveAsHTMLToolStripMenuItem"
        Me.SaveAsHTMLToolStripMenuItem.Size = New System.Drawing.Size(165, 22)
        Me.SaveAsHTMLToolStripMenuItem.Text = "Save As HTML..."
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoTypingToolStripMenuItem, Me.RedoTypingToolStripMenuItem, Me.ToolStripMenuItem2, Me.CutToolStripMenuItem, Me.CopuToolStripMenuItem, Me.PasteToolStripMenuItem, Me.ToolStripSeparator2, Me.FindReplaceToolStripMenuItem, Me.ToolStripSeparator3, Me.UnselectToolStripMenuItem, Me.SelectAllToolStripMenuItem, Me.DeleteToolStripMenuItem, Me.HTMLToolStripMenuItem})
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
        'FindReplaceToolStripMenuItem
        '
        Me.FindReplaceToolStripMenuItem.Image = CType(resources.GetObject("FindReplaceToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FindReplaceToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FindReplaceToolStripMenuItem.Name = "FindReplaceToolStripMenuItem"
        Me.FindReplaceToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.FindReplaceToolStripMenuItem.Text = "Find && Replace..."
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(180, 6)
        '
        'UnselectToolStripMenuItem
        '
        Me.UnselectToolStripMenuItem.Name = "UnselectToolStripMenuItem"
        Me.UnselectToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.UnselectToolStripMenuItem.Text = "Unselect"
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Image = CType(resources.GetObject("DeleteToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DeleteToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InWebBrowserToolStripMenuItem, Me.SendTestEmailToolStripMenuItem, Me.BackgroundColorToolStripMenuItem, Me.ForegroundColorToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'InWebBrowserToolStripMenuItem
        '
        Me.InWebBrowserToolStripMenuItem.Image = CType(resources.GetObject("InWebBrowserToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InWebBrowserToolStripMenuItem.Name = "InWebBrowserToolStripMenuItem"
        Me.InWebBrowserToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.InWebBrowserToolStripMenuItem.Text = "In Web Browser..."
        '
        'SendTestEmailToolStripMenuItem
        '
        Me.SendTestEmailToolStripMenuItem.Image = CType(resources.GetObject("SendTestEmailToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SendTestEmailToolStripMenuItem.Name = "SendTestEmailToolStripMenuItem"
        Me.SendTestEmailToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SendTestEmailToolStripMenuItem.Text = "Send Test Email"
        '
        'BackgroundColorToolStripMenuItem
        '
        Me.BackgroundColorToolStripMenuItem.Image = CType(resources.GetObject("BackgroundColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BackgroundColorToolStripMenuItem.Name = "BackgroundColorToolStripMenuItem"
        Me.BackgroundColorToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.BackgroundColorToolStripMenuItem.Text = "Background Color..."
        '
        'ForegroundColorToolStripMenuItem
        '
        Me.ForegroundColorToolStripMenuItem.Image = CType(resources.GetObject("ForegroundColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ForegroundColorToolStripMenuItem.Name = "ForegroundColorToolStripMenuItem"
        Me.ForegroundColorToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.ForegroundColorToolStripMenuItem.Text = "Foreground Color..."
        '
        'InsertToolStripMenuItem
        '
        Me.InsertToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ClientToolStripMenuItem, Me.AgentBrokerageToolStripMenuItem, Me.ToolStripMenuItem1, Me.CurrentDateToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.ToolStripSeparator4, Me.LineToolStripMenuItem, Me.TableToolStripMenuItem, Me.ToolStripMenuItem3, Me.WebLinkToolStripMenuItem, Me.ImageToolStripMenuItem})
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
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Text1ToolStripMenuItem, Me.Text2ToolStripMenuItem, Me.Text3ToolStripMenuItem, Me.Text4ToolStripMenuItem, Me.Text5ToolStripMenuItem, Me.Date1ToolStripMenuItem, Me.Date2ToolStripMenuItem, Me.Date3ToolStripMenuItem})
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(199, 22)
        Me.ToolStripMenuItem1.Text = "Custom Fields"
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
        'LineToolStripMenuItem
        '
        Me.LineToolStripMenuItem.Image = CType(resources.GetObject("LineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LineToolStripMenuItem.Name = "LineToolStripMenuItem"
        Me.LineToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.LineToolStripMenuItem.Text = "Line"
        '
        'TableToolStripMenuItem
        '
        Me.TableToolStripMenuItem.Image = CType(resources.GetObject("TableToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TableToolStripMenuItem.Name = "TableToolStripMenuItem"
        Me.TableToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.TableToolStripMenuItem.Text = "Table"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(199, 22)
        Me.ToolStripMenuItem3.Text = "Image"
        '
        'WebLinkToolStripMenuItem
        '
        Me.WebLinkToolStripMenuItem.Image = CType(resources.GetObject("WebLinkToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WebLinkToolStripMenuItem.Name = "WebLinkToolStripMenuItem"
        Me.WebLinkToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.WebLinkToolStripMenuItem.Text = "Web Link"
        '
        'ImageToolStripMenuItem
        '
        Me.ImageToolStripMenuItem.Image = CType(resources.GetObject("ImageToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ImageToolStripMenuItem.Name = "ImageToolStripMenuItem"
        Me.ImageToolStripMenuItem.Size = New System.Drawing.Size(199, 22)
        Me.ImageToolStripMenuItem.Text = "Web-based Image"
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontDialogToolStripMenuItem, Me.FontColorToolStripMenuItem, Me.ToolStripSeparator5, Me.NormalToolStripMenuItem, Me.BoldToolStripMenuItem, Me.ItalicToolStripMenuItem, Me.UnderlineToolStripMenuItem, Me.SuperscriptToolStripMenuItem, Me.SubscruptToolStripMenuItem, Me.StrikeoutToolStripMenuItem, Me.ToolStripSeparator6, Me.FontIncreaseToolStripMenuItem, Me.FontDecreaseToolStripMenuItem, Me.InsertIndentToolStripMenuItem, Me.RemoveIndentToolStripMenuItem, Me.ToolStripSeparator7, Me.OrderedListToolStripMenuItem, Me.UnorderedListToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FormatToolStripMenuItem.Text = "Format"
        '
        'FontDialogToolStripMenuItem
        '
        Me.FontDialogToolStripMenuItem.Image = CType(resources.GetObject("FontDialogToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontDialogToolStripMenuItem.Name = "FontDialogToolStripMenuItem"
        Me.FontDialogToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FontDialogToolStripMenuItem.Text = "Font Dialog"
        '
        'FontColorToolStripMenuItem
        '
        Me.FontColorToolStripMenuItem.Image = CType(resources.GetObject("FontColorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontColorToolStripMenuItem.Name = "FontColorToolStripMenuItem"
        Me.FontColorToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FontColorToolStripMenuItem.Text = "Font Color"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(156, 6)
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Image = CType(resources.GetObject("NormalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.NormalToolStripMenuItem.Text = "Normal"
        '
        'BoldToolStripMenuItem
        '
        Me.BoldToolStripMenuItem.Image = CType(resources.GetObject("BoldToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BoldToolStripMenuItem.Name = "BoldToolStripMenuItem"
        Me.BoldToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.BoldToolStripMenuItem.Text = "Bold"
        '
        'ItalicToolStripMenuItem
        '
        Me.ItalicToolStripMenuItem.Image = CType(resources.GetObject("ItalicToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ItalicToolStripMenuItem.Name = "ItalicToolStripMenuItem"
        Me.ItalicToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ItalicToolStripMenuItem.Text = "Italic"
        '
        'UnderlineToolStripMenuItem
        '
        Me.UnderlineToolStripMenuItem.Image = CType(resources.GetObject("UnderlineToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UnderlineToolStripMenuItem.Name = "UnderlineToolStripMenuItem"
        Me.UnderlineToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.UnderlineToolStripMenuItem.Text = "Underline"
        '
        'SuperscriptToolStripMenuItem
        '
        Me.SuperscriptToolStripMenuItem.Image = CType(resources.GetObject("SuperscriptToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SuperscriptToolStripMenuItem.Name = "SuperscriptToolStripMenuItem"
        Me.SuperscriptToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SuperscriptToolStripMenuItem.Text = "Superscript"
        '
        'SubscruptToolStripMenuItem
        '
        Me.SubscruptToolStripMenuItem.Image = CType(resources.GetObject("SubscruptToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SubscruptToolStripMenuItem.Name = "SubscruptToolStripMenuItem"
        Me.SubscruptToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.SubscruptToolStripMenuItem.Text = "Subscript"
        '
        'StrikeoutToolStripMenuItem
        '
        Me.StrikeoutToolStripMenuItem.Image = CType(resources.GetObject("StrikeoutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.StrikeoutToolStripMenuItem.Name = "StrikeoutToolStripMenuItem"
        Me.StrikeoutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.StrikeoutToolStripMenuItem.Text = "Strikeout"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(156, 6)
        '
        'FontIncreaseToolStripMenuItem
        '
        Me.FontIncreaseToolStripMenuItem.Image = CType(resources.GetObject("FontIncreaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontIncreaseToolStripMenuItem.Name = "FontIncreaseToolStripMenuItem"
        Me.FontIncreaseToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FontIncreaseToolStripMenuItem.Text = "Font Increase"
        '
        'FontDecreaseToolStripMenuItem
        '
        Me.FontDecreaseToolStripMenuItem.Image = CType(resources.GetObject("FontDecreaseToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FontDecreaseToolStripMenuItem.Name = "FontDecreaseToolStripMenuItem"
        Me.FontDecreaseToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.FontDecreaseToolStripMenuItem.Text = "Font Decrease"
        '
        'InsertIndentToolStripMenuItem
        '
        Me.InsertIndentToolStripMenuItem.Image = CType(resources.GetObject("InsertIndentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InsertIndentToolStripMenuItem.Name = "InsertIndentToolStripMenuItem"
        Me.InsertIndentToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.InsertIndentToolStripMenuItem.Text = "Insert Indent"
        '
        'RemoveIndentToolStripMenuItem
        '
        Me.RemoveIndentToolStripMenuItem.Image = CType(resources.GetObject("RemoveIndentToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RemoveIndentToolStripMenuItem.Name = "RemoveIndentToolStripMenuItem"
        Me.RemoveIndentToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.RemoveIndentToolStripMenuItem.Text = "Remove Indent"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(156, 6)
        '
        'OrderedListToolStripMenuItem
        '
        Me.OrderedListToolStripMenuItem.Image = CType(resources.GetObject("OrderedListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OrderedListToolStripMenuItem.Name = "OrderedListToolStripMenuItem"
        Me.OrderedListToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.OrderedListToolStripMenuItem.Text = "Ordered List"
        '
        'UnorderedListToolStripMenuItem
        '
        Me.UnorderedListToolStripMenuItem.Image = CType(resources.GetObject("UnorderedListToolStripMenuItem.Image"), System.Drawing.Image)
        Me.UnorderedListToolStripMenuItem.Name = "UnorderedListToolStripMenuItem"
        Me.UnorderedListToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.UnorderedListToolStripMenuItem.Text = "Unordered List"
        '
        'htmlEditor
        '
        Me.htmlEditor.AllowDrop = True
        Me.htmlEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.htmlEditor.AutoSize = True
        Me.htmlEditor.BodyFont = New Microsoft.ConsultingServices.HtmlEditor.HtmlFontProperty("Times New Roman", Microsoft.ConsultingServices.HtmlEditor.HtmlFontSize.Size3, False, False, False, False, False, False)
        Me.htmlEditor.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.htmlEditor.InnerText = Nothing
        Me.htmlEditor.Location = New System.Drawing.Point(-2, 169)
        Me.htmlEditor.Name = "htmlEditor"
        Me.htmlEditor.Size = New System.Drawing.Size(653, 351)
        Me.htmlEditor.TabIndex = 14
        Me.htmlEditor.ToolbarDock = System.Windows.Forms.DockStyle.Top
        Me.htmlEditor.ToolbarVisible = True
        '
        'optUseHTML
        '
        Me.optUseHTML.BackColor = System.Drawing.Color.Transparent
        Me.optUseHTML.Checked = True
        Me.optUseHTML.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUseHTML.Location = New System.Drawing.Point(111, 125)
        Me.optUseHTML.Name = "optUseHTML"
        Me.optUseHTML.Size = New System.Drawing.Size(84, 46)
        Me.optUseHTML.TabIndex = 12
        Me.optUseHTML.TabStop = True
        Me.optUseHTML.Text = "Use HTML"
        Me.optUseHTML.UseVisualStyleBackColor = False
        '
        'optUsePlainText
        '
        Me.optUsePlainText.BackColor = System.Drawing.Color.Transparent
        Me.optUsePlainText.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUsePlainText.Location = New System.Drawing.Point(0, 125)
        Me.optUsePlainText.Name = "optUsePlainText"
        Me.optUsePlainText.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
        Me.optUsePlainText.Size = New System.Drawing.Size(111, 46)
        Me.optUsePlainText.TabIndex = 11
        Me.optUsePlainText.Text = "Use Plain Text"
        Me.optUsePlainText.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(190, 125)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(461, 46)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Text surrounded by brackets (eg., [Address]) will be replaced with client-specifi" & _
            "c information from the database when the template is printed or emailed."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtEmailSubject
        '
        Me.txtEmailSubject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailSubject.Location = New System.Drawing.Point(387, 61)
        Me.txtEmailSubject.MaxLength = 100
        Me.txtEmailSubject.Name = "txtEmailSubject"
        Me.txtEmailSubject.Size = New System.Drawing.Size(252, 21)
        Me.txtEmailSubject.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(312, 65)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Email Subject"
        '
        'lblTemplateGroup
        '
        Me.lblTemplateGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTemplateGroup.AutoSize = True
        Me.lblTemplateGroup.BackColor = System.Drawing.Color.Transparent
        Me.lblTemplateGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTemplateGroup.Location = New System.Drawing.Point(299, 99)
        Me.lblTemplateGroup.Name = "lblTemplateGroup"
        Me.lblTemplateGroup.Size = New System.Drawing.Size(83, 13)
        Me.lblTemplateGroup.TabIndex = 8
        Me.lblTemplateGroup.Text = "Template Group"
        '
        'cboGroup
        '
        Me.cboGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboGroup.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboGroup.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboGroup.BackColor = System.Drawing.Color.White
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.ForeColor = System.Drawing.Color.Black
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(387, 97)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(217, 21)
        Me.cboGroup.TabIndex = 9
        Me.cboGroup.Tag = "Type"
        '
        'btnNewTemplateGroup
        '
        Me.btnNewTemplateGroup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNewTemplateGroup.ForeColor = System.Drawing.Color.Black
        Me.btnNewTemplateGroup.Location = New System.Drawing.Point(610, 96)
        Me.btnNewTemplateGroup.Name = "btnNewTemplateGroup"
        Me.btnNewTemplateGroup.Size = New System.Drawing.Size(29, 23)
        Me.btnNewTemplateGroup.TabIndex = 10
        Me.btnNewTemplateGroup.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnNewTemplateGroup, "Create New Template Group")
        Me.btnNewTemplateGroup.UseVisualStyleBackColor = True
        '
        'HTMLToolStripMenuItem
        '
        Me.HTMLToolStripMenuItem.Image = CType(resources.GetObject("HTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HTMLToolStripMenuItem.Name = "HTMLToolStripMenuItem"
        Me.HTMLToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.HTMLToolStripMenuItem.Text = "HTML..."
        '
        'frmEmailTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 590)
        Me.Controls.Add(Me.btnNewTemplateGroup)
        Me.Controls.Add(Me.cboGroup)
        Me.Controls.Add(Me.lblTemplateGroup)
        Me.Controls.Add(Me.txtEmailSubject)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optUsePlainText)
        Me.Controls.Add(Me.optUseHTML)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDescr)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.htmlEditor)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = True
        Me.Name = "frmEmailTemplate"
        Me.ShowInTaskbar = True
        Me.Text = "Template Editor"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
