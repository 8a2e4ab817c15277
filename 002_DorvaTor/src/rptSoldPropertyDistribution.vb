' Builds an ActiveReports report of sold homes, feeding it rows by hand from an OLE DB data reader
' instead of a bound data source. The constructor keeps the connection string and shows a company
' logo if one is saved under the user's application data folder. DataInitialize runs the query and
' creates report fields. FetchData copies one row per call into those fields. ReportEnd closes the
' reader and data access object, so the reader opened in DataInitialize is in use from then until
' the report ends.
Imports DataDynamics.ActiveReports.ActiveReport3
Imports System.Text

Public Class rptSoldPropertyDistribution
    Private mstrDataConnString As String = ""
    Private mobjDA As DataAccess
    Private mobjDR As OleDb.OleDbDataReader

    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()
        'This method is required by the ActiveReports Designer.
        InitializeComponent()

        mstrDataConnString = argDataConnString

        'Add any initialization after the InitializeComponent() call.
        If System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' Reading the bytes into a memory stream first means the image does not keep the logo
            ' file open.
            Me.picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.DataInitialize
        Dim sb As StringBuilder

        sb = New StringBuilder
        sb.Append("SELECT CUSTOMER.ID As ID, CUSTOMER.ActiveFlag AS [Active Flag], CUSTOMER.LastName & ', ' & CUSTOMER.FirstName as [ClientName], ")
        sb.Append("CUSTOMER_HOME.HomeSalePrice As [Closing Price], CUSTOMER.Address1 & ' ' & CUSTOMER.Address2 AS [Address], NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS Region, NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS Neighbourhood, CUSTOMER_HOME.HomeSaleDate As [Sold On], CUSTOMER_HOME.SquareFootage As [Sq Feet], ")
        sb.Append("CUSTOMER_HOME.NumBedrooms As [# Bed], CUSTOMER_HOME.NumFullBath As [# Full Bath], CUSTOMER_HOME.MLSNumbers As [MLS #], PROPERTYTYPE.PropertyType As [Type] ")
        ' The RIGHT JOIN keeps homes with no matching property type, and the LEFT JOINs keep homes
        ' with no neighbourhood or region. The inner join to CUSTOMERTYPE drops customers whose
        ' TypeID has no match.
        sb.Append("FROM ((PROPERTYTYPE RIGHT JOIN (CUSTOMERTYPE INNER JOIN (CUSTOMER INNER JOIN CUSTOMER_HOME ON ")
        sb.Append("CUSTOMER.ID = CUSTOMER_HOME.CustomerID) ON CUSTOMERTYPE.ID = CUSTOMER.TypeID) ON PROPERTYTYPE.ID = CUSTOMER_HOME.PropertyTypeID) ")
        sb.Append("LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON ")
        sb.Append("CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID ")
        sb.Append("WHERE CUSTOMER_HOME.CurrentlySold  = True ")
        sb.Append("ORDER BY CUSTOMER_HOME.HomeSaleDate;")

        mobjDA = New DataAccess(Me.mstrDataConnString)
        ' The reader stays open in mobjDR so FetchData can read from it row by row.
        mobjDR = mobjDA.blnExecuteSQL(sb.ToString, False)
        ' A field for each column: FetchData fills them, and the detail's text boxes show them by DataField.
        For intColumn As Integer = 0 To mobjDR.FieldCount - 1
            Me.Fields.Add(mobjDR.GetName(intColumn))
        Next

    End Sub

    Private Sub rptClientListByLastName_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
        ' A failed Read marks end of data, which stops the detail rows. Otherwise each field is
        ' filled by the column name it was created from.
        If mobjDR.Read = False Then
            eArgs.EOF = True
        Else
            eArgs.EOF = False
            For Each objField As DataDynamics.ActiveReports.Field In Me.Fields
                objField.Value = mobjDR(objField.Name)
            Next
        End If
    End Sub

    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' The checks let cleanup run even when either object was never assigned.
        If mobjDR IsNot Nothing Then
            mobjDR.Close()
        End If

        If mobjDA IsNot Nothing Then
            mobjDA.Close()
        End If

        mobjDA = Nothing
    End Sub

End Class
