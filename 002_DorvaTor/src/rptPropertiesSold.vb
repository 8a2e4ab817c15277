Public Class rptPropertiesSold
    Private mstrDataConnString As String = ""
    Private mobjDA As DataAccess
    Private mobjDR As OleDb.OleDbDataReader

    'method to initialize the report in the viewer.
    'This method will be called by modules that use this report.
    'It accepts the connection string to use to gather data.
    Sub New(ByVal argDataConnString As String)

        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        mstrDataConnString = argDataConnString

        ' The logo is loaded only when the file exists; without it the footer picture stays empty.
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            Me.picCompanyLogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If


    End Sub

    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.DataInitialize

        Dim strSQL As New System.Text.StringBuilder

        strSQL.Append("SELECT CUSTOMER_HOME.ID, CUSTOMER_HOME.CustomerID, CUSTOMER_HOME.MLSNumbers AS [MLS #], CUSTOMER_HOME.HomeSaleDate AS [Sale Date], " & _
                        "CUSTOMER_HOME.HomeSalePrice AS [Sale Price], CUSTOMER_HOME.PossessionDate AS [Possession], CUSTOMER_HOME.Address, HOMESTYLE.HomeStyle AS [Style], ")
        strSQL.Append("NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood], ")
        ' These aliases are the names FetchData reads, so renaming one here means changing it
        ' there too.
        strSQL.Append("CUSTOMER_HOME.NumBedrooms AS [Bed], CUSTOMER_HOME.SquareFootage as [Sq Feet], CUSTOMER_HOME.NumFullBath AS [Bath], [LastName] & ', ' & [FirstName] AS Client ")
        ' The outer joins keep homes that have no style, region or neighbourhood, but the inner
        ' join drops homes whose customer row is missing.
        strSQL.Append("FROM (HOMESTYLE RIGHT JOIN (CUSTOMER INNER JOIN ((CUSTOMER_HOME LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID) ON CUSTOMER.ID = CUSTOMER_HOME.CustomerID) ON HOMESTYLE.ID = CUSTOMER_HOME.HomeStyleID) " & _
                        "LEFT JOIN CLIENTGROUPS ON CUSTOMER.GroupID = CLIENTGROUPS.ID ")
        ' Only homes flagged as currently sold are listed, oldest sale date first.
        strSQL.Append("WHERE (((CUSTOMER_HOME.CurrentlySold)=True)) ")
        strSQL.Append("ORDER BY CUSTOMER_HOME.HomeSaleDate;")

        'Get a new data access object and run the query.
        mobjDA = New DataAccess(mstrDataConnString)
        ' The reader opened here is consumed row by row in FetchData, so this event must run
        ' first.
        mobjDR = mobjDA.blnExecuteSQL(strSQL.ToString, False)


    End Sub

    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData

        'Load the datareader called mobjDR with the records from the query.
        'If all the records have been read from the datareader then set the EOF object
        'of the data dynamics report to true so it knows not to call this object again.
        If mobjDR.Read = False Then
            eArgs.EOF = True
            Exit Sub
        End If

        'Pass the data from the datareader object into textbox objects which have
        'been put on the report layout.
        Me.txtSoldDate.Text = Format(mobjDR.Item("Sale Date"), "dd-MMM-yyyy")
        Me.txtPossession.Text = Format(mobjDR.Item("Possession"), "dd-MMM-yyyy")
        Me.txtMLSNum.Text = mobjDR.Item("MLS #").ToString
        ' The currency format follows the current culture.
        Me.txtSoldPrice.Text = Format(mobjDR.Item("Sale Price"), "C")
        Me.txtRegion.Text = mobjDR.Item("Region").ToString
        Me.txtType.Text = mobjDR.Item("Style").ToString
        Me.txtClientName.Text = mobjDR.Item("Client").ToString
        Me.txtNeighbourhood.Text = mobjDR.Item("Neighbourhood").ToString
        Me.txtNumBath.Text = mobjDR.Item("Bath").ToString
        Me.txtAddress.Text = mobjDR.Item("Address").ToString
        Me.txtNumBed.Text = mobjDR.Item("Bed").ToString
        Me.txtSqFeet.Text = mobjDR.Item("Sq Feet").ToString

        ' Clearing EOF asks the engine to call FetchData again for the next row.
        eArgs.EOF = False

    End Sub

    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        ' This guard covers the case where DataInitialize never created the data access object.
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If

        mobjDA = Nothing

    End Sub

End Class
