''' <summary>
''' Record object for the CUSTOMFIELDS table that holds five free-text values and three date values,
''' all as plain strings. The constructor hands the table name and the culture's connection string
''' to the BusinessObject base and then sets the column list; the properties only store and return
''' their fields.
''' </summary>
Public Class CustomFields
    Inherits BusinessObject

    ''' <summary>
    ''' Passed to the base constructor as the table this object maps to.
    ''' </summary>
    Private Const TABLENAME As String = "CUSTOMFIELDS"
    Private mstrText1 As String
    Private mstrText2 As String
    Private mstrText3 As String
    Private mstrText4 As String
    Private mstrText5 As String
    ''' <summary>
    ''' The three date fields are typed String, so no parsing or date validation happens here and
    ''' any text assigned is returned unchanged.
    ''' </summary>
    Private mdtnDate1 As String
    Private mdtnDate2 As String
    Private mdtnDate3 As String

    ''' <summary>
    ''' The connection string comes from the culture passed in, not from a global culture object.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, TABLENAME, argCulture.DatabaseConnString)
        ' Set after the base constructor has run; it names nine columns, ClientID followed by the
        ' eight values held by the properties below, in that order.
        Me.ColumnList = "ClientID,Text1,Text2,Text3,Text4,Text5,Date1,Date2,Date3"
    End Sub

    ''' <summary>
    ''' Every property here is a bare get/set over its field with no checks, so Nothing or an empty
    ''' string is stored as given.
    ''' </summary>
    Public Property Text1() As String
        Get
            Return mstrText1
        End Get
        Set(ByVal Value As String)
            mstrText1 = Value
        End Set
    End Property

    Public Property Text2() As String
        Get
            Return mstrText2
        End Get
        Set(ByVal Value As String)
            mstrText2 = Value
        End Set
    End Property

    Public Property Text3() As String
        Get
            Return mstrText3
        End Get
        Set(ByVal Value As String)
            mstrText3 = Value
        End Set
    End Property

    Public Property Text4() As String
        Get
            Return mstrText4
        End Get
        Set(ByVal Value As String)
            mstrText4 = Value
        End Set
    End Property

    Public Property Text5() As String
        Get
            Return mstrText5
        End Get
        Set(ByVal Value As String)
            mstrText5 = Value
        End Set
    End Property

    Public Property Date1() As String
        Get
            Return mdtnDate1
        End Get
        Set(ByVal Value As String)
            mdtnDate1 = Value
        End Set
    End Property

    Public Property Date2() As String
        Get
            Return mdtnDate2
        End Get
        Set(ByVal Value As String)
            mdtnDate2 = Value
        End Set
    End Property

    Public Property Date3() As String
        Get
            Return mdtnDate3
        End Get
        Set(ByVal Value As String)
            mdtnDate3 = Value
        End Set
    End Property
End Class
