<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommissionRates
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim UiComboBoxItem1 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CommissionRates))
        Dim UiComboBoxItem2 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem3 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Dim UiComboBoxItem4 As Janus.Windows.EditControls.UIComboBoxItem = New Janus.Windows.EditControls.UIComboBoxItem()
        Me.cboCommissionCurrency = New Janus.Windows.EditControls.UIComboBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.panelFlatRate = New System.Windows.Forms.Panel()
        Me.cboFlatRateFee = New Janus.Windows.EditControls.UIComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFlatRateFee = New System.Windows.Forms.TextBox()
        Me.panelTieredRate = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTier2Rate = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTier1Ceiling = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtTier1Rate = New System.Windows.Forms.TextBox()
        Me.panelFixedRate = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFixedRate = New System.Windows.Forms.TextBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.optFlatRate = New System.Windows.Forms.RadioButton()
        Me.optTieredRate = New System.Windows.Forms.RadioButton()
        Me.optFixedRate = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox8.SuspendLayout()
        Me.panelFlatRate.SuspendLayout()
        Me.panelTieredRate.SuspendLayout()
        Me.panelFixedRate.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboCommissionCurrency
        '
        Me.cboCommissionCurrency.BackColor = System.Drawing.Color.White
        Me.cboCommissionCurrency.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboCommissionCurrency.DropListFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCommissionCurrency.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCommissionCurrency.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        UiComboBoxItem1.FormatStyle.Alpha = 0
        UiComboBoxItem1.Image = CType(resources.GetObject("UiComboBoxItem1.Image"), System.Drawing.Image)
        UiComboBoxItem1.Text = "Canadian Dollar"
        UiComboBoxItem2.FormatStyle.Alpha = 0
        UiComboBoxItem2.Image = CType(resources.GetObject("UiComboBoxItem2.Image"), System.Drawing.Image)
        UiComboBoxItem2.Text = "US Dollar"
        Me.cboCommissionCurrency.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem1, UiComboBoxItem2})
        Me.cboCommissionCurrency.Location = New System.Drawing.Point(18, 55)
        Me.cboCommissionCurrency.Name = "cboCommissionCurrency"
        Me.cboCommissionCurrency.Size = New System.Drawing.Size(150, 21)
        Me.cboCommissionCurrency.TabIndex = 0
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox8.Controls.Add(Me.panelFlatRate)
        Me.GroupBox8.Controls.Add(Me.panelTieredRate)
        Me.GroupBox8.Controls.Add(Me.panelFixedRate)
        Me.GroupBox8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(266, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(314, 154)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Configure"
        '
        'panelFlatRate
        '
        Me.panelFlatRate.Controls.Add(Me.cboFlatRateFee)
        Me.panelFlatRate.Controls.Add(Me.Label5)
        Me.panelFlatRate.Controls.Add(Me.txtFlatRateFee)
        Me.panelFlatRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelFlatRate.Location = New System.Drawing.Point(6, 20)
        Me.panelFlatRate.Name = "panelFlatRate"
        Me.panelFlatRate.Size = New System.Drawing.Size(302, 128)
        Me.panelFlatRate.TabIndex = 10
        Me.panelFlatRate.Visible = False
        '
        'cboFlatRateFee
        '
        Me.cboFlatRateFee.BackColor = System.Drawing.Color.White
        Me.cboFlatRateFee.ComboStyle = Janus.Windows.EditControls.ComboStyle.DropDownList
        Me.cboFlatRateFee.DropListFont = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFlatRateFee.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFlatRateFee.ImageHorizontalAlignment = Janus.Windows.EditControls.ImageHorizontalAlignment.Far
        UiComboBoxItem3.FormatStyle.Alpha = 0
        UiComboBoxItem3.Image = CType(resources.GetObject("UiComboBoxItem3.Image"), System.Drawing.Image)
        UiComboBoxItem3.Text = "Canadian Dollar"
        UiComboBoxItem4.FormatStyle.Alpha = 0
        UiComboBoxItem4.Image = CType(resources.GetObject("UiComboBoxItem4.Image"), System.Drawing.Image)
        UiComboBoxItem4.Text = "US Dollar"
        Me.cboFlatRateFee.Items.AddRange(New Janus.Windows.EditControls.UIComboBoxItem() {UiComboBoxItem3, UiComboBoxItem4})
        Me.cboFlatRateFee.Location = New System.Drawing.Point(145, 48)
        Me.cboFlatRateFee.Name = "cboFlatRateFee"
        Me.cboFlatRateFee.Size = New System.Drawing.Size(150, 21)
        Me.cboFlatRateFee.TabIndex = 2
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Flat Rate Fee:"
        '
        'txtFlatRateFee
        '
        Me.txtFlatRateFee.Location = New System.Drawing.Point(83, 48)
        Me.txtFlatRateFee.Name = "txtFlatRateFee"
        Me.txtFlatRateFee.Size = New System.Drawing.Size(55, 21)
        Me.txtFlatRateFee.TabIndex = 0
        Me.txtFlatRateFee.Tag = "Flat Rate Fee"
        Me.txtFlatRateFee.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panelTieredRate
        '
        Me.panelTieredRate.Controls.Add(Me.Label6)
        Me.panelTieredRate.Controls.Add(Me.cboCommissionCurrency)
        Me.panelTieredRate.Controls.Add(Me.Label3)
        Me.panelTieredRate.Controls.Add(Me.txtTier2Rate)
        Me.panelTieredRate.Controls.Add(Me.Label2)
        Me.panelTieredRate.Controls.Add(Me.txtTier1Ceiling)
        Me.panelTieredRate.Controls.Add(Me.Label1)
        Me.panelTieredRate.Controls.Add(Me.txtTier1Rate)
        Me.panelTieredRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelTieredRate.Location = New System.Drawing.Point(6, 20)
        Me.panelTieredRate.Name = "panelTieredRate"
        Me.panelTieredRate.Size = New System.Drawing.Size(302, 128)
        Me.panelTieredRate.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(266, 59)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(18, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(232, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "of the remaining balance of the final sale price."
        '
        'txtTier2Rate
        '
        Me.txtTier2Rate.Location = New System.Drawing.Point(207, 55)
        Me.txtTier2Rate.Name = "txtTier2Rate"
        Me.txtTier2Rate.Size = New System.Drawing.Size(55, 21)
        Me.txtTier2Rate.TabIndex = 5
        Me.txtTier2Rate.Tag = "Second tier rate"
        Me.txtTier2Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(175, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "plus"
        '
        'txtTier1Ceiling
        '
        Me.txtTier1Ceiling.Location = New System.Drawing.Point(152, 21)
        Me.txtTier1Ceiling.Name = "txtTier1Ceiling"
        Me.txtTier1Ceiling.Size = New System.Drawing.Size(131, 21)
        Me.txtTier1Ceiling.TabIndex = 2
        Me.txtTier1Ceiling.Tag = "First Tier Ceiling"
        Me.txtTier1Ceiling.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(76, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "% of the first"
        '
        'txtTier1Rate
        '
        Me.txtTier1Rate.Location = New System.Drawing.Point(18, 21)
        Me.txtTier1Rate.Name = "txtTier1Rate"
        Me.txtTier1Rate.Size = New System.Drawing.Size(55, 21)
        Me.txtTier1Rate.TabIndex = 0
        Me.txtTier1Rate.Tag = "First tier rate"
        Me.txtTier1Rate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'panelFixedRate
        '
        Me.panelFixedRate.Controls.Add(Me.Label8)
        Me.panelFixedRate.Controls.Add(Me.txtFixedRate)
        Me.panelFixedRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.panelFixedRate.Location = New System.Drawing.Point(6, 20)
        Me.panelFixedRate.Name = "panelFixedRate"
        Me.panelFixedRate.Size = New System.Drawing.Size(302, 128)
        Me.panelFixedRate.TabIndex = 9
        Me.panelFixedRate.Visible = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(92, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(189, 30)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "% of the final sale price for this client && property."
        '
        'txtFixedRate
        '
        Me.txtFixedRate.Location = New System.Drawing.Point(32, 47)
        Me.txtFixedRate.Name = "txtFixedRate"
        Me.txtFixedRate.Size = New System.Drawing.Size(55, 21)
        Me.txtFixedRate.TabIndex = 0
        Me.txtFixedRate.Tag = "Fixed Rate"
        Me.txtFixedRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox7.Controls.Add(Me.optFlatRate)
        Me.GroupBox7.Controls.Add(Me.optTieredRate)
        Me.GroupBox7.Controls.Add(Me.optFixedRate)
        Me.GroupBox7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(5, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(249, 154)
        Me.GroupBox7.TabIndex = 6
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Remuneration Type"
        '
        'optFlatRate
        '
        Me.optFlatRate.AutoSize = True
        Me.optFlatRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFlatRate.ForeColor = System.Drawing.Color.Black
        Me.optFlatRate.Location = New System.Drawing.Point(19, 115)
        Me.optFlatRate.Name = "optFlatRate"
        Me.optFlatRate.Size = New System.Drawing.Size(146, 17)
        Me.optFlatRate.TabIndex = 2
        Me.optFlatRate.Text = "Flat Rate / One-Time Fee"
        Me.ToolTip1.SetToolTip(Me.optFlatRate, "Flat Rate Fee (eg., $5000)")
        Me.optFlatRate.UseVisualStyleBackColor = True
        '
        'optTieredRate
        '
        Me.optTieredRate.AutoSize = True
        Me.optTieredRate.Checked = True
        Me.optTieredRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTieredRate.ForeColor = System.Drawing.Color.Black
        Me.optTieredRate.Location = New System.Drawing.Point(19, 27)
        Me.optTieredRate.Name = "optTieredRate"
        Me.optTieredRate.Size = New System.Drawing.Size(81, 17)
        Me.optTieredRate.TabIndex = 1
        Me.optTieredRate.TabStop = True
        Me.optTieredRate.Text = "Tiered Rate"
        Me.ToolTip1.SetToolTip(Me.optTieredRate, "Tiered Rate Remuneration (eg., 3.5% of first $100,000 + 1.5% of the remainder)")
        Me.optTieredRate.UseVisualStyleBackColor = True
        '
        'optFixedRate
        '
        Me.optFixedRate.AutoSize = True
        Me.optFixedRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFixedRate.ForeColor = System.Drawing.Color.Black
        Me.optFixedRate.Location = New System.Drawing.Point(19, 71)
        Me.optFixedRate.Name = "optFixedRate"
        Me.optFixedRate.Size = New System.Drawing.Size(77, 17)
        Me.optFixedRate.TabIndex = 0
        Me.optFixedRate.Text = "Fixed Rate"
        Me.ToolTip1.SetToolTip(Me.optFixedRate, "Fixed Rate Remuneration (eg., 5.25% of closing price)")
        Me.optFixedRate.UseVisualStyleBackColor = True
        '
        'CommissionRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.GroupBox7)
        Me.Name = "CommissionRates"
        Me.Size = New System.Drawing.Size(587, 165)
        Me.GroupBox8.ResumeLayout(False)
        Me.panelFlatRate.ResumeLayout(False)
        Me.panelFlatRate.PerformLayout()
        Me.panelTieredRate.ResumeLayout(False)
        Me.panelTieredRate.PerformLayout()
        Me.panelFixedRate.ResumeLayout(False)
        Me.panelFixedRate.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cboCommissionCurrency As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents panelTieredRate As System.Windows.Forms.Panel
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents optFlatRate As System.Windows.Forms.RadioButton
    Friend WithEvents optTieredRate As System.Windows.Forms.RadioButton
    Friend WithEvents optFixedRate As System.Windows.Forms.RadioButton
    Friend WithEvents txtTier1Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtTier1Ceiling As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTier2Rate As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents panelFlatRate As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtFlatRateFee As System.Windows.Forms.TextBox
    Friend WithEvents panelFixedRate As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFixedRate As System.Windows.Forms.TextBox
    Friend WithEvents cboFlatRateFee As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
