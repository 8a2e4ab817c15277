' Builds a client-details report over active customers and their lookup data. The constructor
' stores the connection string and, if a company logo file exists in the user's roaming
' application data folder, shows it. ActiveReports raises DataInitialize before it reads data, and
' that event calls RefreshDataReader. RefreshDataReader clears three check boxes, builds one
' joined query, optionally narrows it to the client ID set through SelectedClientID, and assigns
' the result of DataAccess.blnExecuteSQL to mobjDR. SelectedClientID must therefore be set before
' the report runs for the filter to take effect.
Option Strict Off
Option Explicit On
#Region " Imports "
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
#End Region

Partial Public Class rptClientDetails
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

#Region " Controls "
#End Region

#Region " Declarations "
    ''' <summary>
    ''' Kept from the constructor until RefreshDataReader creates its DataAccess object.
    ''' </summary>
    Private mstrDataConnString As String = ""
    ''' <summary>
    ''' An empty value adds no client filter, so every active customer is listed.
    ''' </summary>
    Private mstrSelectedClientID As String = ""
#End Region

#Region " Properties "

    Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
        Get
            Return mstrSelectedClientID
        End Get
        Set(ByVal value As String)
            mstrSelectedClientID = value
        End Set
    End Property

    Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
        Get
            Return mdtmSelectedFromDate
        End Get
        Set(ByVal value As Date)
            mdtmSelectedFromDate = value
        End Set
    End Property

    Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
        Get
            Return mdtmSelectedToDate
        End Get
        Set(ByVal value As Date)
            mdtmSelectedToDate = value
        End Set
    End Property

    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
        Get
            Return mblnApplyDateFilter
        End Get
        Set(ByVal value As Boolean)
            mblnApplyDateFilter = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' InitializeComponent must run before the logo step, because that step assigns to
    ''' picCompanyLogo.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mstrDataConnString = argDataConnString

        ' The path is the roaming AppData folder plus DorvaTor\CompanyLogo. If the file is
        ' missing, the picture control keeps whatever image the designer gave it. Reading all the
        ' bytes into a MemoryStream means the image is not tied to an open file.
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") = True Then
            ' A file that isn't a readable image throws here, so the report is never built.
            picCompanyLogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If

    End Sub

    ''' <summary>
    ''' Each data initialization rebuilds the query, so the current SelectedClientID is used.
    ''' </summary>
    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize

        RefreshDataReader()

    End Sub

    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader

        ' These start unchecked on every refresh, before any rows are read.
        chkCurrentlyListed.Checked = False
        chkCurrentlySold.Checked = False
        chkPurchasedCompleted.Checked = False

        Dim objDA As DataAccess
        Dim strSQL As New System.Text.StringBuilder

        ' Province.Name appears three times: from PROVINCE for the customer, and from PROVINCE_1
        ' and PROVINCE_2 for the buyer's primary and secondary regions.
        strSQL.Append("SELECT CUSTOMER.*, CUSTOMER_BUYER.*, CUSTOMER_HOME.*, CUSTOMERTYPE.TypeDescr, CUSTOMFIELDS.Text1, CUSTOMFIELDS.Text2, CUSTOMFIELDS.Text3, CUSTOMFIELDS.Text4, CUSTOMFIELDS.Text5, ")
        strSQL.Append("CustomFields.Date1, CustomFields.Date2, CustomFields.Date3, Country.Name, Province.Name, PAYFREQ.PayFreqName, NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name, NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name, ")
        strSQL.Append("HOMESTYLE.HomeStyle, AIRCONDTYPE.AirCondType, HEATTYPE.HeatType, BASEMENTTYPE.BasementType, PARKINGTYPE.ParkingType, LEGALRELATIONSHIP.LegalRelationship, PROPERTYTYPE.PropertyType, ")
        strSQL.Append("PROVINCE_1.Name, PROVINCE_2.Name, PROPERTYTYPE_1.PropertyType, HOMESTYLE_1.HomeStyle, PARKINGTYPE_1.ParkingType ")
        ' Each lookup table sits on the left of a RIGHT JOIN, and CUSTOMER is the left side of the
        ' LEFT JOINs. A customer row is kept even when a lookup ID has no match, and that lookup's
        ' columns come back null.
        strSQL.Append("FROM (((((PROPERTYTYPE RIGHT JOIN (PAYFREQ RIGHT JOIN (PARKINGTYPE RIGHT JOIN (LEGALRELATIONSHIP RIGHT JOIN (HOMESTYLE RIGHT JOIN (HEATTYPE RIGHT JOIN (CUSTOMERTYPE ")
        strSQL.Append("RIGHT JOIN (((((CUSTOMER LEFT JOIN COUNTRY ON CUSTOMER.CountryID = COUNTRY.ID) LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN ")
        strSQL.Append("CUSTOMER_BUYER ON CUSTOMER.ID = CUSTOMER_BUYER.CustomerID) LEFT JOIN (BASEMENTTYPE RIGHT JOIN (AIRCONDTYPE RIGHT JOIN ((CUSTOMER_HOME LEFT JOIN ")
        strSQL.Append("NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID) ")
        strSQL.Append("ON AIRCONDTYPE.ID = CUSTOMER_HOME.ACTypeID) ON BASEMENTTYPE.ID = CUSTOMER_HOME.BasementTypeID) ON CUSTOMER.ID = CUSTOMER_HOME.CustomerID) LEFT JOIN CUSTOMFIELDS ON ")
        strSQL.Append("CUSTOMER.ID = CUSTOMFIELDS.ClientID) ON CUSTOMERTYPE.ID = CUSTOMER.TypeID) ON HEATTYPE.ID = CUSTOMER_HOME.HeatTypeID) ON HOMESTYLE.ID = CUSTOMER_HOME.HomeStyleID) ON ")
        strSQL.Append("LEGALRELATIONSHIP.ID = CUSTOMER_HOME.LegalRelationshipID) ON PARKINGTYPE.ID = CUSTOMER_HOME.ParkingTypeID) ON PAYFREQ.ID = CUSTOMER.PayFrequencyID) ON ")
        strSQL.Append("PROPERTYTYPE.ID = CUSTOMER_HOME.PropertyTypeID) LEFT JOIN PROVINCE AS PROVINCE_1 ON CUSTOMER_BUYER.PrimaryProvStateID = PROVINCE_1.ID) LEFT JOIN PROVINCE AS ")
        strSQL.Append("PROVINCE_2 ON CUSTOMER_BUYER.SecondaryProvStateID = PROVINCE_2.ID) LEFT JOIN PROPERTYTYPE AS PROPERTYTYPE_1 ON CUSTOMER_BUYER.PropertyTypeID = PROPERTYTYPE_1.ID) LEFT JOIN ")
        strSQL.Append("PARKINGTYPE AS PARKINGTYPE_1 ON CUSTOMER_BUYER.ParkingTypeID = PARKINGTYPE_1.ID) LEFT JOIN HOMESTYLE AS HOMESTYLE_1 ON CUSTOMER_BUYER.HomeStyleID = HOMESTYLE_1.ID ")
        ' Only customers whose ActiveFlag is True are returned.
        strSQL.Append("WHERE(((CUSTOMER.ActiveFlag) = True)) ")

        If mstrSelectedClientID <> "" Then
            ' Inner double quotes are doubled so the ID stays inside the literal. For example,
            ' ab"c becomes "ab""c".
            strSQL.Append("AND CUSTOMER.ID = """ & Replace(mstrSelectedClientID, """", """""") & """")
        End If

        'ORDER BY Clause
        strSQL.Append("ORDER BY CUSTOMER.LastName;")

        ' A new DataAccess object is built on every refresh from the stored connection string.
        objDA = New DataAccess(mstrDataConnString)

        mobjDR = objDA.blnExecuteSQL(strSQL.ToString, False)


    End Sub

End Class
