Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.DataSources
Imports DataDynamics.ActiveReports.BorderLineStyle
Public Class rptChartOfAccounts
    Dim mstrDataConnString As String = ""

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

    End Sub
    Public Sub ConnectRunTimeDataSource()
        ' Sorting by parent name keeps each parent's rows together, since the group header breaks
        ' on ACCOUNTLEVEL1.AccountName. The left joins still list a parent with no child accounts,
        ' with blank detail fields.
        Dim strSQL As String = "SELECT ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, ACCOUNTLEVEL2.Description, ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.Description, ACCOUNTLEVEL1.GLCode, ACCOUNTTYPE.Type FROM ACCOUNTTYPE LEFT JOIN (ACCOUNTLEVEL1 LEFT JOIN ACCOUNTLEVEL2 ON ACCOUNTLEVEL1.ID = ACCOUNTLEVEL2.ParentAccountID) ON ACCOUNTTYPE.ID = ACCOUNTLEVEL1.AccountTypeID ORDER BY ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL2.AccountName;"
        ' This replaces the designer's fixed database path with the connection string passed to
        ' the report, or the application's when none was.
        Me.DataSource = New OleDBDataSource(If(mstrDataConnString = "", frmMain.objCulture.DatabaseConnString, mstrDataConnString), strSQL, 30)
    End Sub
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()
        'This call is required by the ActiveReports Designer.
        InitializeComponent()
        mstrDataConnString = argDataConnString
        ConnectRunTimeDataSource()
        ' With no saved logo file, the footer logo stays blank.
        If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") = True Then picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))

    End Sub
End Class
