' Small working replacement for the contract editors of the FormsContracts assembly, which can't be
' had: IContract and the two editors that the main window puts in its form editor tab,
' ListingContract and CondoSchedule. Each is a UserControl of labelled fields: a client's data fills
' them from the database (CUSTOMER and the client's CUSTOMER_HOME listing, read through the Jet
' replacement), the user edits them, and GetReport prints them as a report of the ActiveReports
' stand-in.

Imports System.Windows.Forms
Imports Report = DataDynamics.ActiveReports

Public Interface IContract
    ReadOnly Property Title As String
    Sub RefreshDataForSpecificClient(ByVal clientID As String)
    Sub ClearAllFields()
    Sub ResetAllFieldsToDefaultValues()
    Function GetReport() As Report.ActiveReport3
End Interface

''' <summary>A contract form: a column of captioned text fields, each with its default value.</summary>
Public MustInherit Class ContractEditor
    Inherits UserControl
    Implements IContract

    Private ReadOnly m_strTitle As String
    Protected ReadOnly ConnectionString As String
    Private ReadOnly m_colFields As New List(Of System.Windows.Forms.TextBox)
    Private ReadOnly m_colDefaults As New Dictionary(Of System.Windows.Forms.TextBox, String)
    ' The heading shown above a field, and the one waiting for the next field.
    Private ReadOnly m_colHeadings As New Dictionary(Of System.Windows.Forms.TextBox, String)
    Private m_strHeading As String
    Private m_intTop As Integer = 8

    Protected Sub New(ByVal title As String, ByVal connString As String)
        m_strTitle = title
        ConnectionString = connString
        AutoSize = True
        BackColor = Color.WhiteSmoke
    End Sub

    Public ReadOnly Property Title As String Implements IContract.Title
        Get
            Return m_strTitle
        End Get
    End Property

    ''' <summary>Adds a heading above the fields that follow.</summary>
    Protected Sub AddHeading(ByVal text As String)
        m_intTop += 8
        Controls.Add(New System.Windows.Forms.Label With {.Text = text, .Font = New Font(Font, FontStyle.Bold), .Location = New Point(8, m_intTop), .AutoSize = True})
        m_intTop += 22
        m_strHeading = text
    End Sub

    Protected Sub AddField(ByVal key As String, ByVal caption As String, Optional ByVal defaultValue As String = "")
        Controls.Add(New System.Windows.Forms.Label With {.Text = caption, .Location = New Point(16, m_intTop + 3), .Size = New Size(160, 20)})
        Dim txtField As New System.Windows.Forms.TextBox With {.Name = key, .Text = defaultValue, .Location = New Point(180, m_intTop), .Size = New Size(320, 20), .Tag = caption}
        Controls.Add(txtField)
        m_colFields.Add(txtField)
        m_colDefaults(txtField) = defaultValue
        If m_strHeading IsNot Nothing Then m_colHeadings(txtField) = m_strHeading
        m_strHeading = Nothing
        m_intTop += 26
    End Sub

    ''' <summary>The text of the field with this key.</summary>
    Protected Property FieldText(ByVal key As String) As String
        Get
            Return m_colFields.First(Function(f) f.Name = key).Text
        End Get
        Set(ByVal value As String)
            m_colFields.First(Function(f) f.Name = key).Text = value
        End Set
    End Property

    Public Sub ClearAllFields() Implements IContract.ClearAllFields
        For Each txtField As System.Windows.Forms.TextBox In m_colFields
            txtField.Text = ""
        Next
    End Sub

    Public Sub ResetAllFieldsToDefaultValues() Implements IContract.ResetAllFieldsToDefaultValues
        For Each txtField As System.Windows.Forms.TextBox In m_colFields
            txtField.Text = m_colDefaults(txtField)
        Next
    End Sub

    Public MustOverride Sub RefreshDataForSpecificClient(ByVal clientID As String) Implements IContract.RefreshDataForSpecificClient

    ''' <summary>Fills the client's fields from the first row of the query (empty when there is none).</summary>
    Protected Sub FillFromQuery(ByVal sql As String, ByVal clientID As String, ByVal fields As String(,))
        Dim objRow As Object() = Nothing
        Dim objResult As JetSqlite.JetResult
        Using objConnection As New JetSqlite.JetConnection(ConnectionString)
            objConnection.Open()
            objResult = objConnection.Execute(sql, New Object() {clientID})
        End Using
        If objResult.Rows.Count > 0 Then objRow = objResult.Rows(0)
        For intField As Integer = 0 To fields.GetUpperBound(0)
            Dim objValue As Object = If(objRow Is Nothing, Nothing, objRow(objResult.Ordinal(fields(intField, 1))))
            FieldText(fields(intField, 0)) = FormatValue(objValue)
        Next
    End Sub

    Private Shared Function FormatValue(ByVal value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return ""
        If TypeOf value Is Date Then Return CDate(value).ToString("MMMM d, yyyy")
        If TypeOf value Is Decimal OrElse TypeOf value Is Double Then Return CDec(value).ToString("#,##0.00")
        Return value.ToString().Trim()
    End Function

    ''' <summary>The contract as a report: its title, then each field's caption and text under its heading.</summary>
    Public Function GetReport() As Report.ActiveReport3 Implements IContract.GetReport
        Dim rptContract As New Report.ActiveReport3()
        Dim objHeader As New Report.ReportHeader()
        objHeader.Controls.Add(New Report.Label With {.Text = Title, .Font = New Font("Arial", 14, FontStyle.Bold), .Location = New PointF(0, 0), .Size = New SizeF(6.5!, 0.35!)})
        Dim sngTop As Single = 0.5!
        For Each txtField As System.Windows.Forms.TextBox In m_colFields
            Dim strHeading As String = Nothing
            If m_colHeadings.TryGetValue(txtField, strHeading) Then
                objHeader.Controls.Add(New Report.Label With {.Text = strHeading, .Font = New Font("Arial", 11, FontStyle.Bold), .Location = New PointF(0, sngTop + 0.1!), .Size = New SizeF(6.5!, 0.25!)})
                sngTop += 0.35!
            End If
            objHeader.Controls.Add(New Report.Label With {.Text = CStr(txtField.Tag), .Location = New PointF(0, sngTop), .Size = New SizeF(2.0!, 0.22!)})
            objHeader.Controls.Add(New Report.Label With {.Text = txtField.Text, .Location = New PointF(2.0!, sngTop), .Size = New SizeF(4.5!, 0.22!)})
            sngTop += 0.25!
        Next
        rptContract.Sections.Add(objHeader)
        Return rptContract
    End Function
End Class

''' <summary>The listing contract: the seller, the property listed and the listing brokerage (the user).</summary>
Public Class ListingContract
    Inherits ContractEditor

    Public Sub New(ByVal connString As String, ByVal userAddress As String, ByVal userCity As String, ByVal userEmail As String, ByVal userName As String, ByVal userTelephone As String, ByVal userPostCode As String, ByVal userProvince As String, ByVal userCountry As String)
        MyBase.New("Listing Contract", connString)
        AddHeading("Seller")
        AddField("SellerName", "Name")
        AddField("SellerAddress", "Address")
        AddField("SellerCity", "City")
        AddField("SellerProvince", "Province/State")
        AddField("SellerPostCode", "Postal Code")
        AddField("SellerTelephone", "Telephone")
        AddField("SellerEmail", "E-mail")
        AddHeading("Property")
        AddField("PropertyAddress", "Address")
        AddField("MLSNumber", "MLS Number")
        AddField("ListingPrice", "Listing Price")
        AddField("ListingDate", "Listing Date", Date.Today.ToString("MMMM d, yyyy"))
        AddField("ExpiryDate", "Expiry Date")
        AddHeading("Listing Brokerage")
        AddField("BrokerageName", "Brokerage", userName)
        AddField("BrokerageAddress", "Address", userAddress)
        AddField("BrokerageCity", "City", userCity)
        AddField("BrokerageProvince", "Province/State", userProvince)
        AddField("BrokerageCountry", "Country", userCountry)
        AddField("BrokeragePostCode", "Postal Code", userPostCode)
        AddField("BrokerageTelephone", "Telephone", userTelephone)
        AddField("BrokerageEmail", "E-mail", userEmail)
    End Sub

    ''' <summary>The client as the seller, and the client's listing (the current one first).</summary>
    Public Overrides Sub RefreshDataForSpecificClient(ByVal clientID As String)
        FillFromQuery("SELECT FirstName & ' ' & LastName AS SellerName, Address1 & ' ' & Address2 AS SellerAddress, CUSTOMER.City, PROVINCE.Abbreviation, CUSTOMER.PostCode, Telephone, EmailAddress " &
                      "FROM CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID WHERE CUSTOMER.ID = ?", clientID,
                      New String(,) {{"SellerName", "SellerName"}, {"SellerAddress", "SellerAddress"}, {"SellerCity", "City"}, {"SellerProvince", "Abbreviation"},
                                     {"SellerPostCode", "PostCode"}, {"SellerTelephone", "Telephone"}, {"SellerEmail", "EmailAddress"}})
        FillFromQuery("SELECT Address, MLSNumbers, ListingPrice, HomeListingDate, ListingExpiryDate FROM CUSTOMER_HOME WHERE CustomerID = ? ORDER BY CurrentlyListed DESC, HomeListingDate DESC", clientID,
                      New String(,) {{"PropertyAddress", "Address"}, {"MLSNumber", "MLSNumbers"}, {"ListingPrice", "ListingPrice"}, {"ListingDate", "HomeListingDate"}, {"ExpiryDate", "ListingExpiryDate"}})
    End Sub
End Class

''' <summary>The condominium property schedule: the owner, the unit and the corporation's particulars.</summary>
Public Class CondoSchedule
    Inherits ContractEditor

    Public Sub New(ByVal connString As String)
        MyBase.New("Condominium Property Schedule", connString)
        AddHeading("Owner and Unit")
        AddField("OwnerName", "Owner")
        AddField("UnitAddress", "Address")
        AddField("UnitCity", "City")
        AddField("UnitNumber", "Unit Number")
        AddField("Level", "Level")
        AddHeading("Condominium Corporation")
        AddField("Corporation", "Corporation Name/Number")
        AddField("ParkingUnits", "Parking Unit(s)")
        AddField("LockerUnit", "Locker Unit")
        AddField("MonthlyFee", "Monthly Fee")
        AddField("FeeIncludes", "Fee Includes")
        AddField("SpecialAssessments", "Special Assessments")
    End Sub

    ''' <summary>The client as the owner, and the address of the client's listing (the current one first).</summary>
    Public Overrides Sub RefreshDataForSpecificClient(ByVal clientID As String)
        FillFromQuery("SELECT FirstName & ' ' & LastName AS OwnerName FROM CUSTOMER WHERE ID = ?", clientID, New String(,) {{"OwnerName", "OwnerName"}})
        FillFromQuery("SELECT Address, City FROM CUSTOMER_HOME WHERE CustomerID = ? ORDER BY CurrentlyListed DESC, HomeListingDate DESC", clientID,
                      New String(,) {{"UnitAddress", "Address"}, {"UnitCity", "City"}})
    End Sub
End Class
