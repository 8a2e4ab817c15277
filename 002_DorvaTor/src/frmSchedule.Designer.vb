<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSchedule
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSchedule))
        Me.panelMain = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dtmEndTime = New System.Windows.Forms.DateTimePicker()
        Me.dtmStartTime = New System.Windows.Forms.DateTimePicker()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkIsDefault = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optUseEmployeeName = New System.Windows.Forms.RadioButton()
        Me.optUseCustomName = New System.Windows.Forms.RadioButton()
        Me.cboEmployees = New System.Windows.Forms.ComboBox()
        Me.txtCustomName = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.lblHintOrError = New System.Windows.Forms.Label()
        Me.panelMain.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelMain
        '
        Me.panelMain.BackColor = System.Drawing.Color.AliceBlue
        Me.panelMain.Controls.Add(Me.GroupBox2)
        Me.panelMain.Controls.Add(Me.GroupBox1)
        Me.panelMain.Location = New System.Drawing.Point(12, 12)
        Me.panelMain.Name = "panelMain"
        Me.panelMain.Size = New System.Drawing.Size(407, 254)
        Me.panelMain.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dtmEndTime)
        Me.GroupBox2.Controls.Add(Me.dtmStartTime)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chkIsDefault)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 123)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(381, 116)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Settings"
        '
        'dtmEndTime
        '
        Me.dtmEndTime.CustomFormat = "h:mm tt"
        Me.dtmEndTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmEndTime.Location = New System.Drawing.Point(118, 72)
        Me.dtmEndTime.Name = "dtmEndTime"
        Me.dtmEndTime.ShowUpDown = True
        Me.dtmEndTime.Size = New System.Drawing.Size(104, 21)
        Me.dtmEndTime.TabIndex = 3
        '
        'dtmStartTime
        '
        Me.dtmStartTime.CustomFormat = "h:mm tt"
        Me.dtmStartTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtmStartTime.Location = New System.Drawing.Point(118, 27)
        Me.dtmStartTime.Name = "dtmStartTime"
        Me.dtmStartTime.ShowUpDown = True
        Me.dtmStartTime.Size = New System.Drawing.Size(104, 21)
        Me.dtmStartTime.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(6, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Work Day Start Time"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(6, 76)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Work Day End Time"
        '
        'chkIsDefault
        '
        Me.chkIsDefault.AutoSize = True
        Me.chkIsDefault.Location = New System.Drawing.Point(269, 50)
        Me.chkIsDefault.Name = "chkIsDefault"
        Me.chkIsDefault.Size = New System.Drawing.Size(15, 14)
        Me.chkIsDefault.TabIndex = 5
        Me.chkIsDefault.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(279, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 83)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Show this Schedule automatically when the Schedule tab is loaded"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optUseEmployeeName)
        Me.GroupBox1.Controls.Add(Me.optUseCustomName)
        Me.GroupBox1.Controls.Add(Me.cboEmployees)
        Me.GroupBox1.Controls.Add(Me.txtCustomName)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(15, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(381, 105)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Schedule Name"
        '
        'optUseEmployeeName
        '
        Me.optUseEmployeeName.Appearance = System.Windows.Forms.Appearance.Button
        Me.optUseEmployeeName.CausesValidation = False
        Me.optUseEmployeeName.Checked = True
        Me.optUseEmployeeName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUseEmployeeName.Image = CType(resources.GetObject("optUseEmployeeName.Image"), System.Drawing.Image)
        Me.optUseEmployeeName.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.optUseEmployeeName.Location = New System.Drawing.Point(8, 23)
        Me.optUseEmployeeName.Name = "optUseEmployeeName"
        Me.optUseEmployeeName.Size = New System.Drawing.Size(131, 23)
        Me.optUseEmployeeName.TabIndex = 0
        Me.optUseEmployeeName.TabStop = True
        Me.optUseEmployeeName.Text = "Use Employee Name:"
        Me.optUseEmployeeName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUseEmployeeName.UseVisualStyleBackColor = True
        '
        'optUseCustomName
        '
        Me.optUseCustomName.Appearance = System.Windows.Forms.Appearance.Button
        Me.optUseCustomName.CausesValidation = False
        Me.optUseCustomName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optUseCustomName.Image = CType(resources.GetObject("optUseCustomName.Image"), System.Drawing.Image)
        Me.optUseCustomName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.optUseCustomName.Location = New System.Drawing.Point(8, 64)
        Me.optUseCustomName.Name = "optUseCustomName"
        Me.optUseCustomName.Size = New System.Drawing.Size(131, 23)
        Me.optUseCustomName.TabIndex = 2
        Me.optUseCustomName.Text = "Use Custom Name:"
        Me.optUseCustomName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.optUseCustomName.UseVisualStyleBackColor = True
        '
        'cboEmployees
        '
        Me.cboEmployees.BackColor = System.Drawing.Color.White
        Me.cboEmployees.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployees.ForeColor = System.Drawing.Color.Black
        Me.cboEmployees.FormattingEnabled = True
        Me.cboEmployees.Location = New System.Drawing.Point(152, 24)
        Me.cboEmployees.Name = "cboEmployees"
        Me.cboEmployees.Size = New System.Drawing.Size(193, 21)
        Me.cboEmployees.TabIndex = 1
        '
        'txtCustomName
        '
        Me.txtCustomName.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCustomName.Enabled = False
        Me.txtCustomName.ForeColor = System.Drawing.Color.Black
        Me.txtCustomName.Location = New System.Drawing.Point(152, 65)
        Me.txtCustomName.MaxLength = 40
        Me.txtCustomName.Name = "txtCustomName"
        Me.txtCustomName.Size = New System.Drawing.Size(193, 21)
        Me.txtCustomName.TabIndex = 3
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(273, 276)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 2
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
        '
        'lblHintOrError
        '
        Me.lblHintOrError.AutoEllipsis = True
        Me.lblHintOrError.BackColor = System.Drawing.Color.Transparent
        Me.lblHintOrError.ForeColor = System.Drawing.Color.Blue
        Me.lblHintOrError.Location = New System.Drawing.Point(12, 272)
        Me.lblHintOrError.Name = "lblHintOrError"
        Me.lblHintOrError.Size = New System.Drawing.Size(255, 34)
        Me.lblHintOrError.TabIndex = 1
        '
        'frmSchedule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.lblHintOrError)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.panelMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSchedule"
        Me.Text = "Add New Schedule"
        Me.panelMain.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelMain As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkIsDefault As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optUseEmployeeName As System.Windows.Forms.RadioButton
    Friend WithEvents optUseCustomName As System.Windows.Forms.RadioButton
    Friend WithEvents cboEmployees As System.Windows.Forms.ComboBox
    Friend WithEvents txtCustomName As System.Windows.Forms.TextBox
    Friend WithEvents dtmEndTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtmStartTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblHintOrError As System.Windows.Forms.Label

End Class
