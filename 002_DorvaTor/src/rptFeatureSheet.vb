''' <summary>
''' The feature sheet of a client's listed property: one page per currently listed home of the chosen
''' client, with its address, price, photos and features, under the agent's name and contacts.
''' frmReportViewer sets SelectedClientID before the report runs.
''' </summary>
Public Class rptFeatureSheet
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

    Private mstrDataConnString As String = ""
    Private mobjCulture As Culture
    Private mobjConnection As OleDb.OleDbConnection
    Private mobjDR As OleDb.OleDbDataReader

    Private mstrSelectedClientID As String = ""
    Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
        Get
            Return mstrSelectedClientID
        End Get
        Set(ByVal value As String)
            mstrSelectedClientID = value
        End Set
    End Property

    ' The sheet is for one listing at a time: the date filter has nothing to act on.
    Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
    Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter

    Public Sub New(ByVal argDataConnString As String, ByVal argCulture As Culture)
        MyBase.New()
        InitializeComponent()
        mstrDataConnString = argDataConnString
        mobjCulture = argCulture
    End Sub

#Region " Layout "

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents txtAgentName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAgentContact As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCity As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtListPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMLSNum As DataDynamics.ActiveReports.TextBox
    ' The listing's photos, and a text box for each feature, by the column it shows.
    Private ReadOnly mobjPhotos(3) As DataDynamics.ActiveReports.Picture
    Private ReadOnly mobjFeatures As New Dictionary(Of String, DataDynamics.ActiveReports.TextBox)

    ' The features, as the SELECT names them, in two columns.
    Private Shared ReadOnly FeatureColumns As String(,) = {
        {"Style", "Property Type", "Year Built", "Sq Feet", "Lot Size", "Bedrooms", "Full Baths", "Half Baths"},
        {"Heating", "Air Conditioning", "Basement", "Parking", "Fireplaces", "Pool", "Region", "Neighbourhood"}}

    Private Sub InitializeComponent()
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader With {.Name = "PageHeader1", .Height = 0.75!}
        Me.lblTitle = New DataDynamics.ActiveReports.Label With {.Name = "lblTitle", .Text = "Feature Sheet", .Font = New System.Drawing.Font("Calibri", 18.0!, System.Drawing.FontStyle.Bold), .Location = New System.Drawing.PointF(0.0!, 0.0!), .Size = New System.Drawing.SizeF(3.5!, 0.4!)}
        Me.txtAgentName = New DataDynamics.ActiveReports.TextBox With {.Name = "txtAgentName", .Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Bold), .Alignment = DataDynamics.ActiveReports.TextAlignment.Right, .Location = New System.Drawing.PointF(3.5!, 0.0!), .Size = New System.Drawing.SizeF(4.0!, 0.25!)}
        Me.txtAgentContact = New DataDynamics.ActiveReports.TextBox With {.Name = "txtAgentContact", .Font = New System.Drawing.Font("Calibri", 9.0!), .Alignment = DataDynamics.ActiveReports.TextAlignment.Right, .Location = New System.Drawing.PointF(3.5!, 0.25!), .Size = New System.Drawing.SizeF(4.0!, 0.25!)}
        Me.Line1 = New DataDynamics.ActiveReports.Line With {.Name = "Line1", .X1 = 0.0!, .Y1 = 0.6!, .X2 = 7.5!, .Y2 = 0.6!}
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblTitle, Me.txtAgentName, Me.txtAgentContact, Me.Line1})

        Me.Detail1 = New DataDynamics.ActiveReports.Detail With {.Name = "Detail1", .NewPage = DataDynamics.ActiveReports.NewPage.After}
        Me.txtAddress = New DataDynamics.ActiveReports.TextBox With {.Name = "txtAddress", .Font = New System.Drawing.Font("Calibri", 16.0!, System.Drawing.FontStyle.Bold), .Location = New System.Drawing.PointF(0.0!, 0.1!), .Size = New System.Drawing.SizeF(7.5!, 0.35!)}
        Me.txtCity = New DataDynamics.ActiveReports.TextBox With {.Name = "txtCity", .Font = New System.Drawing.Font("Calibri", 11.0!), .Location = New System.Drawing.PointF(0.0!, 0.45!), .Size = New System.Drawing.SizeF(7.5!, 0.25!)}
        Me.txtListPrice = New DataDynamics.ActiveReports.TextBox With {.Name = "txtListPrice", .Font = New System.Drawing.Font("Calibri", 14.0!, System.Drawing.FontStyle.Bold), .Location = New System.Drawing.PointF(0.0!, 0.75!), .Size = New System.Drawing.SizeF(3.5!, 0.3!)}
        Me.txtMLSNum = New DataDynamics.ActiveReports.TextBox With {.Name = "txtMLSNum", .Font = New System.Drawing.Font("Calibri", 11.0!), .Alignment = DataDynamics.ActiveReports.TextAlignment.Right, .Location = New System.Drawing.PointF(3.5!, 0.75!), .Size = New System.Drawing.SizeF(4.0!, 0.3!)}
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAddress, Me.txtCity, Me.txtListPrice, Me.txtMLSNum})
        For intPhoto As Integer = 0 To 3
            mobjPhotos(intPhoto) = New DataDynamics.ActiveReports.Picture With {.Name = "picPhoto" & (intPhoto + 1), .SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom, .Location = New System.Drawing.PointF(intPhoto * 1.9!, 1.2!), .Size = New System.Drawing.SizeF(1.8!, 1.35!)}
            Me.Detail1.Controls.Add(mobjPhotos(intPhoto))
        Next
        For intColumn As Integer = 0 To 1
            For intRow As Integer = 0 To FeatureColumns.GetUpperBound(1)
                Dim strColumn As String = FeatureColumns(intColumn, intRow)
                Dim objLocation As New System.Drawing.PointF(intColumn * 3.8!, 2.8! + intRow * 0.25!)
                Me.Detail1.Controls.Add(New DataDynamics.ActiveReports.Label With {.Name = "lbl" & strColumn.Replace(" ", ""), .Text = strColumn, .Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Bold), .Location = objLocation, .Size = New System.Drawing.SizeF(1.5!, 0.25!)})
                mobjFeatures(strColumn) = New DataDynamics.ActiveReports.TextBox With {.Name = "txt" & strColumn.Replace(" ", ""), .Font = New System.Drawing.Font("Calibri", 10.0!), .Location = New System.Drawing.PointF(objLocation.X + 1.5!, objLocation.Y), .Size = New System.Drawing.SizeF(2.2!, 0.25!)}
                Me.Detail1.Controls.Add(mobjFeatures(strColumn))
            Next
        Next

        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
    End Sub

#End Region

#Region " Events "

    ''' <summary>The chosen client's currently listed homes, newest listing first.</summary>
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        CloseData()
        Dim strSQL As New System.Text.StringBuilder
        strSQL.Append("SELECT CUSTOMER_HOME.ID, CUSTOMER_HOME.Address, CUSTOMER_HOME.City, PROVINCE.Abbreviation AS [Prov], CUSTOMER_HOME.PostCode, CUSTOMER_HOME.MLSNumbers AS [MLS #], ")
        strSQL.Append("CUSTOMER_HOME.ListingPrice AS [List Price], HOMESTYLE.HomeStyle AS [Style], PROPERTYTYPE.PropertyType AS [Property Type], CUSTOMER_HOME.YearBuilt AS [Year Built], ")
        strSQL.Append("CUSTOMER_HOME.SquareFootage AS [Sq Feet], CUSTOMER_HOME.LotSize AS [Lot Size], CUSTOMER_HOME.NumBedrooms AS [Bedrooms], CUSTOMER_HOME.NumFullBath AS [Full Baths], ")
        strSQL.Append("CUSTOMER_HOME.NumHalfBath AS [Half Baths], HEATTYPE.HeatType AS [Heating], AIRCONDTYPE.AirCondType AS [Air Conditioning], BASEMENTTYPE.BasementType AS [Basement], ")
        strSQL.Append("PARKINGTYPE.ParkingType AS [Parking], CUSTOMER_HOME.NumFireplaces AS [Fireplaces], CUSTOMER_HOME.Pool, NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], ")
        strSQL.Append("NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood] ")
        strSQL.Append("FROM ((((((((CUSTOMER_HOME LEFT JOIN PROVINCE ON CUSTOMER_HOME.ProvStateID = PROVINCE.ID) LEFT JOIN HOMESTYLE ON CUSTOMER_HOME.HomeStyleID = HOMESTYLE.ID) ")
        strSQL.Append("LEFT JOIN PROPERTYTYPE ON CUSTOMER_HOME.PropertyTypeID = PROPERTYTYPE.ID) LEFT JOIN HEATTYPE ON CUSTOMER_HOME.HeatTypeID = HEATTYPE.ID) ")
        strSQL.Append("LEFT JOIN AIRCONDTYPE ON CUSTOMER_HOME.ACTypeID = AIRCONDTYPE.ID) LEFT JOIN BASEMENTTYPE ON CUSTOMER_HOME.BasementTypeID = BASEMENTTYPE.ID) ")
        strSQL.Append("LEFT JOIN PARKINGTYPE ON CUSTOMER_HOME.ParkingTypeID = PARKINGTYPE.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) ")
        strSQL.Append("LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID ")
        strSQL.Append("WHERE CUSTOMER_HOME.CustomerID = ? AND CUSTOMER_HOME.CurrentlyListed = True ")
        strSQL.Append("ORDER BY CUSTOMER_HOME.HomeListingDate DESC;")

        mobjConnection = New OleDb.OleDbConnection(mstrDataConnString)
        Dim objCommand As New OleDb.OleDbCommand(strSQL.ToString, mobjConnection)
        objCommand.Parameters.AddWithValue("CustomerID", mstrSelectedClientID)
        mobjConnection.Open()
        mobjDR = objCommand.ExecuteReader()
    End Sub

    Private Sub CloseData()
        If mobjDR IsNot Nothing Then mobjDR.Close()
        If mobjConnection IsNot Nothing Then mobjConnection.Close()
        mobjDR = Nothing
        mobjConnection = Nothing
    End Sub

    Private Sub rptFeatureSheet_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        If mobjDR Is Nothing Then RefreshDataReader()
        txtAgentName.Text = mobjCulture.UserName
        txtAgentContact.Text = Join(New String() {mobjCulture.UserTelephone, mobjCulture.UserEmail}.Where(Function(s) Not String.IsNullOrEmpty(s)).ToArray(), "  |  ")
    End Sub

    Private Sub rptFeatureSheet_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData
        If Not mobjDR.Read() Then
            eArgs.EOF = True
            Exit Sub
        End If
        txtAddress.Text = mobjDR("Address").ToString
        txtCity.Text = Trim(Join(New String() {mobjDR("City").ToString, mobjDR("Prov").ToString}.Where(Function(s) s <> "").ToArray(), ", ") & "  " & mobjDR("PostCode").ToString)
        txtListPrice.Text = If(IsDBNull(mobjDR("List Price")), "", Format(mobjDR("List Price"), "C"))
        txtMLSNum.Text = If(mobjDR("MLS #").ToString = "", "", "MLS# " & mobjDR("MLS #").ToString)
        For Each objFeature As KeyValuePair(Of String, DataDynamics.ActiveReports.TextBox) In mobjFeatures
            objFeature.Value.Text = mobjDR(objFeature.Key).ToString
        Next
        Dim arrPhotos As String() = Client.GetFeatureSheetListingPhotos(mobjDR("ID").ToString)
        For intPhoto As Integer = 0 To 3
            mobjPhotos(intPhoto).Image = If(arrPhotos(intPhoto) <> "" AndAlso IO.File.Exists(arrPhotos(intPhoto)), Image.FromFile(arrPhotos(intPhoto)), Nothing)
        Next
        eArgs.EOF = False
    End Sub

    Private Sub rptFeatureSheet_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        CloseData()
    End Sub

#End Region

End Class
