<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMortgageCalculator
    Inherits System.Windows.Forms.Form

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
        Me.lblPrincipal = New System.Windows.Forms.Label
        Me.calcPrincipal = New Calculator.CalculatorBox
        Me.lblRate = New System.Windows.Forms.Label
        Me.calcRate = New Calculator.CalculatorBox
        Me.lblYears = New System.Windows.Forms.Label
        Me.calcYears = New Calculator.CalculatorBox
        Me.lblFrequency = New System.Windows.Forms.Label
        Me.cboFrequency = New System.Windows.Forms.ComboBox
        Me.btnCalculate = New System.Windows.Forms.Button
        Me.lblPayment = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblPrincipal
        '
        Me.lblPrincipal.Location = New System.Drawing.Point(12, 15)
        Me.lblPrincipal.Name = "lblPrincipal"
        Me.lblPrincipal.Size = New System.Drawing.Size(130, 20)
        Me.lblPrincipal.Text = "Loan amount:"
        '
        'calcPrincipal
        '
        Me.calcPrincipal.Location = New System.Drawing.Point(148, 12)
        Me.calcPrincipal.Name = "calcPrincipal"
        Me.calcPrincipal.Size = New System.Drawing.Size(150, 21)
        Me.calcPrincipal.TabIndex = 0
        '
        'lblRate
        '
        Me.lblRate.Location = New System.Drawing.Point(12, 45)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Size = New System.Drawing.Size(130, 20)
        Me.lblRate.Text = "Interest rate (% a year):"
        '
        'calcRate
        '
        Me.calcRate.Location = New System.Drawing.Point(148, 42)
        Me.calcRate.Name = "calcRate"
        Me.calcRate.Size = New System.Drawing.Size(150, 21)
        Me.calcRate.TabIndex = 1
        '
        'lblYears
        '
        Me.lblYears.Location = New System.Drawing.Point(12, 75)
        Me.lblYears.Name = "lblYears"
        Me.lblYears.Size = New System.Drawing.Size(130, 20)
        Me.lblYears.Text = "Amortization (years):"
        '
        'calcYears
        '
        Me.calcYears.Location = New System.Drawing.Point(148, 72)
        Me.calcYears.Name = "calcYears"
        Me.calcYears.Size = New System.Drawing.Size(150, 21)
        Me.calcYears.TabIndex = 2
        '
        'lblFrequency
        '
        Me.lblFrequency.Location = New System.Drawing.Point(12, 105)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(130, 20)
        Me.lblFrequency.Text = "Payments:"
        '
        'cboFrequency
        '
        Me.cboFrequency.Location = New System.Drawing.Point(148, 102)
        Me.cboFrequency.Name = "cboFrequency"
        Me.cboFrequency.Size = New System.Drawing.Size(150, 21)
        Me.cboFrequency.TabIndex = 3
        Me.cboFrequency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnCalculate
        '
        Me.btnCalculate.Location = New System.Drawing.Point(148, 135)
        Me.btnCalculate.Name = "btnCalculate"
        Me.btnCalculate.Size = New System.Drawing.Size(75, 23)
        Me.btnCalculate.TabIndex = 4
        Me.btnCalculate.Text = "Calculate"
        Me.btnCalculate.UseVisualStyleBackColor = True
        '
        'lblPayment
        '
        Me.lblPayment.Location = New System.Drawing.Point(12, 170)
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Size = New System.Drawing.Size(286, 20)
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(223, 200)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmMortgageCalculator
        '
        Me.AcceptButton = Me.btnCalculate
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(310, 235)
        Me.Controls.Add(Me.lblPrincipal)
        Me.Controls.Add(Me.calcPrincipal)
        Me.Controls.Add(Me.lblRate)
        Me.Controls.Add(Me.calcRate)
        Me.Controls.Add(Me.lblYears)
        Me.Controls.Add(Me.calcYears)
        Me.Controls.Add(Me.lblFrequency)
        Me.Controls.Add(Me.cboFrequency)
        Me.Controls.Add(Me.btnCalculate)
        Me.Controls.Add(Me.lblPayment)
        Me.Controls.Add(Me.btnClose)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmMortgageCalculator"
        Me.Text = "Mortgage Payment Calculator"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblPrincipal As System.Windows.Forms.Label
    Friend WithEvents calcPrincipal As Calculator.CalculatorBox
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents calcRate As Calculator.CalculatorBox
    Friend WithEvents lblYears As System.Windows.Forms.Label
    Friend WithEvents calcYears As Calculator.CalculatorBox
    Friend WithEvents lblFrequency As System.Windows.Forms.Label
    Friend WithEvents cboFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents btnCalculate As System.Windows.Forms.Button
    Friend WithEvents lblPayment As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
End Class
