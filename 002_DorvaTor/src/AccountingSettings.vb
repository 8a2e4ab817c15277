''' <summary>
''' Holds four tax rates as plain Doubles: one GST rate and one provincial or state rate for
''' expenses, and the same pair for income.
''' </summary>
Public Class AccountingSettings

	''' <summary>
	''' Setters store any Double as given, with no range check, and each rate is 0 until assigned.
	''' </summary>
	Private mdblExpenseGSTRate As Double
	Private mdblExpenseProvStateTaxRate As Double
	Private mdblIncomeGSTRate As Double
	Private mdblIncomeProvStateTaxRate As Double

	Public Property ExpenseGSTRate() As Double
		Get
			Return mdblExpenseGSTRate
		End Get
		Set(ByVal value As Double)
			mdblExpenseGSTRate = value
		End Set
	End Property

	Public Property ExpenseProvStateTaxRate() As Double
		Get
			Return mdblExpenseProvStateTaxRate
		End Get
		Set(ByVal value As Double)
			mdblExpenseProvStateTaxRate = value
		End Set
	End Property

	Public Property IncomeGSTRate() As Double
		Get
			Return mdblIncomeGSTRate
		End Get
		Set(ByVal value As Double)
			mdblIncomeGSTRate = value
		End Set
	End Property

	Public Property IncomeProvStateTaxRate() As Double
		Get
			Return mdblIncomeProvStateTaxRate
		End Get
		Set(ByVal value As Double)
			mdblIncomeProvStateTaxRate = value
		End Set
	End Property

End Class
