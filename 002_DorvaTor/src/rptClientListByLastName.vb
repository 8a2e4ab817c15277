''' <summary>
''' Lists active customers sorted by last name as an ActiveReports report, reading rows from an
''' OleDb data reader into the detail text boxes. DataInitialize builds the query and opens the
''' reader, FetchData advances it once per detail row, and ReportEnd closes it. The reader and data
''' access object are shared fields, so DataInitialize must run before FetchData and before
''' ReportEnd closes them.
''' </summary>
Public Class rptClientListByLastName
    Private mstrDataConnString As String = ""
    ''' <summary>
    ''' Kept as fields so ReportEnd can close both after the last FetchData call.
    ''' </summary>
    Private mobjDA As DataAccess
    Private mobjDR As OleDb.OleDbDataReader

    Public Sub New(argDataConnString As String)

        ' This call is required by the ActiveReports designer.
        InitializeComponent()

        ' Set the data connection string
        mstrDataConnString = argDataConnString

        ' Add any initialization after the InitializeComponent() call.
        If System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' With no file, the logo area stays empty.
            picCompanyLogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Dim objDA As DataAccess
        Dim strSQL As New System.Text.StringBuilder()

        strSQL.Append("SELECT CUSTOMER.LastName AS [LastName], CUSTOMER.FirstName AS [FirstName], CUSTOMER.EmailAddress as [Email], CUSTOMER.Address1, CUSTOMER.Address2, ")
        strSQL.Append("CUSTOMER.City AS City, PROVINCE.Abbreviation AS [ProvState], ")
        strSQL.Append("CUSTOMER.PostCode AS [PostCode], CUSTOMER.Telephone AS [Telephone], ")
        strSQL.Append("CUSTOMER.ClientNum AS [ClientNum] ")
        ' The LEFT JOIN keeps customers with no matching province; their ProvState is then a
        ' database null, which ToString turns into an empty text box.
        strSQL.Append("FROM CUSTOMER LEFT JOIN PROVINCE ON CUSTOMER.ProvStateID = PROVINCE.ID ")
        ' Inactive customers never reach the report.
        strSQL.Append("WHERE CUSTOMER.ActiveFlag = True ")
        strSQL.Append("ORDER BY CUSTOMER.LastName;")
        objDA = New DataAccess(mstrDataConnString)
        ' Stored so ReportEnd can close the connection.
        mobjDA = objDA
        mobjDR = objDA.blnExecuteSQL(strSQL.ToString(), False)
    End Sub

    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData

        ' When Read returns False, the rows are used up and EOF ends the detail section; an empty
        ' result ends the report at the first call with no detail rows.
        If mobjDR.Read = False Then
            eArgs.EOF = True
            Exit Sub
        End If

        'Retrieve the field values from the recordset and assign to the txt boxes
        txtClientNum.Text = mobjDR("ClientNum").ToString
        txtAddress1.Text = mobjDR("Address1").ToString
        txtAddress2.Text = mobjDR("Address2").ToString
        txtCity.Text = mobjDR("City").ToString
        txtEmail.Text = mobjDR("Email").ToString
        txtFirstName.Text = mobjDR("FirstName").ToString
        txtLastName.Text = mobjDR("LastName").ToString
        txtProvState.Text = mobjDR("ProvState").ToString
        txtTelephone.Text = mobjDR("Telephone").ToString
        txtPostcode.Text = mobjDR("PostCode").ToString

        ' EOF False makes the report print this row and call FetchData again.
        eArgs.EOF = False

    End Sub

    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd

        ' Close the data reader and the data access object
        If mobjDR IsNot Nothing Then
            mobjDR.Close()
        End If
        ' Clearing the fields after closing means another ReportEnd call skips the Close calls.
        mobjDR = Nothing
        If mobjDA IsNot Nothing Then
            mobjDA.Close()
        End If
        mobjDA = Nothing

    End Sub
End Class
