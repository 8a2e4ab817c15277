''' <summary>
''' Keeps one string slot per kind of record, from clients and listings to accounts, accounting
''' periods and mailing list items, so a value put aside in one place can be read back in another.
''' Each property is a bare get and set over its own private field, with no validation and no
''' events, and the class never clears a slot, so a value stays until it is overwritten. Every slot
''' is Nothing until first set.
''' </summary>
Public Class ApplicationClipboard

	'Clipboard entry for Client
	Private _ClipboardClient As String
	''' <summary>
	''' The setter keeps the string exactly as given; Nothing and an empty string stay distinct, so
	''' readers must tell them apart.
	''' </summary>
	Public Property ClipboardClient() As String
		Get
			Return _ClipboardClient
		End Get
		Set(ByVal Value As String)
			_ClipboardClient = Value
		End Set
	End Property

	'Clipboard entry for Listing
	Private _ClipboardListing As String
	Public Property ClipboardListing() As String
		Get
			Return _ClipboardListing
		End Get
		Set(ByVal Value As String)
			_ClipboardListing = Value
		End Set
	End Property

	'Clipboard entry for inserted accountingentry_Income
	Private _ClipboardIncomeAcctEntry As String
	''' <summary>
	''' Independent of the expense slot below; writing one never changes the other.
	''' </summary>
	Public Property ClipboardIncomeAcctEntry() As String
		Get
			Return _ClipboardIncomeAcctEntry
		End Get
		Set(ByVal Value As String)
			_ClipboardIncomeAcctEntry = Value
		End Set
	End Property

	'Clipboard entry for inserted accountingentry_Expense
	Private _ClipboardExpenseAcctEntry As String
	Public Property ClipboardExpenseAcctEntry() As String
		Get
			Return _ClipboardExpenseAcctEntry
		End Get
		Set(ByVal Value As String)
			_ClipboardExpenseAcctEntry = Value
		End Set
	End Property

	'Clipboard entry for inserted appointments
	Private _ClipboardAppointment As String
	Public Property ClipboardAppointment() As String
		Get
			Return _ClipboardAppointment
		End Get
		Set(ByVal Value As String)
			_ClipboardAppointment = Value
		End Set
	End Property

	'Clipboard entry for inserted ClientTasks
	Private _ClipboardTask As String
	Public Property ClipboardTask() As String
		Get
			Return _ClipboardTask
		End Get
		Set(ByVal Value As String)
			_ClipboardTask = Value
		End Set
	End Property

	'Clipboard entry for inserted Reminder
	Private _ClipboardReminder As String
	Public Property ClipboardReminder() As String
		Get
			Return _ClipboardReminder
		End Get
		Set(ByVal Value As String)
			_ClipboardReminder = Value
		End Set
	End Property

	'Clipboard entry for inserted Document
	Private _ClipboardDocument As String
	Public Property ClipboardDocument() As String
		Get
			Return _ClipboardDocument
		End Get
		Set(ByVal Value As String)
			_ClipboardDocument = Value
		End Set
	End Property

	'Clipboard entry for inserted CustomFields
	Private _ClipboardCustomFields As String
	Public Property ClipboardCustomFields() As String
		Get
			Return _ClipboardCustomFields
		End Get
		Set(ByVal Value As String)
			_ClipboardCustomFields = Value
		End Set
	End Property

	''' <summary>
	''' Holds one email template value at a time; a new assignment replaces the old one.
	''' </summary>
	Private _ClipboardEmailTemplate As String
	Public Property ClipboardEmailTemplate() As String
		Get
			Return _ClipboardEmailTemplate
		End Get
		Set(ByVal Value As String)
			_ClipboardEmailTemplate = Value
		End Set
	End Property

	''' <summary>
	''' Nothing until a newsletter value is set, so callers reading it should check for that.
	''' </summary>
	Private _ClipboardNewsletter As String
	Public Property ClipboardNewsletter() As String
		Get
			Return _ClipboardNewsletter
		End Get
		Set(ByVal Value As String)
			_ClipboardNewsletter = Value
		End Set
	End Property

	''' <summary>
	''' Only one mailing label value is kept; earlier values are not remembered.
	''' </summary>
	Private _ClipboardMailingLabel As String
	Public Property ClipboardMailingLabel() As String
		Get
			Return _ClipboardMailingLabel
		End Get
		Set(ByVal Value As String)
			_ClipboardMailingLabel = Value
		End Set
	End Property

	''' <summary>
	''' Contact history is stored as a single string; the class does not parse or split it.
	''' </summary>
	Private _ClipboardContactHist As String
	Public Property ClipboardContactHist() As String
		Get
			Return _ClipboardContactHist
		End Get
		Set(ByVal Value As String)
			_ClipboardContactHist = Value
		End Set
	End Property

	''' <summary>
	''' The backing field is spelled _ClipboardNeighourhood while the property is
	''' ClipboardNeighbourhood, so a text search for either name alone misses the other.
	''' </summary>
	Private _ClipboardNeighourhood As String
	Public Property ClipboardNeighbourhood() As String
		Get
			Return _ClipboardNeighourhood
		End Get
		Set(ByVal Value As String)
			_ClipboardNeighourhood = Value
		End Set
	End Property

	''' <summary>
	''' Region slot, separate from the neighbourhood one; setting one leaves the other as it was.
	''' </summary>
	Private _ClipboardRegion As String
	Public Property ClipboardRegion() As String
		Get
			Return _ClipboardRegion
		End Get
		Set(ByVal Value As String)
			_ClipboardRegion = Value
		End Set
	End Property

	''' <summary>
	''' Task type, severity and priority each get their own slot below; none is derived from
	''' another.
	''' </summary>
	Private _ClipboardTaskType As String
	Public Property ClipboardTaskType() As String
		Get
			Return _ClipboardTaskType
		End Get
		Set(ByVal Value As String)
			_ClipboardTaskType = Value
		End Set
	End Property

	Private _ClipboardSeverity As String
	Public Property ClipboardSeverity() As String
		Get
			Return _ClipboardSeverity
		End Get
		Set(ByVal Value As String)
			_ClipboardSeverity = Value
		End Set
	End Property

	Private _ClipboardPriority As String
	Public Property ClipboardPriority() As String
		Get
			Return _ClipboardPriority
		End Get
		Set(ByVal Value As String)
			_ClipboardPriority = Value
		End Set
	End Property

	''' <summary>
	''' Kept apart from ClipboardClient; this class never brings the two into step.
	''' </summary>
	Private _ClipboardOtherContacts As String
	Public Property ClipboardOtherContacts() As String
		Get
			Return _ClipboardOtherContacts
		End Get
		Set(ByVal Value As String)
			_ClipboardOtherContacts = Value
		End Set
	End Property

	''' <summary>
	''' Province and country are stored independently, so a province value may stay set after the
	''' country is changed.
	''' </summary>
	Private _ClipboardProvince As String
	Public Property ClipboardProvince() As String
		Get
			Return _ClipboardProvince
		End Get
		Set(ByVal Value As String)
			_ClipboardProvince = Value
		End Set
	End Property

	Private _ClipboardCountry As String
	Public Property ClipboardCountry() As String
		Get
			Return _ClipboardCountry
		End Get
		Set(ByVal Value As String)
			_ClipboardCountry = Value
		End Set
	End Property

	''' <summary>
	''' Account and sub-account slots are independent: setting ClipboardAcct does not clear
	''' ClipboardSubAcct.
	''' </summary>
	Private _ClipboardAcct As String
	Public Property ClipboardAcct() As String
		Get
			Return _ClipboardAcct
		End Get
		Set(ByVal Value As String)
			_ClipboardAcct = Value
		End Set
	End Property

	Private _ClipboardSubAcct As String
	Public Property ClipboardSubAcct() As String
		Get
			Return _ClipboardSubAcct
		End Get
		Set(ByVal Value As String)
			_ClipboardSubAcct = Value
		End Set
	End Property

	''' <summary>
	''' The period is held as text; nothing here converts or checks it.
	''' </summary>
	Private _ClipboardAccountingPeriod As String
	Public Property ClipboardAccountingPeriod() As String
		Get
			Return _ClipboardAccountingPeriod
		End Get
		Set(ByVal Value As String)
			_ClipboardAccountingPeriod = Value
		End Set
	End Property

	''' <summary>
	''' Client group slot, independent of ClipboardClient.
	''' </summary>
	Private _ClipboardClientGroup As String
	Public Property ClipboardClientGroup() As String
		Get
			Return _ClipboardClientGroup
		End Get
		Set(ByVal Value As String)
			_ClipboardClientGroup = Value
		End Set
	End Property

	''' <summary>
	''' Separate from ClipboardTask above; a master task value does not replace a task value.
	''' </summary>
	Private _ClipboardMasterClientTask As String
	Public Property ClipboardMasterClientTask() As String
		Get
			Return _ClipboardMasterClientTask
		End Get
		Set(ByVal Value As String)
			_ClipboardMasterClientTask = Value
		End Set
	End Property

	''' <summary>
	''' The list and item slots are independent, so an item value may remain from a different list.
	''' </summary>
	Private _ClipboardMailingList As String
	Public Property ClipboardMailingList() As String
		Get
			Return _ClipboardMailingList
		End Get
		Set(ByVal Value As String)
			_ClipboardMailingList = Value
		End Set
	End Property

	Private _ClipboardMailingListItem As String
	Public Property ClipboardMailingListItem() As String
		Get
			Return _ClipboardMailingListItem
		End Get
		Set(ByVal Value As String)
			_ClipboardMailingListItem = Value
		End Set
	End Property

End Class
