''' <summary>
''' A label-sheet layout record stored in the MailingLabel table through BusinessObject. It holds
''' the product identity, page size and margins, the size of one label, row and column counts,
''' horizontal and vertical pitch, and a label text. Every property is a plain get/set pair with no
''' checks. Several properties do not share a name with any entry in ColumnList, so any pairing of
''' property and column is made outside this class.
''' </summary>
Public Class MailingLabel
    Inherits BusinessObject

    ''' <summary>
    ''' ColumnList has no Name entry, so this value is not among the listed columns.
    ''' </summary>
    Private mstrName As String
    Private mstrProdCategory As String
    Private mstrProdNumber As String
    Private mstrProdType As String
    ''' <summary>
    ''' Page and label dimensions are Singles with no unit or range enforced here, so zero or
    ''' negative values are stored as given.
    ''' </summary>
    Private msngPageWidth As Single
    Private msngPageHeight As Single
    ''' <summary>
    ''' These back SideMargin and TopMargin, which ColumnList lists as PageSideMargin and
    ''' PageTopMargin.
    ''' </summary>
    Private msngSideMargin As Single
    Private msngTopMargin As Single
    Private mstrDescription As String
    ''' <summary>
    ''' These back LabelHeight and LabelWidth, which ColumnList names Height and Width.
    ''' </summary>
    Private msngHeight As Single
    Private msngWidth As Single
    ''' <summary>
    ''' These are Integer counts with no lower bound here, so a zero row or column count is
    ''' accepted.
    ''' </summary>
    Private mintNumRows As Integer
    Private mintNumCols As Integer
    ''' <summary>
    ''' These back HorizPitch and VertPitch; ColumnList gives VerticalPitch before HorizontalPitch,
    ''' so column order does not follow field order.
    ''' </summary>
    Private msngHorizontalPitch As Single
    Private msngVerticalPitch As Single
    Private mstrLabelText As String

    Public Property Name() As String
        Get
            Name = mstrName
        End Get
        Set(ByVal Value As String)
            mstrName = Value
        End Set
    End Property

    Public Property ProductCategory() As String
        Get
            ProductCategory = mstrProdCategory
        End Get
        Set(ByVal Value As String)
            mstrProdCategory = Value
        End Set
    End Property

    Public Property ProductNumber() As String
        Get
            ProductNumber = mstrProdNumber
        End Get
        Set(ByVal Value As String)
            mstrProdNumber = Value
        End Set
    End Property

    Public Property ProductType() As String
        Get
            ProductType = mstrProdType
        End Get
        Set(ByVal Value As String)
            mstrProdType = Value
        End Set
    End Property

    Public Property PageWidth() As Single
        Get
            PageWidth = Me.msngPageWidth
        End Get
        Set(ByVal Value As Single)
            Me.msngPageWidth = Value
        End Set
    End Property

    Public Property PageHeight() As Single
        Get
            PageHeight = Me.msngPageHeight
        End Get
        Set(ByVal Value As Single)
            Me.msngPageHeight = Value
        End Set
    End Property

    Public Property SideMargin() As Single
        Get
            SideMargin = Me.msngSideMargin
        End Get
        Set(ByVal Value As Single)
            Me.msngSideMargin = Value
        End Set
    End Property

    Public Property TopMargin() As Single
        Get
            TopMargin = Me.msngTopMargin
        End Get
        Set(ByVal Value As Single)
            Me.msngTopMargin = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Description = Me.mstrDescription
        End Get
        Set(ByVal Value As String)
            Me.mstrDescription = Value
        End Set
    End Property

    Public Property LabelHeight() As Single
        Get
            LabelHeight = Me.msngHeight
        End Get
        Set(ByVal Value As Single)
            Me.msngHeight = Value
        End Set
    End Property

    Public Property LabelWidth() As Single
        Get
            LabelWidth = Me.msngWidth
        End Get
        Set(ByVal Value As Single)
            Me.msngWidth = Value
        End Set
    End Property

    ''' <summary>
    ''' ColumnList has NumberAcross and NumberDown entries but no NumRows or NumCols entry.
    ''' </summary>
    Public Property NumRows() As Integer
        Get
            NumRows = Me.mintNumRows
        End Get
        Set(ByVal Value As Integer)
            Me.mintNumRows = Value
        End Set
    End Property

    Public Property NumCols() As Integer
        Get
            NumCols = Me.mintNumCols
        End Get
        Set(ByVal Value As Integer)
            Me.mintNumCols = Value
        End Set
    End Property

    Public Property HorizPitch() As Single
        Get
            HorizPitch = Me.msngHorizontalPitch
        End Get
        Set(ByVal Value As Single)
            Me.msngHorizontalPitch = Value
        End Set
    End Property

    Public Property VertPitch() As Single
        Get
            VertPitch = Me.msngVerticalPitch
        End Get
        Set(ByVal Value As Single)
            Me.msngVerticalPitch = Value
        End Set
    End Property

    Public Property LabelText() As String
        Get
            LabelText = Me.mstrLabelText
        End Get
        Set(ByVal Value As String)
            Me.mstrLabelText = Value
        End Set
    End Property

    ''' <summary>
    ''' Both the table name and the connection string come straight from the arguments here: the
    ''' literal "MailingLabel" and argCulture.DatabaseConnString.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture)
        MyBase.New(argCulture, "MailingLabel", argCulture.DatabaseConnString)
        Me.ColumnList = "ProductCategory,ProductNumber,ProductType,Description,PageWidth,PageHeight,PageSideMargin,PageTopMargin,Width,Height,NumberAcross,NumberDown,VerticalPitch,HorizontalPitch,LabelText"
    End Sub

End Class
