''' <summary>
''' Builds an ActiveReports report of income accounting entries from active accounting periods,
''' sorted by top-level account and then entry date. Callers set the client, the date range and the
''' date-filter flag through the IDynamicReport properties. ConnectRunTimeDataSource reads those
''' fields to build an OLE DB query and assigns it as the report's DataSource, and RefreshDataReader
''' reruns it so new selections take effect. The connection-string constructor queries at once and
''' loads a company logo when that file exists, and ReportEnd closes the data access object if one
''' is held.
''' </summary>
Public Class rptAccountingEntriesIncomeByAccountCurrentPeriod
    Implements IDynamicReport

    'report data connection string
    Private mstrDataConnString As String = ""

    Private mobjDA As DataAccess
    'declare an OleDbDataReader object
    Private mobjDR As OleDb.OleDbDataReader

    ''' <summary>
    ''' An empty value means no client filter, because ConnectRunTimeDataSource tests this against
    ''' "".
    ''' </summary>
    Private mstrSelectedClientID As String = ""
    Private mdtmSelectedFromDate As Date
    Private mdtmSelectedToDate As Date
    ''' <summary>
    ''' When True, the from and to dates become inclusive bounds on EntryDate; when False, both
    ''' dates are ignored.
    ''' </summary>
    Private mblnApplyDateFilter As Boolean

    Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
        Get
            Return mstrSelectedClientID
        End Get
        Set(ByVal Value As String)
            mstrSelectedClientID = Value
        End Set
    End Property

    Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
        Get
            Return mdtmSelectedFromDate
        End Get
        Set(ByVal Value As Date)
            mdtmSelectedFromDate = Value
        End Set
    End Property

    Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
        Get
            Return mdtmSelectedToDate
        End Get
        Set(ByVal Value As Date)
            mdtmSelectedToDate = Value
        End Set
    End Property

    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
        Get
            Return mblnApplyDateFilter
        End Get
        Set(ByVal Value As Boolean)
            mblnApplyDateFilter = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        'This call is required by the Active Report designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' This queries before any property can be set, so it sees an empty client and the filter off;
    ''' set the properties, then call RefreshDataReader.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()

        'This call is required by the Active Report designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        mstrDataConnString = argDataConnString
        Me.ConnectRunTimeDataSource()

        ' Reading all the bytes first means the image is decoded from memory rather than from an
        ' open file.
        If System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) _
            & "\DorvaTor\CompanyLogo") Then
            Me.picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) _
            & "\DorvaTor\CompanyLogo")))
        End If

    End Sub

    Public Sub ConnectRunTimeDataSource()
        Dim strSQLSelect As New System.Text.StringBuilder

        strSQLSelect.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ")
        strSQLSelect.Append("ACCOUNTINGPERIOD.EndDate, ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_INCOME.EntryDate, ACCOUNTINGENTRY_INCOME.CheckNum, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_INCOME.Description, ACCOUNTINGENTRY_INCOME.EntryMemo, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_INCOME.Amount, ACCOUNTINGENTRY_INCOME.GST, ACCOUNTINGENTRY_INCOME.ProvStateTax, ")
        strSQLSelect.Append("ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, CUSTOMER.LastName, ")
        strSQLSelect.Append("CUSTOMER.FirstName ")
        ' The inner joins keep only entries that have both an account and a period. The left joins
        ' keep entries with no customer or sub-account, leaving those columns null.
        strSQLSelect.Append("FROM (ACCOUNTLEVEL1 INNER JOIN (ACCOUNTINGPERIOD INNER JOIN ")
        strSQLSelect.Append("(ACCOUNTINGENTRY_INCOME LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_INCOME.ClientID = CUSTOMER.ID) ON ")
        strSQLSelect.Append("ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_INCOME.AccountingPeriodID) ON ")
        strSQLSelect.Append("ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_INCOME.AccountID) LEFT JOIN ACCOUNTLEVEL2 ON ")
        strSQLSelect.Append("ACCOUNTINGENTRY_INCOME.SubAccountID = ACCOUNTLEVEL2.ID ")

        ' Every branch starts its WHERE with IsActive = True, so only entries in active periods
        ' appear. Quotes in the ID are doubled inside the literal, so O"Neil becomes "O""Neil".
        If mstrSelectedClientID <> "" Then
            strSQLSelect.Append("WHERE ACCOUNTINGPERIOD.IsActive = True AND ")
            strSQLSelect.Append("CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """")

            If mblnApplyDateFilter = True Then
                ' The dates go in as current-culture short date strings through CDATE, and >= with
                ' <= keeps entries on both end dates.
                strSQLSelect.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate >= " & "CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                strSQLSelect.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= " & "CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        ElseIf mblnApplyDateFilter = True Then
            strSQLSelect.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True AND ACCOUNTINGENTRY_INCOME.EntryDate >= " & "CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
            strSQLSelect.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= " & "CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
        Else
            strSQLSelect.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True ")
        End If

        ' Sorting by ID after name and GLCode keeps each account's rows together even when two
        ' accounts share both values.
        strSQLSelect.Append(" ORDER BY ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTLEVEL1.ID, ACCOUNTINGENTRY_INCOME.EntryDate")

        ' The connection is the string passed to the constructor, or
        ' frmMain.objCulture.DatabaseConnString when none was.
        Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource _
             (If(mstrDataConnString = "", frmMain.objCulture.DatabaseConnString, mstrDataConnString), strSQLSelect.ToString, 30)
    End Sub

    ''' <summary>
    ''' Although private, this is reachable through IDynamicReport and rebuilds the query from the
    ''' current property values.
    ''' </summary>
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader

        Me.ConnectRunTimeDataSource()

    End Sub

    ''' <summary>
    ''' Setting the field to Nothing after closing means a later ReportEnd skips the Close call.
    ''' </summary>
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If
        mobjDA = Nothing
    End Sub

End Class
