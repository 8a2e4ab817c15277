' Describes one other contact as a set of string properties annotated for a property grid or
' designer: names, business, address, phone, fax, cellular, email, website and notes. The
' attributes group every editable property under one category and mark it editable at run time and
' not meant for binding. They also hide the Type property, which always reports OtherContact. No
' property validates, trims or limits its value, and the backing fields start as Nothing. A public
' Checked flag sits alongside as a plain field, outside the annotated properties.
Option Explicit On
Option Strict On

Imports Microsoft.Office.Interop


''' <summary>
''' The Description attribute is the text a designer shows for the class as a whole, and
''' DefaultProperty names the property a property grid selects first.
''' </summary>
<System.ComponentModel.Description("Contact Details"), _
System.ComponentModel.DefaultProperty("LastName")> _
Public Class OtherContactMapper
    ' mstrEmailAddress - table def says 255
    Private mType As Enumerations.ContactMapperType
    ''' <summary>
    ''' Browsable(False) keeps Type out of a property grid, and ReadOnly(True) marks it as not
    ''' editable there.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.ReadOnly(True)> _
        Public ReadOnly Property Type() As Enumerations.ContactMapperType
        Get
            ' The getter returns the OtherContact constant directly, so the result does not depend
            ' on any field.
            Return Enumerations.ContactMapperType.OtherContact
        End Get
    End Property
    Private mstrContactName As String
    ''' <summary>
    ''' Category groups this property with the others under one heading. DefaultValue("") tells a
    ''' property grid which value counts as the default, but it does not initialise the field, which
    ''' stays Nothing until set.
    ''' </summary>
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property ContactName() As String
        Get
            Return mstrContactName
        End Get
        Set(ByVal Value As String)
            mstrContactName = Value
        End Set
    End Property

    ''' <summary>
    ''' BusinessName may be left empty or Nothing, since no property here is required.
    ''' </summary>
    Private mstrBusinessName As String
    ''' <summary>
    ''' Bindable(False) marks the property as not meant for data binding, and DesignOnly(False)
    ''' means it can be set at run time, not only at design time.
    ''' </summary>
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property BusinessName() As String
        Get
            Return mstrBusinessName
        End Get
        Set(ByVal Value As String)
            mstrBusinessName = Value
        End Set
    End Property
    Private mstrAddress As String
    ''' <summary>
    ''' Address is a single free-text string; street lines are not split into separate fields here.
    ''' </summary>
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property Address() As String
        Get
            Return mstrAddress
        End Get
        Set(ByVal Value As String)
            mstrAddress = Value
        End Set
    End Property
    Private mstrCity As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property City() As String
        Get
            Return mstrCity
        End Get
        Set(ByVal Value As String)
            mstrCity = Value
        End Set
    End Property
    ''' <summary>
    ''' Telephone, FaxNumber and Cellular are separate strings with no format check.
    ''' </summary>
    Private mstrTelephone As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property Telephone() As String
        Get
            Return mstrTelephone
        End Get
        Set(ByVal Value As String)
            mstrTelephone = Value
        End Set
    End Property

    ''' <summary>
    ''' ProvState holds a province or state as free text, and no list of allowed values is checked.
    ''' </summary>
    Private mstrProvState As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property ProvState() As String
        Get
            Return mstrProvState
        End Get
        Set(ByVal Value As String)
            mstrProvState = Value
        End Set
    End Property

    Private mstrCountry As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property Country() As String
        Get
            Return mstrCountry
        End Get
        Set(ByVal Value As String)
            mstrCountry = Value
        End Set
    End Property

    ''' <summary>
    ''' PostCode is stored as given, with no country-specific format applied.
    ''' </summary>
    Private mstrPostCode As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property PostCode() As String
        Get
            Return mstrPostCode
        End Get
        Set(ByVal Value As String)
            mstrPostCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Dim at class level declares a Private field, the same as the other fields.
    ''' </summary>
    Dim mstrFaxNumber As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property FaxNumber() As String
        Get
            Return mstrFaxNumber
        End Get
        Set(ByVal Value As String)
            mstrFaxNumber = Value
        End Set
    End Property

    ''' <summary>
    ''' SecondName is a separate string, and nothing here combines it with ContactName.
    ''' </summary>
    Private mstrSecondName As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property SecondName() As String
        Get
            Return mstrSecondName
        End Get
        Set(ByVal Value As String)
            mstrSecondName = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the address as given; no length check happens in this class.
    ''' </summary>
    Private mstrEmailAddress As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property EmailAddress() As String
        Get
            Return mstrEmailAddress
        End Get
        Set(ByVal Value As String)
            mstrEmailAddress = Value
        End Set
    End Property

    ''' <summary>
    ''' WebsiteURL is kept as a plain string and is not parsed or checked as a URL.
    ''' </summary>
    Private mstrWebsiteURL As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
  System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
  System.ComponentModel.DesignOnly(False), _
  System.ComponentModel.ReadOnly(False), _
  System.ComponentModel.Browsable(True)> _
        Public Property WebsiteURL() As String
        Get
            Return mstrWebsiteURL
        End Get
        Set(ByVal Value As String)
            mstrWebsiteURL = Value
        End Set
    End Property

    ''' <summary>
    ''' Notes has no size limit in this class.
    ''' </summary>
    Private mstrNotes As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property Notes() As String
        Get
            Return mstrNotes
        End Get
        Set(ByVal Value As String)
            mstrNotes = Value
        End Set
    End Property

    Private mstrCellular As String
    <System.ComponentModel.Category("New 'Other Contact' Details"), _
    System.ComponentModel.DefaultValue(""), _
System.ComponentModel.Bindable(False), _
    System.ComponentModel.DesignOnly(False), _
    System.ComponentModel.ReadOnly(False), _
    System.ComponentModel.Browsable(True)> _
        Public Property Cellular() As String
        Get
            Return mstrCellular
        End Get
        Set(ByVal Value As String)
            mstrCellular = Value
        End Set
    End Property

    ''' <summary>
    ''' A public field rather than a property, so a property grid does not list it. It defaults to
    ''' False.
    ''' </summary>
    Public Checked As Boolean
    Private mstrFax As String
End Class
