<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLedgerEntry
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
        Me.lblPeriod = New System.Windows.Forms.Label()
        Me.cboPeriod = New System.Windows.Forms.ComboBox()
        Me.lblEntryDate = New System.Windows.Forms.Label()
        Me.dtpDate = New System.Windows.Forms.DateTimePicker()
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.cboAccount = New System.Windows.Forms.ComboBox()
        Me.lblSubAccount = New System.Windows.Forms.Label()
        Me.cboSubAccount = New System.Windows.Forms.ComboBox()
        Me.lblClient = New System.Windows.Forms.Label()
        Me.cboClient = New System.Windows.Forms.ComboBox()
        Me.lblEffort = New System.Windows.Forms.Label()
        Me.cboEffort = New System.Windows.Forms.ComboBox()
        Me.lblAmount = New System.Windows.Forms.Label()
        Me.txtAmount = New System.Windows.Forms.TextBox()
        Me.lblGST = New System.Windows.Forms.Label()
        Me.txtGST = New System.Windows.Forms.TextBox()
        Me.lblProvStateTax = New System.Windows.Forms.Label()
        Me.txtProvStateTax = New System.Windows.Forms.TextBox()
        Me.lblCheckNum = New System.Windows.Forms.Label()
        Me.txtCheckNum = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblMemo = New System.Windows.Forms.Label()
        Me.txtMemo = New System.Windows.Forms.TextBox()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPeriod
        '
        Me.lblPeriod.AutoSize = True
        Me.lblPeriod.Location = New System.Drawing.Point(12, 15)
        Me.lblPeriod.Name = "lblPeriod"
        Me.lblPeriod.Text = "Period"
        '
        'cboPeriod
        '
        Me.cboPeriod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPeriod.Location = New System.Drawing.Point(110, 12)
        Me.cboPeriod.Name = "cboPeriod"
        Me.cboPeriod.Size = New System.Drawing.Size(250, 21)
        Me.cboPeriod.TabIndex = 0
        '
        'lblEntryDate
        '
        Me.lblEntryDate.AutoSize = True
        Me.lblEntryDate.Location = New System.Drawing.Point(12, 42)
        Me.lblEntryDate.Name = "lblEntryDate"
        Me.lblEntryDate.Text = "Entry Date"
        '
        'dtpDate
        '
        Me.dtpDate.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.dtpDate.Location = New System.Drawing.Point(110, 39)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(120, 21)
        Me.dtpDate.TabIndex = 1
        '
        'lblAccount
        '
        Me.lblAccount.AutoSize = True
        Me.lblAccount.Location = New System.Drawing.Point(12, 69)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Text = "Account"
        '
        'cboAccount
        '
        Me.cboAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccount.Location = New System.Drawing.Point(110, 66)
        Me.cboAccount.Name = "cboAccount"
        Me.cboAccount.Size = New System.Drawing.Size(250, 21)
        Me.cboAccount.TabIndex = 2
        '
        'lblSubAccount
        '
        Me.lblSubAccount.AutoSize = True
        Me.lblSubAccount.Location = New System.Drawing.Point(12, 96)
        Me.lblSubAccount.Name = "lblSubAccount"
        Me.lblSubAccount.Text = "Sub-Account"
        '
        'cboSubAccount
        '
        Me.cboSubAccount.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubAccount.Location = New System.Drawing.Point(110, 93)
        Me.cboSubAccount.Name = "cboSubAccount"
        Me.cboSubAccount.Size = New System.Drawing.Size(250, 21)
        Me.cboSubAccount.TabIndex = 3
        '
        'lblClient
        '
        Me.lblClient.AutoSize = True
        Me.lblClient.Location = New System.Drawing.Point(12, 123)
        Me.lblClient.Name = "lblClient"
        Me.lblClient.Text = "Client"
        '
        'cboClient
        '
        Me.cboClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboClient.Location = New System.Drawing.Point(110, 120)
        Me.cboClient.Name = "cboClient"
        Me.cboClient.Size = New System.Drawing.Size(250, 21)
        Me.cboClient.TabIndex = 4
        '
        'lblEffort
        '
        Me.lblEffort.AutoSize = True
        Me.lblEffort.Location = New System.Drawing.Point(12, 150)
        Me.lblEffort.Name = "lblEffort"
        Me.lblEffort.Text = "Effort"
        '
        'cboEffort
        '
        Me.cboEffort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEffort.Location = New System.Drawing.Point(110, 147)
        Me.cboEffort.Name = "cboEffort"
        Me.cboEffort.Size = New System.Drawing.Size(250, 21)
        Me.cboEffort.TabIndex = 5
        '
        'lblAmount
        '
        Me.lblAmount.AutoSize = True
        Me.lblAmount.Location = New System.Drawing.Point(12, 177)
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Text = "Amount"
        '
        'txtAmount
        '
        Me.txtAmount.Location = New System.Drawing.Point(110, 174)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Size = New System.Drawing.Size(120, 21)
        Me.txtAmount.TabIndex = 6
        '
        'lblGST
        '
        Me.lblGST.AutoSize = True
        Me.lblGST.Location = New System.Drawing.Point(12, 204)
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Text = "GST"
        '
        'txtGST
        '
        Me.txtGST.Location = New System.Drawing.Point(110, 201)
        Me.txtGST.Name = "txtGST"
        Me.txtGST.Size = New System.Drawing.Size(120, 21)
        Me.txtGST.TabIndex = 7
        '
        'lblProvStateTax
        '
        Me.lblProvStateTax.AutoSize = True
        Me.lblProvStateTax.Location = New System.Drawing.Point(12, 231)
        Me.lblProvStateTax.Name = "lblProvStateTax"
        Me.lblProvStateTax.Text = "Prov/State Tax"
        '
        'txtProvStateTax
        '
        Me.txtProvStateTax.Location = New System.Drawing.Point(110, 228)
        Me.txtProvStateTax.Name = "txtProvStateTax"
        Me.txtProvStateTax.Size = New System.Drawing.Size(120, 21)
        Me.txtProvStateTax.TabIndex = 8
        '
        'lblCheckNum
        '
        Me.lblCheckNum.AutoSize = True
        Me.lblCheckNum.Location = New System.Drawing.Point(12, 258)
        Me.lblCheckNum.Name = "lblCheckNum"
        Me.lblCheckNum.Text = "Check #"
        '
        'txtCheckNum
        '
        Me.txtCheckNum.MaxLength = 50
        Me.txtCheckNum.Location = New System.Drawing.Point(110, 255)
        Me.txtCheckNum.Name = "txtCheckNum"
        Me.txtCheckNum.Size = New System.Drawing.Size(120, 21)
        Me.txtCheckNum.TabIndex = 9
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(12, 285)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.MaxLength = 255
        Me.txtDescription.Location = New System.Drawing.Point(110, 282)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(250, 21)
        Me.txtDescription.TabIndex = 10
        '
        'lblMemo
        '
        Me.lblMemo.AutoSize = True
        Me.lblMemo.Location = New System.Drawing.Point(12, 312)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Text = "Memo"
        '
        'txtMemo
        '
        Me.txtMemo.Multiline = True
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.Location = New System.Drawing.Point(110, 309)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(250, 60)
        Me.txtMemo.TabIndex = 11
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(220, 376)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 12
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.CausesValidation = False
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(293, 376)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 13
        Me.Cancel_Button.Text = "Cancel"
        '
        'frmLedgerEntry
        '
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(372, 411)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.lblPeriod, Me.cboPeriod, Me.lblEntryDate, Me.dtpDate, Me.lblAccount, Me.cboAccount, Me.lblSubAccount, Me.cboSubAccount, Me.lblClient, Me.cboClient, Me.lblEffort, Me.cboEffort, Me.lblAmount, Me.txtAmount, Me.lblGST, Me.txtGST, Me.lblProvStateTax, Me.txtProvStateTax, Me.lblCheckNum, Me.txtCheckNum, Me.lblDescription, Me.txtDescription, Me.lblMemo, Me.txtMemo, Me.OK_Button, Me.Cancel_Button})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLedgerEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPeriod As System.Windows.Forms.Label
    Friend WithEvents cboPeriod As System.Windows.Forms.ComboBox
    Friend WithEvents lblEntryDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAccount As System.Windows.Forms.Label
    Friend WithEvents cboAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblSubAccount As System.Windows.Forms.Label
    Friend WithEvents cboSubAccount As System.Windows.Forms.ComboBox
    Friend WithEvents lblClient As System.Windows.Forms.Label
    Friend WithEvents cboClient As System.Windows.Forms.ComboBox
    Friend WithEvents lblEffort As System.Windows.Forms.Label
    Friend WithEvents cboEffort As System.Windows.Forms.ComboBox
    Friend WithEvents lblAmount As System.Windows.Forms.Label
    Friend WithEvents txtAmount As System.Windows.Forms.TextBox
    Friend WithEvents lblGST As System.Windows.Forms.Label
    Friend WithEvents txtGST As System.Windows.Forms.TextBox
    Friend WithEvents lblProvStateTax As System.Windows.Forms.Label
    Friend WithEvents txtProvStateTax As System.Windows.Forms.TextBox
    Friend WithEvents lblCheckNum As System.Windows.Forms.Label
    Friend WithEvents txtCheckNum As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblMemo As System.Windows.Forms.Label
    Friend WithEvents txtMemo As System.Windows.Forms.TextBox
    Public WithEvents OK_Button As System.Windows.Forms.Button
    Public WithEvents Cancel_Button As System.Windows.Forms.Button

End Class
