' Small working replacement for the PDF real-estate forms of the FormsContracts assembly, which can't
' be had (frmPDFViewer lists them, fills them with the brokerage, seller and buyer and saves them):
' Documents, IPDFDocument, SellerBrokerageAgreement, PurchaseContract2006, PurchaseContract2007,
' Brokerage, Seller, Buyer and Other. Each form's PDFDocument stands for the outside PDF library's
' document (Save(path), ReleaseStream()); the PDF work is handed on to PDFsharp.
' The source PDF files of the forms (the folder the constructors are given, <program>\Pdf) don't
' ship, so each form builds its PDF itself: a page with the form's title and its filled-in fields,
' one section per party. The folder is taken as the callers hand it and not read.

Imports System.IO
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Public Enum PDFFormTypes
    ListingContract
    PurchaseContract2006
    PurchaseContract2007
End Enum

Public Interface IPDFDocument
    ReadOnly Property Name As String
    ReadOnly Property Type As PDFFormTypes
    ReadOnly Property CanRepresentBuyers As Boolean
    ReadOnly Property CanRepresentSellers As Boolean
    ReadOnly Property ShowBuyers As Boolean
    ReadOnly Property ShowSellers As Boolean
End Interface

''' <summary>The forms that can be filled, by name.</summary>
Public Class Documents
    Public ReadOnly Property CollectionName As String = "Real Estate Forms"
    Public ReadOnly Property CollectionDescription As String = "Forms filled in from the brokerage's settings and the chosen clients"
    Public ReadOnly Property Forms As New Dictionary(Of String, IPDFDocument)

    Public Sub New(ByVal folder As String)
        For Each objForm As IPDFDocument In New IPDFDocument() {New SellerBrokerageAgreement(folder), New PurchaseContract2006(folder), New PurchaseContract2007(folder)}
            Forms.Add(objForm.Name, objForm)
        Next
    End Sub
End Class

Public Class Brokerage
    Public Property Address As String
    Public Property AgentName As String
    Public Property BoardName As String
    Public Property BrokerageName As String
    Public Property City As String
    Public Property ProvinceState As String
    Public Property Country As String
    Public Property Email As String
    Public Property Fax As String
    Public Property PostCode As String
    Public Property Telephone As String
End Class

''' <summary>A seller or a buyer.</summary>
Public MustInherit Class Party
    Public Property Address As String
    Public Property City As String
    Public Property Country As String
    Public Property ProvinceState As String
    Public Property Email As String
    Public Property Fax As String
    Public Property FirstName As String
    Public Property LastName As String
    Public Property PostCode As String
    Public Property Telephone As String
End Class

Public Class Seller
    Inherits Party
End Class

Public Class Buyer
    Inherits Party
End Class

