<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMasterClientTask
    Inherits dlgBaseDialog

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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblRealRemindType = New System.Windows.Forms.Label()
        Me.cboRealRemindType = New System.Windows.Forms.ComboBox()
        Me.lblTaskType = New System.Windows.Forms.Label()
        Me.cboTaskType = New System.Windows.Forms.ComboBox()
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblPriority = New System.Windows.Forms.Label()
        Me.cboPriority = New System.Windows.Forms.ComboBox()
        Me.lblSeverity = New System.Windows.Forms.Label()
        Me.cboSeverity = New System.Windows.Forms.ComboBox()
        Me.chkIncludeReminder = New System.Windows.Forms.CheckBox()
        Me.chkIncludeScheduleItem = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Task Name"
        '
        'txtName
        '
        Me.txtName.MaxLength = 255
        Me.txtName.Location = New System.Drawing.Point(100, 12)
        Me.txtName.Size = New System.Drawing.Size(200, 21)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 0
        '
        'lblRealRemindType
        '
        Me.lblRealRemindType.AutoSize = True
        Me.lblRealRemindType.Location = New System.Drawing.Point(12, 42)
        Me.lblRealRemindType.Name = "lblRealRemindType"
        Me.lblRealRemindType.Text = "RealRemind Date"
        '
        'cboRealRemindType
        '
        Me.cboRealRemindType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboRealRemindType.Location = New System.Drawing.Point(100, 39)
        Me.cboRealRemindType.Size = New System.Drawing.Size(200, 21)
        Me.cboRealRemindType.Name = "cboRealRemindType"
        Me.cboRealRemindType.TabIndex = 1
        '
        'lblTaskType
        '
        Me.lblTaskType.AutoSize = True
        Me.lblTaskType.Location = New System.Drawing.Point(12, 69)
        Me.lblTaskType.Name = "lblTaskType"
        Me.lblTaskType.Text = "Task Type"
        '
        'cboTaskType
        '
        Me.cboTaskType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTaskType.Location = New System.Drawing.Point(100, 66)
        Me.cboTaskType.Size = New System.Drawing.Size(200, 21)
        Me.cboTaskType.Name = "cboTaskType"
        Me.cboTaskType.TabIndex = 2
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 96)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.MaxLength = 65535
        Me.txtDescr.Location = New System.Drawing.Point(100, 93)
        Me.txtDescr.Size = New System.Drawing.Size(200, 21)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.TabIndex = 3
        '
        'lblPriority
        '
        Me.lblPriority.AutoSize = True
        Me.lblPriority.Location = New System.Drawing.Point(12, 123)
        Me.lblPriority.Name = "lblPriority"
        Me.lblPriority.Text = "Priority"
        '
        'cboPriority
        '
        Me.cboPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPriority.Location = New System.Drawing.Point(100, 120)
        Me.cboPriority.Size = New System.Drawing.Size(200, 21)
        Me.cboPriority.Name = "cboPriority"
        Me.cboPriority.TabIndex = 4
        '
        'lblSeverity
        '
        Me.lblSeverity.AutoSize = True
        Me.lblSeverity.Location = New System.Drawing.Point(12, 150)
        Me.lblSeverity.Name = "lblSeverity"
        Me.lblSeverity.Text = "Severity"
        '
        'cboSeverity
        '
        Me.cboSeverity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSeverity.Location = New System.Drawing.Point(100, 147)
        Me.cboSeverity.Size = New System.Drawing.Size(200, 21)
        Me.cboSeverity.Name = "cboSeverity"
        Me.cboSeverity.TabIndex = 5
        '
        'chkIncludeReminder
        '
        Me.chkIncludeReminder.AutoSize = True
        Me.chkIncludeReminder.Text = "Include a Reminder"
        Me.chkIncludeReminder.Location = New System.Drawing.Point(100, 174)
        Me.chkIncludeReminder.Name = "chkIncludeReminder"
        Me.chkIncludeReminder.TabIndex = 6
        '
        'chkIncludeScheduleItem
        '
        Me.chkIncludeScheduleItem.AutoSize = True
        Me.chkIncludeScheduleItem.Text = "Include a Calendar Item"
        Me.chkIncludeScheduleItem.Location = New System.Drawing.Point(100, 201)
        Me.chkIncludeScheduleItem.Name = "chkIncludeScheduleItem"
        Me.chkIncludeScheduleItem.TabIndex = 7
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(160, 236)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 8
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(233, 236)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 9
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmMasterClientTask
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(312, 271)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.txtName, Me.lblRealRemindType, Me.cboRealRemindType, Me.lblTaskType, Me.cboTaskType, Me.lblDescr, Me.txtDescr, Me.lblPriority, Me.cboPriority, Me.lblSeverity, Me.cboSeverity, Me.chkIncludeReminder, Me.chkIncludeScheduleItem, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMasterClientTask"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblRealRemindType As System.Windows.Forms.Label
    Friend WithEvents cboRealRemindType As System.Windows.Forms.ComboBox
    Friend WithEvents lblTaskType As System.Windows.Forms.Label
    Friend WithEvents cboTaskType As System.Windows.Forms.ComboBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblPriority As System.Windows.Forms.Label
    Friend WithEvents cboPriority As System.Windows.Forms.ComboBox
    Friend WithEvents lblSeverity As System.Windows.Forms.Label
    Friend WithEvents cboSeverity As System.Windows.Forms.ComboBox
    Friend WithEvents chkIncludeReminder As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeScheduleItem As System.Windows.Forms.CheckBox
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
