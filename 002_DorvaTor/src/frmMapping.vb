Imports System.Data.OleDb

''' <summary>
''' Clients & Hot Prospects > Mapping: the clients' addresses (all clients, or the one whose ID is
''' given), each opened on the web map (Culture.GetMappingURL) in the browser.
''' </summary>
Public Class frmMapping

    Private mstrClientID As String
    Private mobjURLs As New ArrayList

    Public Sub New(ByVal ClientID As String)
        InitializeComponent()
        mstrClientID = ClientID
    End Sub

    Private Sub frmMapping_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strSQL As String = "SELECT CUSTOMER.FirstName, CUSTOMER.LastName, CUSTOMER.Address1, CUSTOMER.City, PROVINCE.Name AS ProvState, COUNTRY.Name AS Country, CUSTOMER.PostCode FROM (CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID) LEFT JOIN COUNTRY ON CUSTOMER.CountryID = COUNTRY.ID"
        If mstrClientID <> "" Then strSQL &= " WHERE CUSTOMER.ID = ?"
        Using cn As New OleDbConnection(frmMain.objCulture.DatabaseConnString)
            Dim cmd As New OleDbCommand(strSQL & " ORDER BY CUSTOMER.LastName, CUSTOMER.FirstName", cn)
            If mstrClientID <> "" Then cmd.Parameters.AddWithValue("ID", mstrClientID)
            cn.Open()
            Dim dr As OleDbDataReader = cmd.ExecuteReader()
            While dr.Read()
                Dim Address As String = DataAccess.DBNz(dr("Address1")) & ", " & DataAccess.DBNz(dr("City"))
                lstAddresses.Items.Add(DataAccess.DBNz(dr("LastName")) & ", " & DataAccess.DBNz(dr("FirstName")) & " - " & Address)
                mobjURLs.Add(Culture.GetMappingURL(DataAccess.DBNz(dr("Address1")), DataAccess.DBNz(dr("City")), DataAccess.DBNz(dr("ProvState")), DataAccess.DBNz(dr("Country")), DataAccess.DBNz(dr("PostCode"))))
            End While
            dr.Close()
        End Using
        If lstAddresses.Items.Count > 0 Then lstAddresses.SelectedIndex = 0
    End Sub

    Private Sub btnShowMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowMap.Click, lstAddresses.DoubleClick
        If lstAddresses.SelectedIndex < 0 Then Exit Sub
        Dim strURL As String = mobjURLs(lstAddresses.SelectedIndex).ToString
        Try
            FileIO.OpenWithDesktop(strURL)
        Catch ex As Exception
            MessageBox.Show("The map could not be opened in a web browser: " & ex.Message & vbCrLf & strURL, "Mapping", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