''' <summary>Values of a form that belong to no party.</summary>
Public Class Other
    Public Property TextField1 As String
End Class

''' <summary>A form with a seller's side; PopulateForm builds its PDF into PDFDocument.</summary>
Public MustInherit Class PdfForm
    Implements IPDFDocument

    Private ReadOnly m_strName As String
    Private ReadOnly m_intType As PDFFormTypes

    Protected Sub New(ByVal name As String, ByVal type As PDFFormTypes, ByVal sourceFileName As String)
        m_strName = name
        m_intType = type
        PDFSourceFileName = sourceFileName
    End Sub

    Public ReadOnly Property Name As String Implements IPDFDocument.Name
        Get
            Return m_strName
        End Get
    End Property

    Public ReadOnly Property Type As PDFFormTypes Implements IPDFDocument.Type
        Get
            Return m_intType
        End Get
    End Property

    Public ReadOnly Property CanRepresentBuyers As Boolean Implements IPDFDocument.CanRepresentBuyers
        Get
            Return TypeOf Me Is PurchaseContract
        End Get
    End Property

    Public ReadOnly Property CanRepresentSellers As Boolean Implements IPDFDocument.CanRepresentSellers
        Get
            Return True
        End Get
    End Property

    Public ReadOnly Property ShowBuyers As Boolean Implements IPDFDocument.ShowBuyers
        Get
            Return TypeOf Me Is PurchaseContract
        End Get
    End Property

    Public ReadOnly Property ShowSellers As Boolean Implements IPDFDocument.ShowSellers
        Get
            Return True
        End Get
    End Property

    Public Property SellerBrokerage As Brokerage
    Public Property Seller As Seller
    Public Property PDFDocument As PdfFormDocument
    ''' <summary>The form's file name, without folder or extension.</summary>
    Public ReadOnly Property PDFSourceFileName As String

    ''' <summary>The sections of the form, each a heading and its labelled values.</summary>
    Protected Overridable Function Sections() As List(Of KeyValuePair(Of String, String(,)))
        Return New List(Of KeyValuePair(Of String, String(,))) From {
            New KeyValuePair(Of String, String(,))("Seller", PartyFields(Seller)),
            New KeyValuePair(Of String, String(,))("Seller's Brokerage", BrokerageFields(SellerBrokerage))}
    End Function

    Protected Shared Function PartyFields(ByVal party As Party) As String(,)
        If party Is Nothing Then party = New Seller()
        Return New String(,) {{"Name", Trim(party.FirstName & " " & party.LastName)}, {"Address", party.Address}, {"City", party.City},
            {"Province/State", party.ProvinceState}, {"Country", party.Country}, {"Postal Code", party.PostCode},
            {"Telephone", party.Telephone}, {"Fax", party.Fax}, {"E-mail", party.Email}}
    End Function

    Protected Shared Function BrokerageFields(ByVal brokerage As Brokerage) As String(,)
        If brokerage Is Nothing Then brokerage = New Brokerage()
        Return New String(,) {{"Brokerage", brokerage.BrokerageName}, {"Agent", brokerage.AgentName}, {"Board", brokerage.BoardName},
            {"Address", brokerage.Address}, {"City", brokerage.City}, {"Province/State", brokerage.ProvinceState},
            {"Country", brokerage.Country}, {"Postal Code", brokerage.PostCode}, {"Telephone", brokerage.Telephone},
            {"Fax", brokerage.Fax}, {"E-mail", brokerage.Email}}
    End Function

    ''' <summary>Writes the form's title and sections onto a new PDF (Letter pages), into PDFDocument.</summary>
    Public Sub PopulateForm()
        PdfFormDocument.UseSystemFonts()
        Dim objPdf As New PdfDocument()
        objPdf.Info.Title = Name
        Dim objOptions As New XPdfFontOptions(PdfFontEncoding.WinAnsi)
        Dim objTitleFont As New XFont("Arial", 16, XFontStyleEx.Bold, objOptions)
        Dim objHeadingFont As New XFont("Arial", 12, XFontStyleEx.Bold, objOptions)
        Dim objFont As New XFont("Arial", 10, XFontStyleEx.Regular, objOptions)
        Dim objGraphics As XGraphics = Nothing
        Dim dblY As Double = 0
        Dim NewPage = Sub()
                          If objGraphics IsNot Nothing Then objGraphics.Dispose()
                          Dim objPage As PdfPage = objPdf.AddPage()
                          objPage.Width = XUnit.FromInch(8.5)
                          objPage.Height = XUnit.FromInch(11)
                          objGraphics = XGraphics.FromPdfPage(objPage)
                          dblY = 72
                      End Sub
        NewPage()
        objGraphics.DrawString(Name, objTitleFont, XBrushes.Black, 72, dblY)
        dblY += 20
        objGraphics.DrawString("Prepared " & Date.Today.ToString("MMMM d, yyyy"), objFont, XBrushes.Black, 72, dblY)
        For Each objSection As KeyValuePair(Of String, String(,)) In Sections()
            If dblY + 40 > 11 * 72 - 72 Then NewPage()
            dblY += 28
            objGraphics.DrawString(objSection.Key, objHeadingFont, XBrushes.Black, 72, dblY)
            objGraphics.DrawLine(XPens.Black, 72, dblY + 4, 8.5 * 72 - 72, dblY + 4)
            dblY += 6
            For intField As Integer = 0 To objSection.Value.GetUpperBound(0)
                If dblY + 16 > 11 * 72 - 72 Then NewPage()
                dblY += 16
                objGraphics.DrawString(objSection.Value(intField, 0) & ":", objFont, XBrushes.Black, 72, dblY)
                objGraphics.DrawString(If(objSection.Value(intField, 1), ""), objFont, XBrushes.Black, 200, dblY)
            Next
        Next
        objGraphics.Dispose()
        PDFDocument = New PdfFormDocument(objPdf)
    End Sub
End Class

''' <summary>The listing agreement: the seller, the seller's brokerage and the listing price.</summary>
Public Class SellerBrokerageAgreement
    Inherits PdfForm

    Public Sub New(ByVal pdfFolder As String)
        MyBase.New("Seller Brokerage Agreement", PDFFormTypes.ListingContract, "SellerBrokerageAgreement")
    End Sub

    Public Property Miscellaneous As Other

    Protected Overrides Function Sections() As List(Of KeyValuePair(Of String, String(,)))
        Dim colSections As List(Of KeyValuePair(Of String, String(,))) = MyBase.Sections()
        colSections.Add(New KeyValuePair(Of String, String(,))("Listing", New String(,) {{"Listing Price", If(Miscellaneous Is Nothing, "", Miscellaneous.TextField1)}}))
        Return colSections
    End Function
