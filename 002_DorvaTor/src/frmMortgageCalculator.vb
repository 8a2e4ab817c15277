''' <summary>
''' Tools > Mortgage Payment Calculator: the regular payment that pays off a loan over the
''' amortization period at the yearly interest rate, with payments made the chosen number of times
''' a year. The amounts are entered in calculator boxes.
''' </summary>
Public Class frmMortgageCalculator

    Private Sub frmMortgageCalculator_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        cboFrequency.Items.AddRange(New Object() {"Monthly", "Semi-monthly", "Bi-weekly", "Weekly"})
        cboFrequency.SelectedIndex = 0
    End Sub

    Private Sub btnCalculate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalculate.Click
        Dim PaymentsPerYear() As Integer = {12, 24, 26, 52}
        If calcPrincipal.Value <= 0 OrElse calcYears.Value <= 0 OrElse calcRate.Value < 0 Then
            lblPayment.Text = "Enter the loan amount, the interest rate and the amortization years."
            Exit Sub
        End If
        lblPayment.Text = "Payment: " & FormatCurrency(PaymentAmount(calcPrincipal.Value, calcRate.Value, calcYears.Value, PaymentsPerYear(cboFrequency.SelectedIndex)), 2)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Friend Shared Function PaymentAmount(ByVal Principal As Double, ByVal YearlyRatePercent As Double, ByVal Years As Double, ByVal PaymentsPerYear As Integer) As Double
        Dim NumPayments As Double = Years * PaymentsPerYear
        Dim PeriodRate As Double = YearlyRatePercent / 100 / PaymentsPerYear
        If PeriodRate = 0 Then Return Principal / NumPayments
        Return Principal * PeriodRate / (1 - Math.Pow(1 + PeriodRate, -NumPayments))
    End Function

End Class
