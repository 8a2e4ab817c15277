' Holds one client's contact details as plain settable properties, for editing in a PropertyGrid
' and for other code to fill and read. Each property stores into its own private field and returns
' it, with no validation, change notification or saving. The component-model attributes drive the
' grid. The class-level ones caption the object and pick the first selected property, Category
' groups the editable fields under one heading, and Browsable(False) hides the fixed Type.
Option Explicit On
Option Strict On

Imports System.ComponentModel

''' <summary>
''' DefaultProperty makes a PropertyGrid select LastName first when a mapper is shown, and
''' Description supplies the caption the component model reports for the class.
''' </summary>
<Description("Contact Details"), DefaultProperty("LastName")> Public Class ClientMapper

    Private mType As Enumerations.ContactMapperType

    'the new Client details
    Private mstrFirstName As String
    ''' <summary>
    ''' String fields start as Nothing, not an empty string, until their setter runs, so a caller
    ''' reading an untouched property gets Nothing back.
    ''' </summary>
    Private mstrLastName As String
    Private mstrAddress1 As String
    Private mstrAddress2 As String
    Private mstrCity As String
    Private mstrProvinceState As String
    Private mstrCountry As String
    Private mstrPostCode As String
    Private mstrTelephone As String
    Private mstrFax As String
    Private mstrCellular As String
    Private mstrEmailAddress As String
    ''' <summary>
    ''' Date is a value type, so an unset Birthday reads as Date.MinValue (1/1/0001) rather than
    ''' Nothing. Code that needs to know whether a birthday was given has to compare against that
    ''' value.
    ''' </summary>
    Private mdtBirthdate As Date
    Private mstrClientNum As String
    Private mstrEmployerCompany As String
    Private mstrNotes As String

    ''' <summary>
    ''' Checked is a field, not a property, so PropertyGrid and TypeDescriptor-based binding do not
    ''' list it. Only code that touches it directly sees or changes it.
    ''' </summary>
    Public Checked As Boolean

    ''' <summary>
    ''' The getter returns Client whatever mType holds. There is no setter, and Browsable(False)
    ''' keeps the property out of the grid.
    ''' </summary>
    <Browsable(False), ReadOnlyAttribute(True), CategoryAttribute("New Contact Details")> Public ReadOnly Property Type() As Enumerations.ContactMapperType
        Get
            Return Enumerations.ContactMapperType.Client
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue("") lets the grid show an empty string as unchanged (not bold) and makes Reset
    ''' set the value back to "". Bindable(False) keeps the property out of data-binding pickers,
    ''' and DesignOnly(False) leaves it editable at run time.
    ''' </summary>
    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property FirstName() As String
        Get
            Return mstrFirstName
        End Get
        Set(ByVal Value As String)
            mstrFirstName = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property LastName() As String
        Get
            Return mstrLastName
        End Get
        Set(ByVal Value As String)
            mstrLastName = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Address1() As String
        Get
            Return mstrAddress1
        End Get
        Set(ByVal Value As String)
            mstrAddress1 = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Address2() As String
        Get
            Return mstrAddress2
        End Get
        Set(ByVal Value As String)
            mstrAddress2 = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property City() As String
        Get
            Return mstrCity
        End Get
        Set(ByVal Value As String)
            mstrCity = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property ProvinceState() As String
        Get
            Return mstrProvinceState
        End Get
        Set(ByVal Value As String)
            mstrProvinceState = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Country() As String
        Get
            Return mstrCountry
        End Get
        Set(ByVal Value As String)
            mstrCountry = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property PostCode() As String
        Get
            Return mstrPostCode
        End Get
        Set(ByVal Value As String)
            mstrPostCode = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Telephone() As String
        Get
            Return mstrTelephone
        End Get
        Set(ByVal Value As String)
            mstrTelephone = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Fax() As String
        Get
            Return mstrFax
        End Get
        Set(ByVal Value As String)
            mstrFax = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property Cellular() As String
        Get
            Return mstrCellular
        End Get
        Set(ByVal Value As String)
            mstrCellular = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> Public Property EmailAddress() As String
        Get
            Return mstrEmailAddress
        End Get
        Set(ByVal Value As String)
            mstrEmailAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter accepts any Date, past or future, with no range check.
    ''' </summary>
    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")> _
    Public Property Birthday() As Date
        Get
            Return mdtBirthdate
        End Get
        Set(ByVal Value As Date)
            mdtBirthdate = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept as a String, so leading zeros and letters in a client number survive unchanged.
    ''' </summary>
    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")>
    Public Property ClientNum() As String
        Get
            Return mstrClientNum
        End Get
        Set(ByVal Value As String)
            mstrClientNum = Value
        End Set
    End Property

    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")>
    Public Property EmployerCompany() As String
        Get
            Return mstrEmployerCompany
        End Get
        Set(ByVal Value As String)
            mstrEmployerCompany = Value
        End Set
    End Property

    ''' <summary>
    ''' No length or content limit is applied to notes here.
    ''' </summary>
    <CategoryAttribute("New Contact Details"), BrowsableAttribute(True), ReadOnlyAttribute(False), DesignOnlyAttribute(False), BindableAttribute(False), DefaultValueAttribute("")>
    Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal Value As String)
            mstrNotes = Value
        End Set
    End Property

End Class
