''' <summary>
''' Values follow declaration order, from UserDefined = 0 to Seller = 3. Inserting or reordering
''' members changes any number already stored or compared.
''' </summary>
Public Enum EmailTemplateType
    UserDefined
    Prospect
    Buyer
    Seller
End Enum

Public Interface ITab
    ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
    ReadOnly Property CardViewImplemented() As Boolean
    Sub CardView()
    Sub DefaultView()
End Interface

Public Interface IRefreshable
    Sub RefreshMe()
End Interface

Public Interface IDynamicReport
    Property SelectedClientID() As String
    Property SelectedFromDate() As DateTime
    Property SelectedToDate() As DateTime
    Property ApplyDateFilter() As Boolean
    Sub RefreshDataReader()
End Interface


Public Interface IBusinessObject
    Function Save(ByVal ValueList As String) As Boolean
	Function Delete() As Boolean
    Function ReSave(ByVal UpdateSQL As String) As Boolean
	Property ObjectID() As String
	Property DataAccObject() As DataAccess
	
End Interface

''' <summary>
''' Three flags select the commission model. The interface itself does not enforce that only one is
''' set.
''' </summary>
Public Interface ICommission
	Property IsTiered() As Boolean
	Property IsFixedRate() As Boolean
	Property IsFlatFee() As Boolean
	Property Tier1Ceiling() As Double
	Property Tier1Rate() As Double
	Property Tier2Rate() As Double
	Property FixedRate() As Double
	Property FlatFee() As Double
	Property CurrencyFlat() As String
	Property CurrencyTiered() As String

End Interface
