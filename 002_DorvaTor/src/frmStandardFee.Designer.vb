<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStandardFee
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
        Me.lblDescr = New System.Windows.Forms.Label()
        Me.txtDescr = New System.Windows.Forms.TextBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.chkIsPercentage = New System.Windows.Forms.CheckBox()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.cboAccount = New System.Windows.Forms.ComboBox()
        Me.lblSubAccount = New System.Windows.Forms.Label()
        Me.cboSubAccount = New System.Windows.Forms.ComboBox()
        Me.chkCreateExpenseEntry = New System.Windows.Forms.CheckBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Location = New System.Drawing.Point(12, 15)
        Me.lblName.Name = "lblName"
        Me.lblName.Text = "Fee Name"
        '
        'txtName
        '
        Me.txtName.MaxLength = 50
        Me.txtName.Location = New System.Drawing.Point(100, 12)
        Me.txtName.Size = New System.Drawing.Size(200, 21)
        Me.txtName.Name = "txtName"
        Me.txtName.TabIndex = 0
        '
        'lblDescr
        '
        Me.lblDescr.AutoSize = True
        Me.lblDescr.Location = New System.Drawing.Point(12, 42)
        Me.lblDescr.Name = "lblDescr"
        Me.lblDescr.Text = "Description"
        '
        'txtDescr
        '
        Me.txtDescr.MaxLength = 255
        Me.txtDescr.Location = New System.Drawing.Point(100, 39)
        Me.txtDescr.Size = New System.Drawing.Size(200, 21)
        Me.txtDescr.Name = "txtDescr"
        Me.txtDescr.TabIndex = 1
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(12, 69)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.MaxLength = 20
        Me.txtAmount.Location = New System.Drawing.Point(100, 66)
        Me.txtAmount.Size = New System.Drawing.Size(200, 21)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.TabIndex = 2
        '
        'chkIsPercentage
        '
        Me.chkIsPercentage.AutoSize = True
        Me.chkIsPercentage.Text = "Amount is a percentage of the gross"
        Me.chkIsPercentage.Location = New System.Drawing.Point(100, 93)
        Me.chkIsPercentage.Name = "chkIsPercentage"
        Me.chkIsPercentage.TabIndex = 3
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(12, 123)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Text = "Account"
        '
        'cboAccount
        '
        Me.cboAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccount.Location = New System.Drawing.Point(100, 120)
        Me.cboAccount.Size = New System.Drawing.Size(200, 21)
        Me.cboAccount.Name = "cboAccount"
        Me.cboAccount.TabIndex = 4
        '
        'lblSubAccount
        '
        Me.lblSubAccount.AutoSize = True
        Me.lblSubAccount.Location = New System.Drawing.Point(12, 150)
        Me.lblSubAccount.Name = "lblSubAccount"
        Me.lblSubAccount.Text = "Sub-Account"
        '
        'cboSubAccount
        '
        Me.cboSubAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubAccount.Location = New System.Drawing.Point(100, 147)
        Me.cboSubAccount.Size = New System.Drawing.Size(200, 21)
        Me.cboSubAccount.Name = "cboSubAccount"
        Me.cboSubAccount.TabIndex = 5
        '
        'chkCreateExpenseEntry
        '
        Me.chkCreateExpenseEntry.AutoSize = True
        Me.chkCreateExpenseEntry.Text = "Create an expense entry"
        Me.chkCreateExpenseEntry.Location = New System.Drawing.Point(100, 174)
        Me.chkCreateExpenseEntry.Name = "chkCreateExpenseEntry"
        Me.chkCreateExpenseEntry.TabIndex = 6
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(160, 209)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(233, 209)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmStandardFee
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(312, 244)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblName, Me.txtName, Me.lblDescr, Me.txtDescr, Me.lblAmount, Me.txtAmount, Me.chkIsPercentage, Me.lblAccount, Me.cboAccount, Me.lblSubAccount, Me.cboSubAccount, Me.chkCreateExpenseEntry, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmStandardFee"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescr As System.Windows.Forms.TextBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents chkIsPercentage As System.Windows.Forms.CheckBox
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents cboAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubAccount As System.Windows.Forms.Label
    Friend WithEvents cboSubAccount As System.Windows.Forms.ComboBox
    Friend WithEvents chkCreateExpenseEntry As System.Windows.Forms.CheckBox
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
