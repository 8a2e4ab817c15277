Imports System.Data.OleDb


''' <summary>
''' One contact row in CONTACTS, with one plain property per stored field.
''' </summary>
Public Class Contact
	Inherits BusinessObject

	''' <summary>
	''' Same text as the table name given to the base class; renaming the table means changing both,
	''' because the constructor does not read this constant.
	''' </summary>
	Private Const TABLENAME As String = "CONTACTS"
	''' <summary>
	''' Backing fields for the properties below, one per entry in ColumnList and declared in the
	''' same order; each string starts as Nothing until its setter runs.
	''' </summary>
	Private mstrContactName As String
	Private mstrBusinessName As String
	Private mstrAddress As String
	Private mstrCity As String
	Private mstrProvState As String
	Private mstrCountry As String
	Private mstrPostCode As String
	Private mstrTelephone As String
	Private mstrFaxNumber As String
	Private mstrSecondName As String
	Private mstrEmailAddress As String
	Private mstrWebsiteURL As String
       Private mstrNotes As String
       Private mstrPostCodeMask As String
       Private mstrTelephoneMask As String
       Private mstrCellularMask As String
       Private mstrFaxNumberMask As String
       Private mstrCellularNumber As String

	''' <summary>
	''' Hands the culture, the table name and the shared connection string to BusinessObject, then
	''' sets ColumnList once the base part exists. DorvaTor.frmMain.objCulture must already be set,
	''' or reading DatabaseConnString throws a NullReferenceException before ColumnList is assigned.
	''' </summary>
	Public Sub New(ByRef argCulture As Culture)
           ' Uses the application-wide connection string, not the one on argCulture, and the
           ' literal table name rather than TABLENAME.
           MyBase.New(argCulture, "CONTACTS", DorvaTor.frmMain.objCulture.DatabaseConnString)

           ' The column names FaxMask and Cellular differ from the property names FaxNumberMask
           ' and CellularNumber.
           Me.ColumnList = "ContactName,BusinessName,Address,City,ProvState,Country,PostCode,Telephone,FaxNumber,SecondName," & _
           "EmailAddress,WebsiteURL,Notes,PostCodeMask,TelephoneMask,CellularMask,FaxMask,Cellular"
       End Sub 'New

	'Attribute Accessors
	Public Property ContactName() As String
		Get
			Return mstrContactName
		End Get
		Set(ByVal Value As String)
			' Every setter in this class stores the value exactly as given, with no trimming,
			' length check or null check, so Nothing and empty strings pass straight through.
			mstrContactName = Value
		End Set
	End Property

	Public Property BusinessName() As String
		Get
			Return mstrBusinessName
		End Get
		Set(ByVal Value As String)
			mstrBusinessName = Value
		End Set
	End Property

	Public Property Address() As String
		Get
			Return mstrAddress
		End Get
		Set(ByVal Value As String)
			mstrAddress = Value
		End Set
	End Property

	Public Property City() As String
		Get
			Return mstrCity
		End Get
		Set(ByVal Value As String)
			mstrCity = Value
		End Set
	End Property

	Public Property ProvState() As String
		Get
			Return mstrProvState
		End Get
		Set(ByVal Value As String)
			mstrProvState = Value
		End Set
	End Property

	Public Property Country() As String
		Get
			Return mstrCountry
		End Get
		Set(ByVal Value As String)
			mstrCountry = Value
		End Set
	End Property

	''' <summary>
	''' The post code and its mask are separate properties; nothing in this class applies
	''' PostCodeMask to the value, so a changed mask leaves an existing post code as it was.
	''' </summary>
	Public Property PostCode() As String
		Get
               Return mstrPostCode
		End Get
		Set(ByVal Value As String)
               mstrPostCode = Value
           End Set
       End Property

       Public Property Telephone() As String
           Get
               Return mstrTelephone
           End Get
           Set(ByVal Value As String)
               mstrTelephone = Value
           End Set
       End Property

       ''' <summary>
       ''' Its mask is FaxNumberMask, and the two are held independently of each other.
       ''' </summary>
       Public Property FaxNumber() As String
           Get
               Return mstrFaxNumber
           End Get
           Set(ByVal Value As String)
               mstrFaxNumber = Value
           End Set
       End Property

       Public Property SecondName() As String
           Get
               Return mstrSecondName
           End Get
           Set(ByVal Value As String)
               mstrSecondName = Value
           End Set
       End Property

       ''' <summary>
       ''' Kept as plain text; neither this nor WebsiteURL checks the format of what is stored.
       ''' </summary>
       Public Property EmailAddress() As String
           Get
               Return mstrEmailAddress
           End Get
           Set(ByVal Value As String)
               mstrEmailAddress = Value
           End Set
       End Property

       Public Property WebsiteURL() As String
           Get
               Return mstrWebsiteURL
           End Get
           Set(ByVal Value As String)
               mstrWebsiteURL = Value
           End Set
       End Property

       Public Property Notes() As String
           Get
               Return mstrNotes
           End Get
           Set(ByVal Value As String)
               mstrNotes = Value
           End Set
       End Property

       ''' <summary>
       ''' The four mask properties come after Notes, matching the order of PostCodeMask,
       ''' TelephoneMask, CellularMask and FaxMask in ColumnList.
       ''' </summary>
       Public Property PostCodeMask() As String
           Get
               Return mstrPostCodeMask
           End Get
           Set(ByVal Value As String)
               mstrPostCodeMask = Value
           End Set
       End Property

       Public Property TelephoneMask() As String
           Get
               Return mstrTelephoneMask
           End Get
           Set(ByVal Value As String)
               mstrTelephoneMask = Value
           End Set
       End Property

       Public Property CellularMask() As String
           Get
               Return mstrCellularMask
           End Get
           Set(ByVal Value As String)
               mstrCellularMask = Value
           End Set
       End Property

       ''' <summary>
       ''' Sits in the position of the FaxMask entry, seventeenth in ColumnList, so the property
       ''' name and the column name differ.
       ''' </summary>
       Public Property FaxNumberMask() As String
           Get
               Return mstrFaxNumberMask
           End Get
           Set(ByVal Value As String)
               mstrFaxNumberMask = Value
           End Set
       End Property

       ''' <summary>
       ''' Sits in the position of the Cellular entry, last of the eighteen in ColumnList; its mask
       ''' is the CellularMask property, which shares no name with this one.
       ''' </summary>
       Public Property CellularNumber() As String
           Get
               Return mstrCellularNumber
           End Get
           Set(ByVal Value As String)
               mstrCellularNumber = Value
           End Set
       End Property

   End Class
