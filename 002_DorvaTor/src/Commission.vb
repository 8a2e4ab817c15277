' Holds one commission configuration from COMMISSION_CONFIG: flags for tiered, fixed-rate and
' flat-fee modes, plus the ceiling, rates, fee and currency values those modes use. The first
' constructor names these columns for the base business object. The properties expose the values
' through ICommission, which is what CommissionCalculator reads when it computes amounts.
Imports System.Data.OleDb

Public Class Commission
	Inherits BusinessObject
	Implements ICommission


	Private Const TABLENAME As String = "COMMISSION_CONFIG"
	''' <summary>
	''' Three separate flags; nothing in this class keeps them mutually exclusive, so the reader of
	''' the object decides which mode applies.
	''' </summary>
	Private mblnIsTiered As Boolean
	Private mblnIsFixedRate As Boolean
	Private mblnIsFlatFee As Boolean
	''' <summary>
	''' Sale price up to which Tier1Rate applies; CommissionCalculator charges Tier2Rate only on the
	''' part of the price above it.
	''' </summary>
	Private mdblTier1Ceiling As Double = 0
	''' <summary>
	''' Rates are percentages: CommissionCalculator divides them by 100, so a value of 7 means 7% of
	''' the price.
	''' </summary>
	Private mdblTier1Rate As Double = 0
	Private mdblTier2Rate As Double = 0
	Private mdblFixedRate As Double = 0
	Private mdblFlatFee As Double = 0
	Private mstrCurrencyFlat As String = ""
	Private mstrCurrencyTiered As String = ""

	Public Sub New(ByRef argCulture As Culture)
		MyBase.New(argCulture, TABLENAME, argCulture.DatabaseConnString)

		Me.ColumnList = "IsTiered,IsFixedRate,IsFlatFee,Tier1Ceiling,Tier1Rate,Tier2Rate,FixedRate,FlatFee,CurrencyFlat,CurrencyTiered"

	End Sub 'New
	''' <summary>
	''' Binds the base object to a caller-given table; unlike the first constructor it sets no
	''' ColumnList.
	''' </summary>
	Public Sub New(ByRef argCulture As Culture, ByVal TableName As String, ByVal ConnString As String)
		MyBase.New(argCulture, TableName, argCulture.DatabaseConnString)
	End Sub 'New

	Public Property IsTiered() As Boolean Implements ICommission.IsTiered
		Get
			Return mblnIsTiered
		End Get
		Set(ByVal Value As Boolean)
			mblnIsTiered = Value
		End Set
	End Property

	Public Property Text() As Object
		Get
			Return ""
		End Get
		Set(ByVal Value As Object)
			Value = ""
		End Set
	End Property

	Public Property IsFixedRate() As Boolean Implements ICommission.IsFixedRate
		Get
			Return mblnIsFixedRate
		End Get
		Set(ByVal Value As Boolean)
			mblnIsFixedRate = Value
		End Set
	End Property

	Public Property IsFlatFee() As Boolean Implements ICommission.IsFlatFee
		Get
			Return mblnIsFlatFee
		End Get
		Set(ByVal Value As Boolean)
			mblnIsFlatFee = Value
		End Set
	End Property

	Public Property Tier1Ceiling() As Double Implements ICommission.Tier1Ceiling
		Get
			Return mdblTier1Ceiling
		End Get
		Set(ByVal Value As Double)
			mdblTier1Ceiling = Value
		End Set
	End Property

	Public Property Tier1Rate() As Double Implements ICommission.Tier1Rate
		Get
			Return mdblTier1Rate
		End Get
		Set(ByVal Value As Double)
			mdblTier1Rate = Value
		End Set
	End Property

	Public Property Tier2Rate() As Double Implements ICommission.Tier2Rate
		Get
			Return mdblTier2Rate
		End Get
		Set(ByVal Value As Double)
			mdblTier2Rate = Value
		End Set
	End Property

	Public Property FixedRate() As Double Implements ICommission.FixedRate
		Get
			Return mdblFixedRate
		End Get
		Set(ByVal Value As Double)
			mdblFixedRate = Value
		End Set
	End Property

	Public Property FlatFee() As Double Implements ICommission.FlatFee
		Get
			Return mdblFlatFee
		End Get
		Set(ByVal Value As Double)
			mdblFlatFee = Value
		End Set
	End Property

	Public Property CurrencyFlat() As String Implements ICommission.CurrencyFlat
		Get
			Return mstrCurrencyFlat
		End Get
		Set(ByVal Value As String)
			mstrCurrencyFlat = Value
		End Set
	End Property

	Public Property CurrencyTiered() As String Implements ICommission.CurrencyTiered
		Get
			Return mstrCurrencyTiered
		End Get
		Set(ByVal Value As String)
			mstrCurrencyTiered = Value
		End Set
	End Property

End Class 'Commission