End Class

''' <summary>An offer to purchase: the seller's and the buyer's sides.</summary>
Public MustInherit Class PurchaseContract
    Inherits PdfForm

    Protected Sub New(ByVal name As String, ByVal type As PDFFormTypes, ByVal sourceFileName As String)
        MyBase.New(name, type, sourceFileName)
    End Sub

    Public Property BuyerBrokerage As Brokerage
    Public Property Buyer As Buyer

    Protected Overrides Function Sections() As List(Of KeyValuePair(Of String, String(,)))
        Dim colSections As List(Of KeyValuePair(Of String, String(,))) = MyBase.Sections()
        colSections.Add(New KeyValuePair(Of String, String(,))("Buyer", PartyFields(Buyer)))
        colSections.Add(New KeyValuePair(Of String, String(,))("Buyer's Brokerage", BrokerageFields(BuyerBrokerage)))
        Return colSections
    End Function
End Class

Public Class PurchaseContract2006
    Inherits PurchaseContract

    Public Sub New(ByVal pdfFolder As String)
        MyBase.New("Purchase Contract (2006)", PDFFormTypes.PurchaseContract2006, "PurchaseContract2006")
    End Sub
End Class

Public Class PurchaseContract2007
    Inherits PurchaseContract

    Public Sub New(ByVal pdfFolder As String)
        MyBase.New("Purchase Contract (2007)", PDFFormTypes.PurchaseContract2007, "PurchaseContract2007")
    End Sub
End Class

''' <summary>
''' A filled form's PDF (the outside PDF library's document): Save writes it to a file, ReleaseStream
''' lets go of it. PDFsharp does the work.
''' </summary>
Public Class PdfFormDocument
    Private m_objPdf As PdfDocument

    Friend Sub New(ByVal pdf As PdfDocument)
        m_objPdf = pdf
    End Sub

    Public Sub Save(ByVal path As String)
        m_objPdf.Save(path)
    End Sub

    Public Sub ReleaseStream()
        If m_objPdf IsNot Nothing Then m_objPdf.Dispose()
        m_objPdf = Nothing
    End Sub

    ' PDFsharp draws text only with fonts a resolver hands it: this one hands it a TrueType font of the system.
    Friend Shared Sub UseSystemFonts()
        If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New SystemFontResolver()
    End Sub

    Private Class SystemFontResolver
        Implements IFontResolver

        Private m_bytFont As Byte()

        ' Every family is drawn with the one font; bold and italic are simulated.
        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo("SystemSans", bold, italic)
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            If m_bytFont Is Nothing Then
                Dim strFile As String = New String() {
                    Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "arial.ttf"),
                    "/usr/share/fonts/truetype/dejavu/DejaVuSans.ttf",
                    "/usr/share/fonts/truetype/liberation/LiberationSans-Regular.ttf"}.FirstOrDefault(AddressOf File.Exists)
                If strFile Is Nothing AndAlso Directory.Exists("/usr/share/fonts") Then strFile = Directory.GetFiles("/usr/share/fonts", "*.ttf", SearchOption.AllDirectories).FirstOrDefault()
                If strFile Is Nothing Then Throw New FileNotFoundException("No TrueType font was found to write the PDF with.")
                m_bytFont = File.ReadAllBytes(strFile)
            End If
            Return m_bytFont
        End Function
    End Class
End Class
