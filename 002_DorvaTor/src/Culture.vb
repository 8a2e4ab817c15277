Imports System.Configuration
Imports System.Xml
Imports System.IO.File
Imports DorvaTor.General.Custom_MSGBOX
Imports DorvaTor.DataAccess
Imports DorvaTor.Utilities
Imports DorvaTor.ModuleConstants
Imports System.Text
Imports Microsoft.Win32
Imports System.Management

''' <summary>
''' Holds the settings for one running instance of the application. The constructor reads the
''' command-line switches and prepares the per-user folder under ApplicationData. It then builds the
''' database connection string and fills these properties from the CULTURE, SCHEDULESETTINGS,
''' COMMISSION_CONFIG and ACCOUNTINGSETTINGS tables, in that order, before it picks the license
''' type. The Shared helpers further down run one-value queries, edit the .config file, hash or
''' encrypt text and build map queries. They take any connection string they need as a parameter and
''' read no instance state.
''' </summary>
Public Class Culture
    Public Const UPDATEFILENAME As String = "UPDATE.SQL"
    'CULTURE TABLE CONSTANTS
    Public Const SUPPRESSSAVEWARNINGS_KEY As String = "SuppressSaveWarnings"
    ''' <summary>
    ''' Each *_KEY string here must equal a KeyName value stored in the database, because the
    ''' loaders compare KeyName against these constants in a Select Case. A row whose KeyName
    ''' matches no constant is ignored, and the property keeps its field initializer.
    ''' </summary>
    Public Const SUPPRESSSTARTPAGE_KEY As String = "SuppressStartPage"
    ''' <summary>
    ''' These three keys are looked up in the SCHEDULESETTINGS table by LoadScheduleSettings, not in
    ''' CULTURE.
    ''' </summary>
    Public Const SCHEDULEDEFAULTVIEW_KEY As String = "ScheduleDefaultView"
    Public Const SCHEDULEWORKDAYENDTIME_KEY As String = "ScheduleWorkDayEndTime"
    Public Const SCHEDULEWORKDAYSTARTTIME_KEY As String = "ScheduleWorkDayStartTime"
    ''' <summary>
    ''' The four accounting keys are read from the ACCOUNTINGSETTINGS table by
    ''' LoadAccountingSettings and written into the AccountingSettings object, not into fields of
    ''' this class.
    ''' </summary>
    Public Const ACCOUNTING_INCOME_GST_KEY As String = "IncomeGSTRate"
    Public Const ACCOUNTING_INCOME_PROVSTATETAX_KEY As String = "IncomeProvStateTaxRate"
    Public Const ACCOUNTING_EXPENSE_GST_KEY As String = "ExpenseGSTRate"
    Public Const ACCOUNTING_EXPENSE_PROVSTATETAX_KEY As String = "ExpenseProvStateTaxRate"
    Public Const EMAILSUBJECTDEFAULT_KEY As String = "EmailSubjectDefault"
    Public Const EMAILFROMADDRESSDEFAULT_KEY As String = "EmailFromAddressDefault"
    Public Const EMAILNAMEDEFAULT_KEY As String = "EmailNameDefault"
    Public Const SMTPOUTSERVER_KEY As String = "SMTPOutServer"
    Public Const SMTPPORT_KEY As String = "SMTPPort"
    Public Const TELEPHONEMASK_KEY As String = "TelephoneMask"
    Public Const POSTCODEMASK_KEY As String = "PostCodeMask"
    Public Const MAILSENDMETHOD_KEY As String = "MailSendMethod"
    Public Const COMMISSIONINCLUDESEXPENSES_KEY As String = "CommissionCalcsIncludeExpenses"
    Public Const COMMISSIONINCLUDESSTDFEES_KEY As String = "CommissionCalcsIncludeStdFees"
    Public Const COMMISSIONCALCSINCLUDETAXES_KEY As String = "CommissionCalcsIncludeTaxes"
    ''' <summary>
    ''' Commission keys are read from CULTURE. The numeric ones fall back to 0.0 when the stored
    ''' text is not numeric, so a bad value replaces the initializer below rather than keeping it.
    ''' </summary>
    Public Const COMMISSIONTAXRATEDEFAULT_KEY As String = "CommissionTaxRateDefault"
    Public Const COMMISSIONCALCSINCLUDEGST_KEY As String = "CommissionCalcsIncludeGST"
    Public Const COMMISSIONCALCSINCLUDESTATEPROVTAX_KEY As String = "CommissionCalcsIncludeStateProvTax"
    Public Const COMMISSIONGSTRATE_KEY As String = "CommissionGSTRate"
    Public Const COMMISSIONSTATEPROVTAXRATE_KEY As String = "CommissionStateProvTaxRate"
    Public Const DEFAULTPROPERTYTYPE_KEY As String = "DefaultPropertyType"
    Public Const DEFAULTHOMESTYLE_KEY As String = "DefaultHomeStyle"
    Public Const DEFAULTHEATINGTYPE_KEY As String = "DefaultHeatingType"
    Public Const DEFAULTAIRCONDITIONING_KEY As String = "DefaultAirConditioning"
    Public Const DEFAULTBASEMENTTYPE_KEY As String = "DefaultBasementType"
    Public Const DEFAULTPARKINGTYPE_KEY As String = "DefaultParkingType"
    Public Const DEFAULTPROPERTYCONDITION_KEY As String = "DefaultPropertyCondition"
    Public Const DEFAULTLEGALRELATIONSHIP_KEY As String = "DefaultLegalRelationship"
    Public Const DEFAULTCLIENTTYPE_KEY As String = "DefaultClientType"
    Public Const DEFAULTPAYFREQUENCY_KEY As String = "DefaultPayFrequency"
    Public Const DEFAULTPROVINCE_KEY As String = "DefaultProvince"
    Public Const DEFAULTCOUNTRY_KEY As String = "DefaultCountry"
    Public Const DEFAULTCITY_KEY As String = "DefaultCity"
    Public Const USERCOUNTRY_KEY As String = "UserCountry"
    Public Const USERPROVINCE_KEY As String = "UserProvince"
    Public Const USERPROVINCEASTEXT_KEY As String = "UserProvinceAsText"
    Public Const USERCOUNTRYASTEXT_KEY As String = "UserCountryAsText"
    Public Const USERNAME_KEY As String = "UserName"
    Public Const USEREMAIL_KEY As String = "UserEmail"
    Public Const USERCITY_KEY As String = "UserCity"
    Public Const USERPOSTCODE_KEY As String = "UserPostCode"
    Public Const USERADDRESS_KEY As String = "UserAddress"
    Public Const USERTELEPHONE_KEY As String = "UserTelephone"
    Public Const USERFAX_KEY As String = "UserFax"
    Public Const USERCELLULAR_KEY As String = "UserCellular"
    ''' <summary>
    ''' Text1 to Text5 and Date1 to Date3 are copied as plain strings into the matching members of
    ''' CustomFields. The Date keys are not converted to dates here.
    ''' </summary>
    Public Const TEXT1FIELD_KEY As String = "Text1"
    Public Const TEXT2FIELD_KEY As String = "Text2"
    Public Const TEXT3FIELD_KEY As String = "Text3"
    Public Const TEXT4FIELD_KEY As String = "Text4"
    Public Const TEXT5FIELD_KEY As String = "Text5"
    Public Const DATE1FIELD_KEY As String = "Date1"
    Public Const DATE2FIELD_KEY As String = "Date2"
    Public Const DATE3FIELD_KEY As String = "Date3"
    ''' <summary>
    ''' The login name, password and remember flag are read back from CULTURE exactly as stored. No
    ''' decryption is applied to them in this class.
    ''' </summary>
    Public Const APPLICATIONLOGINUSERNAME_KEY As String = "ApplicationLoginUsername"
    Public Const APPLICATIONLOGINPASSWORD_KEY As String = "ApplicationLoginPassword"
    Public Const APPLICATIONLOGINREMEMBERPASSWORD_KEY As String = "ApplicationLoginRememberPassword"
    Public Const USPOSTCODEMASK As String = "#####"
    ''' <summary>
    ''' PostCodeMask and TelephoneMask start from CDNPOSTCODEMASK and NTHAMERICAN_TELEPHONE_MASK
    ''' through the field initializers further down. A CULTURE row for either key overrides them.
    ''' </summary>
    Public Const CDNPOSTCODEMASK As String = "L0L 0L0"
    Public Const NTHAMERICAN_TELEPHONE_MASK As String = "(999) 000-0000"
    Public Const INIFILENAME As String = "DorvaTor.ini"
    Public Const AGENTPHOTOFILENAME As String = "AgentPhoto"
    Public Const COMPANYLOGO As String = "CompanyLogo"

    Public Const BACKUPDATABASEFILENAME As String = "database_bak.mdb"

    Public Shared MAGICNULLDATE As Date
    Public Const HELPFILENAME As String = "DorvaTorHelp.chm"
    Public Const TECHSUPPORTEMAIL As String = "support@helpdesk.example"
    ''' <summary>
    ''' The constructor creates ApplicationData\DORVATORSETTINGSFOLDERNAME and then its
    ''' PDFFOLDERNAME subfolder, in that order.
    ''' </summary>
    Public Const PDFFOLDERNAME As String = "Pdf"
    Public Const DORVATORSETTINGSFOLDERNAME As String = "DorvaTor"

    ''' <summary>
    ''' HashedArgumentIsOK compares the hash code of a command-line argument against the hash code
    ''' of this constant.
    ''' </summary>
    Private Const DISCONNECTEDLOGINGUID As String = "{DISCONNECTED-LOGIN-GUID-PLACEHOLDER}"

    ''' <summary>
    ''' EncryptRijndael and DecryptRijndael both build their key from this one constant. Text
    ''' encrypted under one value, such as the license file, can only be read back while the
    ''' constant stays the same.
    ''' </summary>
    Private Const RIJNDAELENCRYPTION_KEY As String = "{RIJNDAEL-KEY-PLACEHOLDER}"
    ''' <summary>
    ''' This data-link file is copied into the settings folder on first run. In network mode the
    ''' connection string points at it with "File Name=", so OLE DB reads the provider and data
    ''' source from that file.
    ''' </summary>
    Public Const UDLFILE As String = "dorvator.udl"


    Private Const SALT As String = "{SALT-PLACEHOLDER}"

    'LICENSE FILE CONSTANTS
    Public Const LICENSEFILE As String = "DorvaTor.lic"

    ''' <summary>
    ''' The constructor sets this once, before any loader runs. LoadCultureObject, the other Load*
    ''' methods, SaveSettingToDatabase and GetCurrentAccountingPeriodID all open their connections
    ''' with it.
    ''' </summary>
    Private mstrDatabaseConnectionString As String = ""
    Private mstrMASTERDatabaseConnectionString As String = ""

    ''' <summary>
    ''' The constructor resets these three mode flags to the same values before it reads the
    ''' switches. Jet is the mode in effect unless the SQL switch appears.
    ''' </summary>
    Private mblnIsDeveloperConfigMode As Boolean = False
    Private mblnIsSQLMSDEMode As Boolean = False
    Private mblnIsJetMode As Boolean = True
    ''' <summary>
    ''' Only the RESETPWD switch sets this flag.
    ''' </summary>
    Private mblnMustResetAdminPassword As Boolean = False
    ''' <summary>
    ''' This flag is set when some command-line argument has the same hash code as
    ''' DISCONNECTEDLOGINGUID. It is exposed read-only as DisconnectedLoginRequired.
    ''' </summary>
    Private mblnDisconnectedLoginRequired As Boolean = False

    Private mstrApplicationDirectory As String = ""
    Private mblnSuppressSaveWarnings As Boolean = False
    Private mblnSuppressDashboardOnStartup As Boolean = False

    ''' <summary>
    ''' OpenProject replaces this with a newly built Project. It stays Nothing until the first call.
    ''' </summary>
    Private mCurrentProject As Project

    Private mDefaultTabColor As System.Drawing.Color = Color.WhiteSmoke

    ''' <summary>
    ''' Both times start as TimeSpan.Zero. LoadScheduleSettings overwrites them only when a matching
    ''' row exists.
    ''' </summary>
    Private mScheduleStartTime, mScheduleEndTime As TimeSpan
    Private mobjScheduleToolbar As New ToolbarSettings

    ''' <summary>
    ''' The path is built from the user's My Documents folder when the object is created. Nothing in
    ''' this class creates the folder.
    ''' </summary>
    Private mstrTempFileLocation As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\DorvaTorTemp"
    Public Const DATABASENAME As String = "database.mdb"

    ''' <summary>
    ''' This is the default path for a new project file. CreateNewProjectFile copies the template to
    ''' whatever path its caller passes.
    ''' </summary>
    Private mstrNewProjectFilePath As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\NewProject.ctrk"
    ''' <summary>
    ''' This holds only a file name, with no folder. Callers must resolve it against a directory
    ''' themselves.
    ''' </summary>
    Private mstrReminderWavFile As String = "reminder.wav"
    Private mstrTelephoneMask As String = NTHAMERICAN_TELEPHONE_MASK
    Private mstrPostCodeMask As String = CDNPOSTCODEMASK

    'EMAIL CONFIGURATION
    Private mMailSendMethod As DorvaTor.Enumerations.MailSendMethod
    ''' <summary>
    ''' The e-mail defaults apply only until LoadCultureObject finds a non-null row for the matching
    ''' key.
    ''' </summary>
    Private mstrEmailSubjectDefault As String = "Your Real Estate Property"
    Private mstrEmailFromAddressDefault As String = "Real Estate Agent <typeyour@addresshere.com>"
    Private mstrEmailNameDefault As String = "Your Name"
    Private mstrSMTPOutServerName As String = "mail.yourisp.com"
    ''' <summary>
    ''' LoadCultureObject also uses 25 as the fallback when the stored SMTPPort value is not
    ''' numeric, so "abc" gives 25 and "587" gives 587.
    ''' </summary>
    Private mintSMTPPort As Integer = 25

    'COMMISSION CONFIGURATION
    Private mdblCommissionTaxRateDefault As Double = 18

    'Commission calculation options
    Private mblnCommissionCalcsIncludeTaxes As Boolean = True
    ''' <summary>
    ''' These commission flags keep their initial values unless CULTURE holds the key. A stored
    ''' value must convert with CBool, such as "True", "False" or a number; otherwise the whole load
    ''' fails.
    ''' </summary>
    Private mblnCommissionCalcsIncludeExpenses As Boolean = True
    Private mblnCommissionCalcsIncludeStandardFees As Boolean = True
    Private mblnCommissionCalcsIncludeGST As Boolean = True
    Private mblnCommissionCalcsIncludeStateProvTax As Boolean = False
    ''' <summary>
    ''' The rates are kept as the raw numbers from the table, for example 6 rather than 0.06. This
    ''' class does no scaling.
    ''' </summary>
    Private mdblCommissionGSTRate As Double = 6
    Private mdblCommissionStateProvTaxRate As Double = 7


    'COMMISSION DEFAULTS OBJECT
    Private mobjCommissionDefaults As New Commission(Me)

    ''' <summary>
    ''' Field initializers run at the start of Sub New, before its body. So CustomFields, and the
    ''' Commission object declared just above, both exist when the loaders write into them. Each
    ''' receives this Culture instance.
    ''' </summary>
    Private mobjCustomFields As New CustomFields(Me)

    'PROPERTY DEFAULTS
    Private mintDefaultPropertyType As Integer
    ''' <summary>
    ''' The property defaults are integer codes that start at 0. LoadCultureObject also writes 0
    ''' when a stored value is not numeric, so a missing row and a bad row look the same.
    ''' </summary>
    Private mintDefaultHomeStyle As Integer
    Private mintDefaultHeatingType As Integer
    Private mintDefaultAirConditioning As Integer
    Private mintDefaultBasementType As Integer
    Private mintDefaultParkingType As Integer
    Private mintDefaultPropertyCondition As Integer
    Private mintDefaultLegalRelationship As Integer

    'CLIENT DEFAULTS
    Private mintDefaultClientType As Integer
    Private mintDefaultPayFrequency As Integer
    Private mintDefaultProvinceState As Integer
    Private mintDefaultCountry As Integer
    ''' <summary>
    ''' DefaultCity stays Nothing unless CULTURE has a non-null DefaultCity row.
    ''' </summary>
    Private mstrDefaultCity As String

    ''' <summary>
    ''' The user profile fields stay Nothing, or 0 for the two integers, unless CULTURE holds the
    ''' key with a non-null value.
    ''' </summary>
    Private mintUserProvince As Integer
    Private mintUserCountry As Integer
    Private mstrUserName As String
    Private mstrUserCity As String
    Private mstrUserPostCode As String
    Private mstrUserEmail As String
    Private mstrUserTelephone As String
    Private mstrUserFax As String
    Private mstrUserCellular As String
    Private mstrUserAddress As String
    ''' <summary>
    ''' The text forms of country and province are stored separately from the integer codes. Nothing
    ''' in this class keeps the two forms in agreement.
    ''' </summary>
    Private mstrUserCountryText As String
    Private mstrUserProvinceText As String

    'CLIENT TAB SPLIT
    Private mblnClientTabShowSplitter As Boolean

    'APPLICATION LOGIN
    Private mstrApplicationLoginUsername As String = ""
    Private mstrApplicationLoginPassword As String = ""
    ''' <summary>
    ''' The remember-password flag starts as True, so it stays on when no row for it exists.
    ''' </summary>
    Private mblnApplicationLoginRememberPassword As Boolean = True

    'STATIC COPY/PASTE 
    Private mobjAppClipboard As New ApplicationClipboard

    'ACCOUNTING SETTINGS
    Private mobjAccountingSettings As New AccountingSettings

    'OTHER CONFIGURATION
    Private mstrAgentPhotoFileLocation As String = ""
    Private mstrCompanyLogoFileLocation As String = ""

    ''' <summary>
    ''' The constructor sets this provider's HelpNamespace to the .chm file in the application
    ''' directory.
    ''' </summary>
    Private mobjHelpProvider As New HelpProvider

    'NETWORK DATABSE
    Public Property UseNetworkDB() As Boolean
    ''' <summary>
    ''' The constructor copies this from My.Settings.UseNetworkDatabase. When it is True, the
    ''' database connection goes through the UDL file instead of opening database.mdb directly.
    ''' </summary>
    Public Property NetworkDBPath() As String

    ' stores the licensing info about the product copy
    Private _VersionInfo As Licensing
    ''' <summary>
    ''' The constructor always assigns this, with TRIAL or PRO. NowAtClientBoundary reads its
    ''' MaxClients to enforce the client limit.
    ''' </summary>
    Friend Property VersionInfo() As Licensing
        Get
            Return _VersionInfo
        End Get
        Set(value As Licensing)
            _VersionInfo = value
        End Set
    End Property
    ''' <summary>
    ''' This is filled through the ByRef argument of FileLicenseIsValidForThisComputer. It reads
    ''' "Not Registered" whenever a license file exists but fails the check, and stays Nothing when
    ''' there is no license file.
    ''' </summary>
    Public Property RegisteredUser() As String
        Get
            Return _mstrRegisteredUser
        End Get
        Set(value As String)
            _mstrRegisteredUser = value
        End Set
    End Property
    Private _mstrRegisteredUser As String


    ''' <summary>
    ''' This is True only when a command-line argument passed HashedArgumentIsOK during
    ''' construction. It cannot change afterwards.
    ''' </summary>
    Public ReadOnly Property DisconnectedLoginRequired() As Boolean
        Get
            Return mblnDisconnectedLoginRequired
        End Get
    End Property

    ''' <summary>
    ''' The getter returns the same provider object each time. Replacing it after construction drops
    ''' the HelpNamespace the constructor set.
    ''' </summary>
    Public Property HelpProvider() As HelpProvider
        Get
            Return mobjHelpProvider
        End Get
        Set(ByVal value As HelpProvider)
            mobjHelpProvider = value
        End Set
    End Property

    Public Property AgentPhotoFileLocation() As String
        Get
            Return mstrAgentPhotoFileLocation
        End Get
        Set(ByVal value As String)
            mstrAgentPhotoFileLocation = value
        End Set
    End Property

    Public Property CompanyLogoFileLocation() As String
        Get
            Return mstrCompanyLogoFileLocation
        End Get
        Set(ByVal value As String)
            mstrCompanyLogoFileLocation = value
        End Set
    End Property
    ''' <summary>
    ''' LoadAccountingSettings writes its rates into this object. Assigning a new object afterwards
    ''' discards those loaded rates.
    ''' </summary>
    Public Property AccountingSettings() As AccountingSettings
        Get
            Return mobjAccountingSettings
        End Get
        Set(ByVal value As AccountingSettings)
            mobjAccountingSettings = value
        End Set
    End Property

    Public Property CustomFields() As CustomFields
        Get
            Return mobjCustomFields
        End Get
        Set(ByVal value As CustomFields)
            mobjCustomFields = value
        End Set
    End Property

    Public Property ApplicationClipboardObject() As ApplicationClipboard
        Get
            Return mobjAppClipboard
        End Get
        Set(ByVal value As ApplicationClipboard)
            mobjAppClipboard = value
        End Set
    End Property

    Public Property DefaultTabColor() As Color
        Get
            Return mDefaultTabColor
        End Get
        Set(ByVal value As Color)
            mDefaultTabColor = value
        End Set
    End Property

    ''' <summary>
    ''' This property is backed by My.Settings.SplitModeEnabledState rather than the field. The
    ''' getter reloads the field from the setting on every read, and the setter writes the setting
    ''' first, so both always hold the same value.
    ''' </summary>
    Public Property ClientTabShowSplitter() As Boolean
        Get
            mblnClientTabShowSplitter = My.Settings.SplitModeEnabledState
            Return mblnClientTabShowSplitter
        End Get
        Set(ByVal value As Boolean)
            My.Settings.SplitModeEnabledState = value
            mblnClientTabShowSplitter = value
        End Set
    End Property

    ''' <summary>
    ''' The integer country code and UserCountryAsText are independent fields. Setting one does not
    ''' update the other.
    ''' </summary>
    Public Property UserCountry() As Integer
        Get
            Return mintUserCountry
        End Get
        Set(ByVal value As Integer)
            mintUserCountry = value
        End Set
    End Property

    Public Property UserCountryAsText() As String
        Get
            Return mstrUserCountryText
        End Get
        Set(ByVal value As String)
            mstrUserCountryText = value
        End Set
    End Property

    Public Property UserProvince() As Integer
        Get
            Return mintUserProvince
        End Get
        Set(ByVal value As Integer)
            mintUserProvince = value
        End Set
    End Property

    Public Property UserProvinceAsText() As String
        Get
            Return mstrUserProvinceText
        End Get
        Set(ByVal value As String)
            mstrUserProvinceText = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return mstrUserName
        End Get
        Set(ByVal value As String)
            mstrUserName = value
        End Set
    End Property

    Public Property UserCity() As String
        Get
            Return mstrUserCity
        End Get
        Set(ByVal value As String)
            mstrUserCity = value
        End Set
    End Property

    Public Property UserPostCode() As String
        Get
            Return mstrUserPostCode
        End Get
        Set(ByVal value As String)
            mstrUserPostCode = value
        End Set
    End Property

    Public Property UserEmail() As String
        Get
            Return mstrUserEmail
        End Get
        Set(ByVal value As String)
            mstrUserEmail = value
        End Set
    End Property

    Public Property UserTelephone() As String
        Get
            Return mstrUserTelephone
        End Get
        Set(ByVal value As String)
            mstrUserTelephone = value
        End Set
    End Property
    Public Property UserFax() As String
        Get
            Return mstrUserFax
        End Get
        Set(ByVal value As String)
            mstrUserFax = value
        End Set
    End Property
    Public Property UserCellular() As String
        Get
            Return mstrUserCellular
        End Get
        Set(ByVal value As String)
            mstrUserCellular = value
        End Set
    End Property

    Public Property UserAddress() As String
        Get
            Return mstrUserAddress
        End Get
        Set(ByVal value As String)
            mstrUserAddress = value
        End Set
    End Property

    Public Property DefaultProvinceState() As Integer
        Get
            Return mintDefaultProvinceState
        End Get
        Set(ByVal value As Integer)
            mintDefaultProvinceState = value
        End Set
    End Property

    Public Property DefaultCity() As String
        Get
            Return mstrDefaultCity
        End Get
        Set(ByVal value As String)
            mstrDefaultCity = value
        End Set
    End Property

    Public Property DefaultCountry() As Integer
        Get
            Return mintDefaultCountry
        End Get
        Set(ByVal value As Integer)
            mintDefaultCountry = value
        End Set
    End Property

    Public Property DefaultPropertyType() As Integer
        Get
            Return mintDefaultPropertyType
        End Get
        Set(ByVal value As Integer)
            mintDefaultPropertyType = value
        End Set
    End Property

    Public Property DefaultHomeStyle() As Integer
        Get
            Return mintDefaultHomeStyle
        End Get
        Set(ByVal value As Integer)
            mintDefaultHomeStyle = value
        End Set
    End Property

    Public Property DefaultHeatingType() As Integer
        Get
            Return mintDefaultHeatingType
        End Get
        Set(ByVal value As Integer)
            mintDefaultHeatingType = value
        End Set
    End Property

    Public Property DefaultAirConditioning() As Integer
        Get
            Return mintDefaultAirConditioning
        End Get
        Set(ByVal value As Integer)
            mintDefaultAirConditioning = value
        End Set
    End Property

    Public Property DefaultBasementType() As Integer
        Get
            Return mintDefaultBasementType
        End Get
        Set(ByVal value As Integer)
            mintDefaultBasementType = value
        End Set
    End Property

    Public Property DefaultParkingType() As Integer
        Get
            Return mintDefaultParkingType
        End Get
        Set(ByVal value As Integer)
            mintDefaultParkingType = value
        End Set
    End Property

    Public Property DefaultPropertyCondition() As Integer
        Get
            Return mintDefaultPropertyCondition
        End Get
        Set(ByVal value As Integer)
            mintDefaultPropertyCondition = value
        End Set
    End Property

    Public Property DefaultLegalRelationship() As Integer
        Get
            Return mintDefaultLegalRelationship
        End Get
        Set(ByVal value As Integer)
            mintDefaultLegalRelationship = value
        End Set
    End Property

    Public Property DefaultClientType() As Integer
        Get
            Return mintDefaultClientType
        End Get
        Set(ByVal value As Integer)
            mintDefaultClientType = value
        End Set
    End Property

    Public Property DefaultPayFrequency() As Integer
        Get
            Return mintDefaultPayFrequency
        End Get
        Set(ByVal value As Integer)
            mintDefaultPayFrequency = value
        End Set
    End Property


    ''' <summary>
    ''' LoadCommissionSettings copies the COMMISSION_CONFIG columns into this object during
    ''' construction.
    ''' </summary>
    Public Property CommissionDefaults() As Commission
        Get
            Return mobjCommissionDefaults
        End Get
        Set(ByVal value As Commission)
            mobjCommissionDefaults = value
        End Set
    End Property

    ''' <summary>
    ''' The initializer sets this to 18. LoadCultureObject replaces it with the stored number, or
    ''' with 0.0 when the stored text is not numeric.
    ''' </summary>
    Public Property CommissionTaxRateDefault() As Double
        Get
            Return mdblCommissionTaxRateDefault
        End Get
        Set(ByVal value As Double)
            mdblCommissionTaxRateDefault = value
        End Set
    End Property

    Public Property CommissionCalcsIncludeTax() As Boolean
        Get
            Return mblnCommissionCalcsIncludeTaxes
        End Get
        Set(ByVal value As Boolean)
            mblnCommissionCalcsIncludeTaxes = value
        End Set
    End Property

    Public Property CommissionCalcsIncludeExpenses() As Boolean
        Get
            Return mblnCommissionCalcsIncludeExpenses
        End Get
        Set(ByVal value As Boolean)
            mblnCommissionCalcsIncludeExpenses = value
        End Set
    End Property

    Public Property CommissionCalcsIncludeStandardFees() As Boolean
        Get
            Return mblnCommissionCalcsIncludeStandardFees
        End Get
        Set(ByVal value As Boolean)
            mblnCommissionCalcsIncludeStandardFees = value
        End Set
    End Property

    Public Property CommissionCalcsIncludeGST() As Boolean
        Get
            Return mblnCommissionCalcsIncludeGST
        End Get
        Set(ByVal value As Boolean)
            mblnCommissionCalcsIncludeGST = value
        End Set
    End Property

    Public Property CommissionCalcsIncludeStateProvTax() As Boolean
        Get
            Return mblnCommissionCalcsIncludeStateProvTax
        End Get
        Set(ByVal value As Boolean)
            mblnCommissionCalcsIncludeStateProvTax = value
        End Set
    End Property

    Public Property CommissionGSTRate() As Double
        Get
            Return mdblCommissionGSTRate
        End Get
        Set(ByVal value As Double)
            mdblCommissionGSTRate = value
        End Set
    End Property

    Public Property CommissionStateProvTaxRate() As Double
        Get
            Return mdblCommissionStateProvTaxRate
        End Get
        Set(ByVal value As Double)
            mdblCommissionStateProvTaxRate = value
        End Set
    End Property

    ''' <summary>
    ''' This starts as the enum's zero value. LoadCultureObject sets it from the stored name with
    ''' Enum.Parse.
    ''' </summary>
    Public Property MailSendMethod() As Enumerations.MailSendMethod
        Get
            Return mMailSendMethod
        End Get
        Set(ByVal value As Enumerations.MailSendMethod)
            mMailSendMethod = value
        End Set
    End Property

    Public Property SMTPOutServerName() As String
        Get
            Return mstrSMTPOutServerName
        End Get
        Set(ByVal value As String)
            mstrSMTPOutServerName = value
        End Set
    End Property

    Public Property SMTPPort() As Integer
        Get
            Return mintSMTPPort
        End Get
        Set(ByVal value As Integer)
            mintSMTPPort = value
        End Set
    End Property

    ''' <summary>
    ''' This checks the CurVer key under HKEY_CLASSES_ROOT fresh on every read. A missing key makes
    ''' GetValue return Nothing, which this property reports as False.
    ''' </summary>
    Public Shared ReadOnly Property OutlookIsInstalled() As Boolean
        Get
            If My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\Outlook.Application\CurVer", "", Nothing) Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' This returns the default, unnamed value of the same CurVer key as text. When the key exists
    ''' but has no default value, the empty-string fallback is returned.
    ''' </summary>
    Public Shared ReadOnly Property OutlookVersion() As String
        Get
            Return My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\Outlook.Application\CurVer", "", "").ToString
        End Get
    End Property

    ''' <summary>
    ''' This only holds the path. Callers that write temporary files must create the folder if it
    ''' does not exist.
    ''' </summary>
    Public Property TempFileLocation() As String
        Get
            Return mstrTempFileLocation
        End Get
        Set(ByVal value As String)
            mstrTempFileLocation = value
        End Set
    End Property

    Public Property ScheduleToolbarSettings() As ToolbarSettings
        Get
            Return mobjScheduleToolbar
        End Get
        Set(ByVal value As ToolbarSettings)
            mobjScheduleToolbar = value
        End Set
    End Property

    Public Property ScheduleStartTime() As TimeSpan
        Get
            Return mScheduleStartTime
        End Get
        Set(ByVal value As TimeSpan)
            mScheduleStartTime = value
        End Set
    End Property

    Public Property ScheduleEndTime() As TimeSpan
        Get
            Return mScheduleEndTime
        End Get
        Set(ByVal value As TimeSpan)
            mScheduleEndTime = value
        End Set
    End Property


    Public Property SuppressDashboardOnStartup() As Boolean
        Get
            Return mblnSuppressDashboardOnStartup
        End Get
        Set(ByVal value As Boolean)
            mblnSuppressDashboardOnStartup = value
        End Set
    End Property

    Public Property NewProjectFilePath() As String
        Get
            Return mstrNewProjectFilePath
        End Get
        Set(ByVal value As String)
            mstrNewProjectFilePath = value
        End Set
    End Property

    ''' <summary>
    ''' This is read-only and has no setter, so the name can only change through the field
    ''' initializer.
    ''' </summary>
    Public ReadOnly Property ReminderWavFile() As String
        Get
            Return mstrReminderWavFile
        End Get
    End Property

    ''' <summary>
    ''' The mask text is used exactly as stored in CULTURE. This class does not validate it.
    ''' </summary>
    Public Property TelephoneMask() As String
        Get
            Return mstrTelephoneMask
        End Get
        Set(ByVal value As String)
            mstrTelephoneMask = value
        End Set
    End Property

    Public Property PostCodeMask() As String
        Get
            Return mstrPostCodeMask
        End Get
        Set(ByVal value As String)
            mstrPostCodeMask = value
        End Set
    End Property

    ''' <summary>
    ''' OpenProject replaces this value. Code that kept the old Project keeps using its connection.
    ''' </summary>
    Public Property CurrentProject() As Project
        Get
            Return mCurrentProject
        End Get
        Set(ByVal value As Project)
            mCurrentProject = value
        End Set
    End Property

    ''' <summary>
    ''' This property has no access modifier, so it is Public like the others. Replacing the string
    ''' after construction affects later helper calls but not the settings already loaded.
    ''' </summary>
    Property DatabaseConnString() As String
        Get
            Return mstrDatabaseConnectionString
        End Get
        Set(ByVal value As String)
            mstrDatabaseConnectionString = value
        End Set
    End Property

    Public Property SuppressSaveWarnings() As Boolean
        Get
            Return mblnSuppressSaveWarnings
        End Get
        Set(ByVal value As Boolean)
            mblnSuppressSaveWarnings = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor sets this to the folder of the executable. The first-run file copies, the
    ''' help file path and CreateNewProjectFile all resolve files against it.
    ''' </summary>
    Public Property ApplicationDirectory() As String
        Get
            Return mstrApplicationDirectory
        End Get
        Set(ByVal value As String)
            mstrApplicationDirectory = value
        End Set
    End Property

    Public Property EmailSubjectDefault() As String
        Get
            Return mstrEmailSubjectDefault
        End Get
        Set(ByVal value As String)
            mstrEmailSubjectDefault = value
        End Set
    End Property
    Public Property EmailFromAddressDefault() As String
        Get
            Return mstrEmailFromAddressDefault
        End Get
        Set(ByVal value As String)
            mstrEmailFromAddressDefault = value
        End Set
    End Property
    Public Property EmailNameDefault() As String
        Get
            Return mstrEmailNameDefault
        End Get
        Set(ByVal value As String)
            mstrEmailNameDefault = value
        End Set
    End Property

    Public Property ApplicationLoginUsername() As String
        Get
            Return mstrApplicationLoginUsername
        End Get
        Set(ByVal value As String)
            mstrApplicationLoginUsername = value
        End Set
    End Property
    ''' <summary>
    ''' The password is held as read from or written to the CULTURE row. No transformation happens
    ''' here.
    ''' </summary>
    Public Property ApplicationLoginPassword() As String
        Get
            Return mstrApplicationLoginPassword
        End Get
        Set(ByVal value As String)
            mstrApplicationLoginPassword = value
        End Set
    End Property
    Public Property ApplicationLoginRememberPassword() As Boolean
        Get
            Return mblnApplicationLoginRememberPassword
        End Get
        Set(ByVal value As Boolean)
            mblnApplicationLoginRememberPassword = value
        End Set
    End Property
    ''' <summary>
    ''' The order of steps matters. First the switches and file setup, then the connection string,
    ''' then the CULTURE settings, then the license check, then the schedule, commission and
    ''' accounting tables. Each loader needs mstrDatabaseConnectionString already set.
    ''' </summary>
    Public Sub New()

        Try

            ' The flags are reset before the loop so that only switches on this command line
            ' decide the mode.
            mblnIsDeveloperConfigMode = False
            mblnIsSQLMSDEMode = False
            mblnIsJetMode = True

            'Collected application configuration arguments
            Dim ThisArgs() As String = Environment.GetCommandLineArgs

            ' GetCommandLineArgs puts the executable path at index 0, so a length above 1 means at
            ' least one real switch. The loop still visits that path, and it falls through to Case
            ' Else.
            If ThisArgs.GetLength(0) > 1 Then
                For Each S As String In ThisArgs

                    If S = "" And IsNothing(S) Then GoTo SkipProcessing

                    ' Switches are upper-cased, so "admin" and "Admin" both match ADMIN. JET and
                    ' SQL each set both mode flags, so the last one wins: "SQL JET" ends in Jet
                    ' mode.
                    Select Case S.ToUpper
                        Case "ADMIN"
                            mblnIsDeveloperConfigMode = True
                            Exit Select

                        Case "JET"
                            mblnIsJetMode = True
                            mblnIsSQLMSDEMode = False
                            Exit Select

                        Case "SQL"
                            mblnIsSQLMSDEMode = True
                            mblnIsJetMode = False
                            Exit Select

                        ' RESETPWD only sets a flag. Acting on it is left to code that reads
                        ' mblnMustResetAdminPassword.
                        Case "RESETPWD"
                            mblnMustResetAdminPassword = True
                            Exit Select

                        ' Any argument that is not a known switch, including the executable path,
                        ' is tested as the disconnected-login token. A match sets the flag, and a
                        ' mismatch is ignored.
                        Case Else
                            If HashedArgumentIsOK(S) = True Then
                                mblnDisconnectedLoginRequired = True
                            End If
                            Exit Select
                    End Select
SkipProcessing:
                Next 'End for-each debug options loop
            End If
            ThisArgs = Nothing


            ' Later file copies and the help path are built relative to this folder.
            mstrApplicationDirectory = IO.Path.GetDirectoryName(System.Windows.Forms.Application.ExecutablePath).ToString

            'Create DorvaTor settings directory, if needed
            If Not IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME) Then
                ' The settings folder is created before the PDF subfolder and the file copies that
                ' depend on it. CreateDirectory also creates any missing parent folders.
                IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME)
            End If

            If Not IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & PDFFOLDERNAME) Then
                IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & PDFFOLDERNAME)
            End If

            ' The database is copied from the install folder only when the user's copy is missing,
            ' and with overwrite set to False, so existing user data is never replaced. If the
            ' install folder has no database.mdb, the FileNotFoundException reaches the Catch
            ' below and the program exits.
            If Not IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & DATABASENAME) Then
                IO.File.Copy(mstrApplicationDirectory & "\" & DATABASENAME, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & DATABASENAME, False)
            End If

            ' The UDL file follows the same rule: it is copied once and never overwritten.
            If Not IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & UDLFILE) Then
                IO.File.Copy(mstrApplicationDirectory & "\" & UDLFILE, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & UDLFILE, False)
            End If

            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            ' SourcePath is the per-user folder, ApplicationData\DorvaTor. The copies made above
            ' guarantee the files named in the connection strings exist there.
            Dim SourcePath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME

            ' The network choice comes from My.Settings. When it is off, NetworkDBPath is set to
            ' empty text so no stale path remains.
            If My.Settings.UseNetworkDatabase = True Then
                UseNetworkDB = True
                NetworkDBPath = My.Settings.NetworkDBPath
            Else
                UseNetworkDB = False
                NetworkDBPath = ""
            End If

            ' In Jet mode with a local database, the string names the Jet 4.0 provider and
            ' SourcePath\database.mdb. With the network option on, it becomes "File
            ' Name=SourcePath\dorvator.udl;".
            If mblnIsJetMode Then
                If UseNetworkDB = False Then
                    mstrDatabaseConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SourcePath & "\" & DATABASENAME & ";"
                Else
                    mstrDatabaseConnectionString = "File Name=" & SourcePath & "\" & UDLFILE & ";"
                End If
            End If

            ' In SQL mode the string is replaced with one whose Data Source is a CONTRACTOR entry
            ' in the settings folder. It still names the Jet provider.
            If mblnIsSQLMSDEMode Then
                mstrDatabaseConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & SourcePath & "\CONTRACTOR;"
            End If

            ' This must run after the connection string is built. If it fails, it shows a message
            ' and ends the process, so nothing below runs.
            LoadCultureObject()

            ' license check
            If Not IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & LICENSEFILE) Then
                ' With no license file the copy runs as TRIAL, and _mstrRegisteredUser is never
                ' set.
                _VersionInfo = New Licensing(Licensing.LicenseType.TRIAL)
            Else
                ' On success the registered user name comes back through the ByRef argument, and
                ' the copy runs as PRO. On failure the user is told why and the copy falls back to
                ' TRIAL.
                If FileLicenseIsValidForThisComputer(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\" & DORVATORSETTINGSFOLDERNAME & "\" & LICENSEFILE, _mstrRegisteredUser) Then
                    _VersionInfo = New Licensing(Licensing.LicenseType.PRO)
                Else
                    MessageBox.Show("The license file is invalid for this computer. DorvaTor Accelerator must be licensed separately for each computer or user.", "Invalid or Missing License", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    _VersionInfo = New Licensing(Licensing.LicenseType.TRIAL)
                End If
            End If


            ' Unlike LoadCultureObject, these three loaders only show a message on failure, so
            ' construction goes on with whatever values were set before the error.
            LoadScheduleSettings()

            LoadCommissionSettings()

            LoadAccountingSettings()

            ' HelpNamespace is set through the property getter, so it lands on whichever
            ' HelpProvider the field holds at this point.
            HelpProvider.HelpNamespace = mstrApplicationDirectory & "\" & HELPFILENAME


        Catch ex As System.IO.FileNotFoundException
            ' Only a missing file is caught here, such as a database or UDL source absent from the
            ' install folder. Other exceptions propagate to whoever creates the Culture.
            ' Application.Exit is followed by End, which stops the process at once.
            MessageBox.Show("Application is missing components, or the system is corrupted.  Please contact your developer. The program will now terminate.", "File Not Found Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Application.Exit()
            End
        End Try

    End Sub
    '====================================================================================================
    Public Shared Function NowAtClientBoundary(ByRef argCulture As Culture) As Boolean

        ' The where clause "1=1" counts every CUSTOMER row. The count comes from the COUNT(*)
        ' overload of GetRecordCount, which returns 0 when the query fails.
        Dim NumClients As Integer = CInt(GetRecordCount("CUSTOMER", "1=1", argCulture.DatabaseConnString))

        'Client count is limited by the license
        If NumClients >= argCulture.VersionInfo.MaxClients Then
            ' Reaching the limit counts as being at the boundary. With MaxClients 50, 50 existing
            ' rows give True and 49 give False.
            Return True
        Else
            Return False
        End If
    End Function
    '====================================================================================================
    Private Function HashedArgumentIsOK(ByVal arg_strHash As String) As Boolean
        ' Only the hash codes of the two strings are compared, never the texts themselves. Both
        ' hashes are computed in the same process, so an argument equal to the constant always
        ' matches.
        If DISCONNECTEDLOGINGUID.GetHashCode = arg_strHash.GetHashCode Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads every CULTURE row and routes its KeyValue to a property by KeyName. Rows with a null
    ''' value are skipped, so their properties keep their initializers. When a key appears twice,
    ''' the last row read wins. Numeric keys fall back to 0, 0.0 or port 25 when the stored text is
    ''' not numeric. A value that CBool, CStr or Enum.Parse cannot convert ends the whole load in
    ''' the Catch, which terminates the program.
    ''' </summary>
    Private Sub LoadCultureObject()
        Dim da As New DataAccess(mstrDatabaseConnectionString)
        Try
            da.SQL = "SELECT * FROM CULTURE;"
            ' The False argument is passed through to DataAccess.blnExecuteSQL, and the returned
            ' reader must be closed before da.Close in the Finally block.
            Dim dr As System.Data.OleDb.OleDbDataReader = da.blnExecuteSQL(False)

            While dr.Read
                ' This null check is what lets a row with no value leave its default alone.
                ' Without it, CStr or CBool on DBNull would throw and end the program.
                If Not IsDBNull(dr("KeyValue")) Then
                    Select Case dr("KeyName")
                        Case SUPPRESSSAVEWARNINGS_KEY
                            SuppressSaveWarnings = CBool(dr("KeyValue"))
                        Case SUPPRESSSTARTPAGE_KEY
                            SuppressDashboardOnStartup = CBool(dr("KeyValue"))
                        Case EMAILSUBJECTDEFAULT_KEY
                            EmailSubjectDefault = CStr(dr("KeyValue"))
                        Case EMAILFROMADDRESSDEFAULT_KEY
                            EmailFromAddressDefault = CStr(dr("KeyValue"))
                        Case EMAILNAMEDEFAULT_KEY
                            EmailNameDefault = CStr(dr("KeyValue"))
                        Case SMTPOUTSERVER_KEY
                            SMTPOutServerName = CStr(dr("KeyValue"))
                        Case SMTPPORT_KEY
                            ' IsNumeric runs before CInt, so text such as "abc" gives 25 rather
                            ' than an exception. A value like "25.6" passes the check and CInt
                            ' rounds it to 26.
                            If IsNumeric(dr("KeyValue")) Then
                                SMTPPort = CInt(dr("KeyValue"))
                            Else
                                SMTPPort = 25
                            End If
                        Case TELEPHONEMASK_KEY
                            TelephoneMask = CStr(dr("KeyValue"))
                        Case POSTCODEMASK_KEY
                            PostCodeMask = CStr(dr("KeyValue"))
                        Case MAILSENDMETHOD_KEY
                            ' Enum.Parse takes a member name or a numeric string, matched
                            ' case-sensitively. An unknown name throws, which lands in the Catch
                            ' and terminates the program.
                            MailSendMethod = CType([Enum].Parse(GetType(Enumerations.MailSendMethod), CStr(dr("KeyValue"))), Enumerations.MailSendMethod)
                            'Commission calculation defaults
                        Case COMMISSIONCALCSINCLUDETAXES_KEY
                            CommissionCalcsIncludeTax = CBool(dr("KeyValue"))
                        Case COMMISSIONINCLUDESEXPENSES_KEY
                            CommissionCalcsIncludeExpenses = CBool(dr("KeyValue"))
                        Case COMMISSIONINCLUDESSTDFEES_KEY
                            CommissionCalcsIncludeStandardFees = CBool(dr("KeyValue"))
                        Case COMMISSIONCALCSINCLUDEGST_KEY
                            CommissionCalcsIncludeGST = CBool(dr("KeyValue"))
                        Case COMMISSIONCALCSINCLUDESTATEPROVTAX_KEY
                            CommissionCalcsIncludeStateProvTax = CBool(dr("KeyValue"))
                        Case COMMISSIONGSTRATE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                CommissionGSTRate = CDbl(dr("KeyValue"))
                            Else
                                CommissionGSTRate = 0.0
                            End If
                        Case COMMISSIONSTATEPROVTAXRATE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                CommissionStateProvTaxRate = CDbl(dr("KeyValue"))
                            Else
                                CommissionStateProvTaxRate = 0.0
                            End If
                        Case COMMISSIONTAXRATEDEFAULT_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                CommissionTaxRateDefault = CDbl(dr("KeyValue"))
                            Else
                                CommissionTaxRateDefault = 0.0
                            End If
                        Case DEFAULTAIRCONDITIONING_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultAirConditioning = CInt(dr("KeyValue"))
                            Else
                                DefaultAirConditioning = 0
                            End If
                        Case DEFAULTBASEMENTTYPE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultBasementType = CInt(dr("KeyValue"))
                            Else
                                DefaultBasementType = 0
                            End If
                        Case DEFAULTCLIENTTYPE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultClientType = CInt(dr("KeyValue"))
                            Else
                                DefaultClientType = 0
                            End If
                        Case DEFAULTHEATINGTYPE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultHeatingType = CInt(dr("KeyValue"))
                            Else
                                DefaultHeatingType = 0
                            End If
                        Case DEFAULTHOMESTYLE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultHomeStyle = CInt(dr("KeyValue"))
                            Else
                                DefaultHomeStyle = 0
                            End If
                        Case DEFAULTLEGALRELATIONSHIP_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultLegalRelationship = CInt(dr("KeyValue"))
                            Else
                                DefaultLegalRelationship = 0
                            End If
                        Case DEFAULTPARKINGTYPE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultParkingType = CInt(dr("KeyValue"))
                            Else
                                DefaultParkingType = 0
                            End If
                        Case DEFAULTPAYFREQUENCY_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultPayFrequency = CInt(dr("KeyValue"))
                            Else
                                DefaultPayFrequency = 0
                            End If
                        Case DEFAULTPROPERTYCONDITION_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultPropertyCondition = CInt(dr("KeyValue"))
                            Else
                                DefaultPropertyCondition = 0
                            End If
                        Case DEFAULTPROPERTYTYPE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultPropertyType = CInt(dr("KeyValue"))
                            Else
                                DefaultPropertyType = 0
                            End If
                        Case DEFAULTPROVINCE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultProvinceState = CInt(dr("KeyValue"))
                            Else
                                DefaultProvinceState = 0
                            End If
                        Case DEFAULTCITY_KEY
                            DefaultCity = CStr(dr("KeyValue"))
                        Case DEFAULTCOUNTRY_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                DefaultCountry = CInt(dr("KeyValue"))
                            Else
                                DefaultCountry = 0
                            End If
                        Case USERPROVINCE_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                UserProvince = CInt(dr("KeyValue"))
                            Else
                                UserProvince = 0
                            End If
                        Case USERPROVINCEASTEXT_KEY
                            UserProvinceAsText = CStr(dr("KeyValue"))
                        Case USERCOUNTRY_KEY
                            If IsNumeric(dr("KeyValue")) Then
                                UserCountry = CInt(dr("KeyValue"))
                            Else
                                UserCountry = 0
                            End If
                        Case USERCOUNTRYASTEXT_KEY
                            UserCountryAsText = CStr(dr("KeyValue"))
                        Case USERADDRESS_KEY
                            UserAddress = CStr(dr("KeyValue"))
                        Case USERCELLULAR_KEY
                            UserCellular = CStr(dr("KeyValue"))
                        Case USERCITY_KEY
                            UserCity = CStr(dr("KeyValue"))
                        Case USEREMAIL_KEY
                            UserEmail = CStr(dr("KeyValue"))
                        Case USERFAX_KEY
                            UserFax = CStr(dr("KeyValue"))
                        Case USERNAME_KEY
                            UserName = CStr(dr("KeyValue"))
                        Case USERPOSTCODE_KEY
                            UserPostCode = CStr(dr("KeyValue"))
                        Case USERTELEPHONE_KEY
                            UserTelephone = CStr(dr("KeyValue"))
                        Case APPLICATIONLOGINUSERNAME_KEY
                            ApplicationLoginUsername = CStr(dr("KeyValue"))
                        Case APPLICATIONLOGINPASSWORD_KEY
                            ApplicationLoginPassword = CStr(dr("KeyValue"))
                        Case APPLICATIONLOGINREMEMBERPASSWORD_KEY
                            ApplicationLoginRememberPassword = CBool(dr("KeyValue"))
                        Case TEXT1FIELD_KEY
                            ' Custom field labels are written into the shared CustomFields object,
                            ' which the field initializer created before this method runs.
                            Me.CustomFields.Text1 = CStr(dr("KeyValue"))
                        Case TEXT2FIELD_KEY
                            Me.CustomFields.Text2 = CStr(dr("KeyValue"))
                        Case TEXT3FIELD_KEY
                            Me.CustomFields.Text3 = CStr(dr("KeyValue"))
                        Case TEXT4FIELD_KEY
                            Me.CustomFields.Text4 = CStr(dr("KeyValue"))
                        Case TEXT5FIELD_KEY
                            Me.CustomFields.Text5 = CStr(dr("KeyValue"))
                        Case DATE1FIELD_KEY
                            Me.CustomFields.Date1 = CStr(dr("KeyValue"))
                        Case DATE2FIELD_KEY
                            Me.CustomFields.Date2 = CStr(dr("KeyValue"))
                        Case DATE3FIELD_KEY
                            Me.CustomFields.Date3 = CStr(dr("KeyValue"))
                    End Select
                End If
            End While
            ' The reader is closed inside the Try, so after an exception it is only released when
            ' da.Close runs in the Finally.
            dr.Close()
            dr = Nothing
        Catch ex As Exception
            ' ThrowErrorMessage only displays the message. The End that follows is what stops the
            ' application when the settings cannot be read.
            ThrowErrorMessage(ex, 911, "Could not initialize application settings. The program will now terminate.", MessageBoxIcon.Error)
            End
        Finally
            da.Close()
            da = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Converts stored text to a TimeSpan, using TimeSpan.Zero when parsing fails. "08:30" gives 8
    ''' hours 30 minutes, "8am" gives Zero, and a bare "9" parses as 9 days, not 9 hours.
    ''' </summary>
    Private Function GetTimeSpan(ByVal TimeString As String) As TimeSpan
        Dim T As TimeSpan
        If TimeSpan.TryParse(TimeString, T) Then
            Return T
        Else
            Return TimeSpan.Zero
        End If
    End Function
    ''' <summary>
    ''' Despite its name, this only shows a message box built as "&lt;code&gt; - &lt;message&gt; The
    ''' error message (for technical support personnel) is: &lt;exception message&gt; Please contact
    ''' your developer." It raises nothing, so each caller decides whether to go on or End.
    ''' </summary>
    Private Sub ThrowErrorMessage(ByRef arg_objExc As System.Exception, ByVal arg_intInternalErrorCode As Integer, ByVal arg_strMessage As String, ByVal arg_objErrorTypeIcon As MessageBoxIcon)
        'MessageBox utility wrapper
        MessageBox.Show(arg_intInternalErrorCode.ToString & " - " & arg_strMessage & " The error message (for technical support personnel) is: " & arg_objExc.Message & " Please contact your developer.", "Application Error", MessageBoxButtons.OK, arg_objErrorTypeIcon)
    End Sub

    ''' <summary>
    ''' Builds a connection string from the file path with ContractorConnString, then makes the new
    ''' Project current. Any earlier Project object is simply replaced.
    ''' </summary>
    Public Sub OpenProject(ByVal strProjectPathAndFileName As String)
        Dim NewProject As New Project(New ContractorConnString(strProjectPathAndFileName).ToString)
        CurrentProject = NewProject
    End Sub

    ''' <summary>
    ''' Reads SCHEDULESETTINGS by KeyName. There is no DBNull check here, so a null KeyValue makes
    ''' CStr throw. The loop then stops in the Catch, and later keys keep their defaults.
    ''' </summary>
    Private Sub LoadScheduleSettings()
        Dim da As New DataAccess(DatabaseConnString)
        Try
            da.SQL = "SELECT * FROM SCHEDULESETTINGS;"
            Dim dr As System.Data.OleDb.OleDbDataReader = da.blnExecuteSQL(False)

            While dr.Read
                Select Case dr("KeyName")
                    Case SCHEDULEWORKDAYSTARTTIME_KEY
                        ' Start and end times go through GetTimeSpan, so text that cannot be
                        ' parsed becomes TimeSpan.Zero instead of an error.
                        ScheduleStartTime = GetTimeSpan(CStr(dr("KeyValue")))
                    Case SCHEDULEWORKDAYENDTIME_KEY
                        ScheduleEndTime = GetTimeSpan(CStr(dr("KeyValue")))
                    Case SCHEDULEDEFAULTVIEW_KEY
                        ' The stored value is converted straight to a Janus ScheduleView member. A
                        ' value that cannot convert throws, and the error is handled by the Catch
                        ' below.
                        ScheduleToolbarSettings.DefaultView = CType(dr("KeyValue"), Janus.Windows.Schedule.ScheduleView)
                End Select
            End While
            dr.Close()
            dr = Nothing

        Catch ex As Exception
            ThrowErrorMessage(ex, 911, "Could not load project Schedule Settings.", MessageBoxIcon.Error)
        Finally
            da.Close()
            da = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Reads ACCOUNTINGSETTINGS rows into the AccountingSettings object. Each recognized rate takes
    ''' the stored number, or 0.0 when the value is not numeric or is null, because IsNumeric
    ''' returns False for DBNull. Other keys are ignored.
    ''' </summary>
    Private Sub LoadAccountingSettings()
        Dim da As New DataAccess(DatabaseConnString)
        Try
            da.SQL = "SELECT * FROM ACCOUNTINGSETTINGS;"
            Dim dr As System.Data.OleDb.OleDbDataReader = da.blnExecuteSQL(False)

            While dr.Read
                Select Case dr("KeyName")
                    Case ACCOUNTING_INCOME_GST_KEY
                        If IsNumeric(dr("KeyValue")) Then
                            AccountingSettings.IncomeGSTRate = CDbl(dr("KeyValue"))
                        Else
                            AccountingSettings.IncomeGSTRate = 0.0
                        End If
                    Case ACCOUNTING_INCOME_PROVSTATETAX_KEY
                        If IsNumeric(dr("KeyValue")) Then
                            AccountingSettings.IncomeProvStateTaxRate = CDbl(dr("KeyValue"))
                        Else
                            AccountingSettings.IncomeProvStateTaxRate = 0.0
                        End If
                    Case ACCOUNTING_EXPENSE_GST_KEY
                        If IsNumeric(dr("KeyValue")) Then
                            AccountingSettings.ExpenseGSTRate = CDbl(dr("KeyValue"))
                        Else
                            AccountingSettings.ExpenseGSTRate = 0.0
                        End If
                    Case ACCOUNTING_EXPENSE_PROVSTATETAX_KEY
                        If IsNumeric(dr("KeyValue")) Then
                            AccountingSettings.ExpenseProvStateTaxRate = CDbl(dr("KeyValue"))
                        Else
                            AccountingSettings.ExpenseProvStateTaxRate = 0.0
                        End If
                End Select
            End While
            dr.Close()
            dr = Nothing

        Catch ex As Exception
            ThrowErrorMessage(ex, 911, "Could not load project Schedule Settings.", MessageBoxIcon.Error)
        Finally
            da.Close()
            da = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Every COMMISSION_CONFIG row overwrites all ten values, so with several rows the last one
    ''' read wins. With no rows, the Commission object keeps its own defaults. A null in any column
    ''' makes the conversion throw, which leaves the later fields of that row unset.
    ''' </summary>
    Private Sub LoadCommissionSettings()
        Dim da As New DataAccess(DatabaseConnString)
        Try
            da.SQL = "SELECT * FROM COMMISSION_CONFIG;"
            Dim dr As System.Data.OleDb.OleDbDataReader = da.blnExecuteSQL(False)
            While dr.Read
                CommissionDefaults.CurrencyFlat = CStr(dr("CurrencyFlat"))
                CommissionDefaults.CurrencyTiered = CStr(dr("CurrencyTiered"))
                CommissionDefaults.FixedRate = CDbl(dr("FixedRate"))
                CommissionDefaults.FlatFee = CDbl(dr("FlatFee"))
                CommissionDefaults.IsFixedRate = CBool(dr("IsFixedRate"))
                CommissionDefaults.IsFlatFee = CBool(dr("IsFlatFee"))
                CommissionDefaults.IsTiered = CBool(dr("IsTiered"))
                CommissionDefaults.Tier1Ceiling = CDbl(dr("Tier1Ceiling"))
                CommissionDefaults.Tier1Rate = CDbl(dr("Tier1Rate"))
                CommissionDefaults.Tier2Rate = CDbl(dr("Tier2Rate"))
            End While
            dr.Close()
            dr = Nothing
        Catch ex As Exception
            ThrowErrorMessage(ex, 911, "Could not load project Schedule Settings.", MessageBoxIcon.Error)
        Finally
            da.Close()
            da = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Runs "SELECT field FROM table WHERE clause;" and returns the value of the last row as a
    ''' Long. It returns -1 when there are no rows, the value is null or an error occurs. A
    ''' non-numeric, non-null value leaves the previous result unchanged.
    ''' </summary>
    Public Shared Function GetNumericField(ByVal arg_TableName As String, ByVal arg_FieldName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String, Optional ByVal arg_strExplicitField As String = "") As Long
        Dim da As New DataAccess(arg_strDBConnString)
        GetNumericField = -1
        Dim dr As System.Data.OleDb.OleDbDataReader
        ' The where clause is always appended, so callers must pass one, for example "1=1" to
        ' match all rows. Table, field and clause are inserted into the SQL text as given.
        da.SQL = "SELECT " & arg_FieldName & " FROM " & arg_TableName & " WHERE " & arg_WhereClause & ";"
        Try
            dr = da.blnExecuteSQL(False)
            While dr.Read
                ' Pass arg_strExplicitField when arg_FieldName is an expression rather than a
                ' column name. For example, "MAX(ID) AS TopID" with explicit field "TopID" reads
                ' the aliased column.
                If arg_strExplicitField <> "" Then
                    If IsDBNull(dr(arg_strExplicitField)) Then
                        GetNumericField = -1
                    Else
                        If IsNumeric(dr(arg_strExplicitField)) Then
                            GetNumericField = CLng(dr(arg_strExplicitField))
                        End If
                    End If
                Else
                    If IsDBNull(dr(arg_FieldName)) Then
                        GetNumericField = -1
                    Else
                        If IsNumeric(dr(arg_FieldName)) Then
                            GetNumericField = CLng(dr(arg_FieldName))
                        End If
                    End If
                End If
            End While
        Catch ex As Exception
            ' After the message, the function returns -1, the same as when no row is found, so
            ' callers cannot tell an error from an empty result.
            MessageBox.Show("An error has occurred in GetNumericField function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetNumericField = -1
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sums a column with SUM(...) AS SumOfField. SUM over no rows yields null, so an empty match
    ''' returns 0.0, as does an error. For example, summing 10.5 and 4 gives 14.5.
    ''' </summary>
    Public Shared Function GetSumOfField(ByVal arg_TableName As String, ByVal arg_FieldName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String) As Double
        Dim da As New DataAccess(arg_strDBConnString)
        GetSumOfField = 0.0
        Dim dr As System.Data.OleDb.OleDbDataReader
        da.SQL = "SELECT SUM(" & arg_FieldName & ") As SumOfField FROM " & arg_TableName & " WHERE " & arg_WhereClause & ";"
        Try
            dr = da.blnExecuteSQL(False)
            While dr.Read
                If IsDBNull(dr("SumOfField")) Then
                    GetSumOfField = 0.0
                Else
                    If IsNumeric(dr("SumOfField")) Then
                        GetSumOfField = CDbl(dr("SumOfField"))
                    End If
                End If
            End While
        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetSumOfField function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetSumOfField = 0.0
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' This overload runs a complete query supplied by the caller and reads the column named by
    ''' argCountAliasName from the first row only. For example, "SELECT COUNT(*) AS N FROM X WHERE
    ''' ..." with alias "N".
    ''' </summary>
    Public Shared Function GetRecordCount(ByVal arg_SQLQuery As StringBuilder, ByVal argCountAliasName As String, ByVal arg_strDBConnString As String) As Long
        Dim da As New DataAccess(arg_strDBConnString)
        GetRecordCount = 0
        da.SQL = arg_SQLQuery.ToString
        Dim dr As System.Data.OleDb.OleDbDataReader
        Try
            dr = da.blnExecuteSQL(False)
            ' A reader of Nothing from blnExecuteSQL is treated as a count of 0 instead of raising
            ' an exception. The early Exit Function still runs the Finally block.
            If dr Is Nothing Then
                GetRecordCount = 0
                Exit Function
            End If

            If dr.Read Then
                If IsDBNull(dr(argCountAliasName)) Then
                    GetRecordCount = 0
                Else
                    GetRecordCount = CLng(dr(argCountAliasName))
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetRecordCount (2) function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetRecordCount = 0
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' This overload wraps the table and where clause in "SELECT COUNT(*) As RowCount FROM ...
    ''' WHERE ...;". For example, ("CUSTOMER", "1=1", cs) returns the number of customers, and 0 on
    ''' an error.
    ''' </summary>
    Public Shared Function GetRecordCount(ByVal arg_TableName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String) As Long
        Dim da As New DataAccess(arg_strDBConnString)
        GetRecordCount = 0
        Dim dr As System.Data.OleDb.OleDbDataReader
        da.SQL = "SELECT COUNT(*) As RowCount FROM " & arg_TableName & " WHERE " & arg_WhereClause & ";"
        Try
            dr = da.blnExecuteSQL(False)
            If dr Is Nothing Then
                GetRecordCount = 0
                Exit Function
            End If

            If dr.Read Then
                If IsDBNull(dr("RowCount")) Then
                    GetRecordCount = 0
                Else
                    GetRecordCount = CLng(dr("RowCount"))
                End If
            End If

        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetRecordCount (1) function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetRecordCount = 0
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the last row's value as text, or empty text for null, no rows or an error. No
    ''' semicolon is added. arg_strOrderBy is appended as given, so it must include the words ORDER
    ''' BY. With ordering, the last row in that order decides the result.
    ''' </summary>
    Public Shared Function GetTextField(ByVal arg_TableName As String, ByVal arg_FieldName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String, Optional ByVal arg_strExplicitField As String = "", Optional ByVal arg_strOrderBy As String = "") As String
        Dim da As New DataAccess(arg_strDBConnString)
        Dim dr As System.Data.OleDb.OleDbDataReader
        GetTextField = ""
        da.SQL = "SELECT " & arg_FieldName & " FROM " & arg_TableName & " WHERE " & arg_WhereClause & " " & arg_strOrderBy
        Try
            dr = da.blnExecuteSQL(False)
            While dr.Read
                If arg_strExplicitField <> "" Then
                    If IsDBNull(dr(arg_strExplicitField)) Then
                        GetTextField = ""
                    Else
                        GetTextField = CStr(dr(arg_strExplicitField))
                    End If
                Else
                    If IsDBNull(dr(arg_FieldName)) Then
                        GetTextField = ""
                    Else
                        GetTextField = CStr(dr(arg_FieldName))
                    End If
                End If
            End While
        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetTextField function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetTextField = ""
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' There is no initial assignment, so no rows, a null value and an error all return Date's
    ''' default, DateTime.MinValue. Callers should test for MinValue, not for Nothing.
    ''' </summary>
    Public Shared Function GetDateField(ByVal arg_TableName As String, ByVal arg_FieldName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String, Optional ByVal arg_strExplicitField As String = "") As DateTime
        Dim da As New DataAccess(arg_strDBConnString)
        Dim dr As System.Data.OleDb.OleDbDataReader
        da.SQL = "SELECT " & arg_FieldName & " FROM " & arg_TableName & " WHERE " & arg_WhereClause & ";"
        Try
            dr = da.blnExecuteSQL(False)
            While dr.Read
                If arg_strExplicitField <> "" Then
                    If IsDBNull(dr(arg_strExplicitField)) Then
                        GetDateField = Nothing
                    Else
                        GetDateField = CDate(dr(arg_strExplicitField))
                    End If
                Else
                    If IsDBNull(dr(arg_FieldName)) Then
                        GetDateField = Nothing
                    Else
                        GetDateField = CDate(dr(arg_FieldName))
                    End If
                End If
            End While
        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetDateField function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetDateField = DateTime.MinValue
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' A missing row, a null value and an error all return False, the same as a stored False.
    ''' Callers cannot tell them apart.
    ''' </summary>
    Public Shared Function GetBooleanField(ByVal arg_TableName As String, ByVal arg_FieldName As String, ByVal arg_WhereClause As String, ByVal arg_strDBConnString As String, Optional ByVal arg_strExplicitField As String = "") As Boolean
        Dim da As New DataAccess(arg_strDBConnString)
        Dim dr As System.Data.OleDb.OleDbDataReader
        da.SQL = "SELECT " & arg_FieldName & " FROM " & arg_TableName & " WHERE " & arg_WhereClause & ";"
        Try
            dr = da.blnExecuteSQL(False)
            While dr.Read
                If arg_strExplicitField <> "" Then
                    If IsDBNull(dr(arg_strExplicitField)) Then
                        GetBooleanField = False
                    Else
                        GetBooleanField = CBool(dr(arg_strExplicitField))
                    End If
                Else
                    If IsDBNull(dr(arg_FieldName)) Then
                        GetBooleanField = False
                    Else
                        GetBooleanField = CBool(dr(arg_FieldName))
                    End If
                End If
            End While
        Catch ex As Exception
            MessageBox.Show("An error has occurred in GetBooleanField function.", "Application Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            GetBooleanField = False
        Finally
            dr = Nothing
            da.Close()
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sets or adds an appSettings entry in the executable's .config file and saves the file at
    ''' once. When the config file is missing, LoadConfigDocument returns an empty document. That
    ''' document has no appSettings node, so this throws InvalidOperationException to the caller.
    ''' </summary>
    Friend Shared Sub WriteConfigurationSetting(ByVal key As String, ByVal value As String)
        Dim doc As XmlDocument = LoadConfigDocument()
        Dim node As XmlNode = doc.SelectSingleNode("//appSettings")

        If node Is Nothing Then
            Throw New InvalidOperationException("AppSettings section not found in config file.")
        End If

        Try
            ' "//add" searches from the document root, not only inside appSettings, so the first
            ' add element with this key anywhere in the file is the one updated.
            Dim elem As XmlElement = CType(node.SelectSingleNode(String.Format("//add[@key='{0}']", key)), XmlElement)
            If elem IsNot Nothing Then
                elem.SetAttribute("value", value)
            Else
                ' When no entry exists, a new add element with the key and value is appended under
                ' appSettings.
                elem = doc.CreateElement("add")
                elem.SetAttribute("key", key)
                elem.SetAttribute("value", value)
                node.AppendChild(elem)
            End If
            ' The whole document is written back to the same path, replacing the file. A save
            ' error only shows a message and is not rethrown.
            doc.Save(GetConfigFilePath())
        Catch ex As Exception
            MessageBox.Show("An error occurred while writing to configuration setting file", "Config Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Shared Function LoadConfigDocument() As XmlDocument
        Dim doc As XmlDocument = Nothing
        Try
            doc = New XmlDocument()
            ' With XmlResolver set to Nothing, Load does not fetch any external DTDs or entities
            ' that the file references.
            doc.XmlResolver = Nothing
            doc.Load(GetConfigFilePath())
            Return doc
        Catch e As System.IO.FileNotFoundException
            ' After a missing-file message, the returned document is the new empty XmlDocument,
            ' not Nothing.
            MessageBox.Show("No configuration file found: " & e.Message)
            Return doc
        End Try
    End Function
    Private Shared Function GetConfigFilePath() As String
        ' Location is the path of the assembly containing this code, so C:\App\DorvaTor.exe gives
        ' C:\App\DorvaTor.exe.config.
        Return System.Reflection.Assembly.GetExecutingAssembly().Location + ".config"
    End Function

    Public Sub CreateNewProjectFile(ByVal argFileName As String)
        Try
            ' The project template in the install folder is copied with overwrite set to True, so
            ' an existing file at argFileName is replaced. Only a missing template is reported;
            ' other I/O errors reach the caller.
            System.IO.File.Copy(mstrApplicationDirectory & "\" & "project_template.ctrk", argFileName, True)
        Catch ex As System.IO.FileNotFoundException
            MessageBox.Show("File not found error: " & ex.Message, "File Not Found", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Checks an address against a fixed pattern. The local part allows letters, digits,
    ''' underscore, hyphen and dot. The domain is either dot-ended labels or a bracketed address of
    ''' three numbers and dots, followed by a final part of 2 to 4 letters or 1 to 3 digits.
    ''' </summary>
    Public Shared Function EmailAddressIsValid(ByVal argEmailAddress As String) As Boolean
        'regex for emails
        Dim strRegex As String = "^([a-zA-Z0-9_\-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([a-zA-Z0-9\-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"
        Dim re As New System.Text.RegularExpressions.Regex(strRegex)
        If re.IsMatch(argEmailAddress) Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function GetCurrentAccountingPeriodID() As String
        ' Returns the ID of the ACCOUNTINGPERIOD row flagged active, as text. It returns empty
        ' text when none is active, and the last one read when several are.
        Return GetTextField("ACCOUNTINGPERIOD", "ID", "ISACTIVE=TRUE", mstrDatabaseConnectionString)
    End Function

    ''' <summary>
    ''' Reports whether the given subkey, such as a ProgID name, exists under HKEY_CLASSES_ROOT. The
    ''' key is opened read-only and closed again when found.
    ''' </summary>
    Public Shared Function IsApplicationInstalled(ByVal pSubKey As String) As Boolean
        Dim RegKey As Microsoft.Win32.RegistryKey
        Dim ReturnVal As Boolean = False
        RegKey = Registry.ClassesRoot
        Dim oSubKey As Microsoft.Win32.RegistryKey
        oSubKey = RegKey.OpenSubKey(pSubKey)
        If Not (oSubKey Is Nothing) Then
            ReturnVal = True
            oSubKey.Close()
            Return ReturnVal
        Else
            ReturnVal = False
            Return ReturnVal
        End If
    End Function

    ''' <summary>
    ''' Returns whatever Volume.GetVolumeSerial gives for drive "C".
    ''' FileLicenseIsValidForThisComputer compares this value against the third field of the license
    ''' text.
    ''' </summary>
    Public Shared Function GetComputerIdentification() As String
        'Uses the volume serial number of the c: drive to identify the computer
        Dim ComputerObjects As String = ""
        Dim vol As Volume = New Volume
        ComputerObjects = vol.GetVolumeSerial("C")
        Return ComputerObjects
    End Function

    ''' <summary>
    ''' Queries WMI Win32_NetworkAdapterConfiguration and keeps the MacAddress of the last adapter
    ''' with IPEnabled set. It returns empty text when no adapter qualifies.
    ''' </summary>
    Public Shared Function GetMacAddress() As String
        Dim mc As New ManagementClass("Win32_NetworkAdapterConfiguration")
        Dim moc As ManagementObjectCollection = mc.GetInstances()
        Dim MACAddress As String = ""
        For Each mo As ManagementObject In moc

            If mo("IPEnabled") = True Then
                MACAddress = mo("MacAddress").ToString()
            End If

        Next
        Return MACAddress
    End Function

    ''' <summary>
    ''' Builds a Google Maps query. Each argument is split on spaces, every word is escaped, and
    ''' each is followed by "+". The result is GetMappingURL, which serves as the accumulator,
    ''' appended to the base query.
    ''' </summary>
    Public Shared Function GetMappingURL(ByVal arg_strAddress As String, ByVal arg_strCity As String, ByVal arg_strProvState As String, ByVal arg_strCountry As String, ByVal arg_strPostCode As String) As String
        GetMappingURL = ""
        Dim MapURL As String = "http://maps.google.com/maps?f=q&hl=en&q="
        Dim AddressArray() As String = Split(arg_strAddress, " ")
        Dim CityArray() As String = Split(arg_strCity, " ")
        Dim ProvStateArray() As String = Split(arg_strProvState, " ")
        Dim CountryArray() As String = Split(arg_strCountry, " ")
        Dim PostCodeArray() As String = Split(arg_strPostCode, " ")
        ' For example, "12 Main St", "Ottawa", "ON", "Canada", "K1A 0B1" gives
        ' q=12+Main+St+Ottawa+ON+Canada+K1A+0B1+. An empty part splits into one empty word and
        ' adds an extra "+".
        For Each X As String In AddressArray
            GetMappingURL &= Uri.EscapeDataString(X) & "+"
        Next
        For Each X As String In CityArray
            GetMappingURL &= Uri.EscapeDataString(X) & "+"
        Next
        For Each X As String In ProvStateArray
            GetMappingURL &= Uri.EscapeDataString(X) & "+"
        Next
        For Each X As String In CountryArray
            GetMappingURL &= Uri.EscapeDataString(X) & "+"
        Next
        For Each X As String In PostCodeArray
            GetMappingURL &= Uri.EscapeDataString(X) & "+"
        Next
        Return MapURL & GetMappingURL
    End Function
    '============================================================================================
    Public Shared Sub DisposeCOMObject(ByVal obj As Object)
        ' Releasing an application object using Marshal.ReleaseComObject fully
        ' releases the COM object. The COM object will be removed from memory.
        Try
            ' ReleaseComObject returns the remaining reference count, so the loop repeats until it
            ' reaches 0. Setting obj to Nothing afterwards clears only this ByVal copy, not the
            ' caller's variable.
            If obj Is Nothing Then Exit Sub
            Do While (System.Runtime.InteropServices.Marshal.ReleaseComObject(obj) > 0)
            Loop

        Catch e2 As SystemException
        Finally
            obj = Nothing
        End Try
    End Sub
    'Altered this function to grab the custom table instead
    Public Sub SaveSettingToDatabase(ByVal KeyName As String, ByVal KeyValue As String, Optional ByVal CustomSettingsTable As String = "")
        ' This sub updates the new KeyValue info into the database onto the applicable
        ' KeyName.  An optional table name replaces the CULTURE table.
        Dim da As New DataAccess(DatabaseConnString)
        ' Double quotes are doubled because the SQL string literals below are delimited with
        ' double quotes. For example, He said "hi" becomes He said ""hi"". A Nothing value is
        ' saved as empty text.
        Dim SafeKeyValue As String = If(KeyValue, "").Replace("""", """""")
        Dim SafeKeyName As String = If(KeyName, "").Replace("""", """""")
        ' The custom table name is inserted into the statement as given. Both branches only
        ' UPDATE, so a KeyName with no existing row is not saved anywhere.
        If CustomSettingsTable <> "" Then
            da.blnExecuteSQL("UPDATE " & CustomSettingsTable & " SET KeyValue = """ & SafeKeyValue & """ WHERE KeyName = """ & SafeKeyName & """;", False)
        Else
            da.blnExecuteSQL("UPDATE CULTURE SET KeyValue = """ & SafeKeyValue & """ WHERE KeyName = """ & SafeKeyName & """;", False)
        End If

        ' The connection is closed only on this path. An exception from blnExecuteSQL propagates
        ' to the caller before the close.
        da.Close()
        da = Nothing

    End Sub
    ''' <summary>
    ''' Wraps the first cell's text of each selected grid row in double quotes and joins them with
    ''' commas. For example, rows 7 and 12 give "7","12", ready for an SQL IN (...) list. An empty
    ''' selection gives empty text.
    ''' </summary>
    Public Shared Function GetIDsSQLfromRows(ByRef SelectedRows As Janus.Windows.GridEX.GridEXSelectedItemCollection) As String
        Dim ReturnStr As String = ""
        For Each Item As Janus.Windows.GridEX.GridEXSelectedItem In SelectedRows
            ReturnStr &= """" & Item.GetRow.Cells(0).Text & ""","
        Next
        ReturnStr = ReturnStr.TrimEnd(","c)
        Return ReturnStr
    End Function
    '============================================================================================
    Public Shared Function Encrypt(ByVal argString As String) As Byte()
        ' Despite the name, this returns the 16-byte MD5 digest of the UTF-8 bytes. The digest
        ' cannot be turned back into the string.
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim encoder As New System.Text.UTF8Encoding
        Return md5.ComputeHash(encoder.GetBytes(argString))
    End Function
    '============================================================================================
    Public Shared Function EncryptRijndael(ByVal argString As String) As String
        ' The text is encrypted with the Rijndael provider of the Symmetric class and returned as
        ' Base64. DecryptRijndael builds the same provider and key to read it back.
        Dim objSymm As New DorvaTor.Encryption.Symmetric(DorvaTor.Encryption.Symmetric.Provider.Rijndael, True)
        Dim enTxt As DorvaTor.Encryption.Data
        Dim k As DorvaTor.Encryption.Data
        k = New DorvaTor.Encryption.Data(RIJNDAELENCRYPTION_KEY)
        enTxt = objSymm.Encrypt(New DorvaTor.Encryption.Data(argString), k)
        Return enTxt.ToBase64()
    End Function
    '============================================================================================
    Public Shared Function DecryptRijndael(ByVal argEncryptedString As String) As String
        Dim objSymm As New DorvaTor.Encryption.Symmetric(DorvaTor.Encryption.Symmetric.Provider.Rijndael, True)
        Dim deTxt As DorvaTor.Encryption.Data
        Dim k As DorvaTor.Encryption.Data
        Dim data As DorvaTor.Encryption.Data
        k = New DorvaTor.Encryption.Data(RIJNDAELENCRYPTION_KEY)
        data = New DorvaTor.Encryption.Data
        ' The input must be the Base64 text produced by EncryptRijndael, since it is assigned to
        ' the Base64 property before decryption.
        data.Base64 = argEncryptedString
        deTxt = objSymm.Decrypt(data, k)
        Return deTxt.ToString()
    End Function
    '============================================================================================
    Public Shared Function Encryption_GetTextDigest(ByVal argString) As String
        Dim returnDigest As String = String.Empty
        Dim returnCode() As Byte
        Dim md5 As New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim encoder As New System.Text.UTF8Encoding
        ' The parameter has no type, so argString is an Object passed to GetBytes. The digest is
        ' always 16 bytes.
        returnCode = md5.ComputeHash(encoder.GetBytes(argString))

        'Base64 output keeps more of the hash than a 32 char string
        'and lowers the chance of colliding hash keys.

        returnDigest = System.Convert.ToBase64String(returnCode).TrimEnd("=".ToCharArray)

        ' 16 bytes encode to 24 Base64 characters ending in "==". Trimming the padding leaves a
        ' 22-character digest.
        Return returnDigest
    End Function

    ''' <summary>
    ''' Decrypts the license file and accepts it only when the text splits on "|" into exactly four
    ''' fields and the third field equals this computer's identification. The first field then
    ''' becomes the registered user.
    ''' </summary>
    Private Function FileLicenseIsValidForThisComputer(ByVal LicenseFilePath As String, ByRef argRegisteredUser As String) As Boolean

        ' This is set first so that every rejected path reports "Not Registered" through the ByRef
        ' argument.
        argRegisteredUser = "Not Registered"

        'Returns whether or not a license file can run on this computer

        If Not IO.File.Exists(LicenseFilePath) Then Return False

        Dim FileContent As String = My.Computer.FileSystem.ReadAllText(LicenseFilePath)

        ' An empty file is rejected before decryption is attempted.
        If FileContent = "" Then Return False

        FileContent = DecryptRijndael(FileContent)

        Dim Chunks() As String = FileContent.Split("|"c)

        ' For example, "name|a|serial|b" passes this check, while a text with three or five fields
        ' returns False.
        If Chunks.Length <> 4 Then Return False


        Try
            Dim LocalSerial As String = Chunks(2)
            ' Chunks(2) is the third field. Only an exact match with GetComputerIdentification
            ' lets the license run on this computer.
            If LocalSerial <> GetComputerIdentification() Then
                Return False
            Else
                argRegisteredUser = Chunks(0)
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
End Class
