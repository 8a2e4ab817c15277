' Builds an ActiveReports listing of income accounting entries from active accounting periods,
' each joined to its account, optional sub-account and optional customer, sorted by entry date. A
' caller sets the client and date properties through IDynamicReport and then calls
' RefreshDataReader, which rebuilds the SQL and replaces the report's OleDB data source. The
' constructor that takes a connection string builds the query once with whatever filters are
' current and loads an optional company logo. When the report ends, the data-access field is
' closed if it was set.
Imports DataDynamics.ActiveReports 
Imports DataDynamics.ActiveReports.Document

Public Class rptAccountingEntriesIncomeByEntryDate
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

    Dim mstrDataConnString As String = ""
    Dim mobjDA As DataAccess
    Dim mobjDR As OleDb.OleDbDataReader

    ''' <summary>
    ''' An empty string means no client filter.
    ''' </summary>
    Dim mstrSelectedClientID As String = ""
    Dim mdtmSelectedFromDate As Date
    Dim mdtmSelectedToDate As Date
    ''' <summary>
    ''' When False, the From and To dates are ignored entirely.
    ''' </summary>
    Dim mblnApplyDateFilter As Boolean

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

        'This call is required by the ActiveReports Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The query is built here, before any filter property can be set, so it has no client or date
    ''' filter until RefreshDataReader is called.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        mstrDataConnString = argDataConnString
        'Configure Datasource
        Call ConnectRunTimeDataSource()


        'Set Company Logo
        If IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") = True Then
            picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    Public Sub ConnectRunTimeDataSource()
        Dim objSQLBuilder As New System.Text.StringBuilder

        objSQLBuilder.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTINGENTRY_INCOME.EntryDate, ACCOUNTINGENTRY_INCOME.CheckNum, ACCOUNTINGENTRY_INCOME.Description, ACCOUNTINGENTRY_INCOME.EntryMemo, ACCOUNTINGENTRY_INCOME.Amount, ACCOUNTINGENTRY_INCOME.GST, ACCOUNTINGENTRY_INCOME.ProvStateTax, ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, CUSTOMER.LastName, CUSTOMER.FirstName ")
        ' The LEFT JOINs keep entries that have no customer or sub-account, while the INNER JOINs
        ' drop entries whose period or account row is missing.
        objSQLBuilder.Append("FROM (ACCOUNTLEVEL1 INNER JOIN (ACCOUNTINGPERIOD INNER JOIN (ACCOUNTINGENTRY_INCOME LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_INCOME.ClientID = CUSTOMER.ID) ON ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_INCOME.AccountingPeriodID) ON ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_INCOME.AccountID) LEFT JOIN ACCOUNTLEVEL2 ON ACCOUNTINGENTRY_INCOME.SubAccountID = ACCOUNTLEVEL2.ID ")

        If mstrSelectedClientID <> "" Then
            ' Embedded quotes are doubled so the ID stays one string literal, e.g. ab"c is sent as
            ' "ab""c". Because the test is on CUSTOMER.ID, entries with no customer never match.
            objSQLBuilder.Append("WHERE ACCOUNTINGPERIOD.IsActive = True AND CUSTOMER.ID=""" & Replace(mstrSelectedClientID, """", """""") & """")
            If mblnApplyDateFilter = True Then
                ' Both bounds are inclusive. The dates are sent as current-culture short-date text
                ' for CDATE to parse.
                objSQLBuilder.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSQLBuilder.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        Else
            If mblnApplyDateFilter = True Then
                objSQLBuilder.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True AND ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSQLBuilder.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            Else
                ' Every branch keeps the active-period condition; only the client and date
                ' conditions vary.
                objSQLBuilder.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True ")
            End If
        End If

        'Order By
        objSQLBuilder.Append(" ORDER BY ACCOUNTINGENTRY_INCOME.EntryDate")

        ' Replaces the designer's data source; the connection string is the constructor argument,
        ' or frmMain's when none was given.
        Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource(If(mstrDataConnString = "", frmMain.objCulture.DatabaseConnString, mstrDataConnString), objSQLBuilder.ToString, 30)

    End Sub

    ''' <summary>
    ''' Callers set the filter properties first, because this only rebuilds the query from the
    ''' current field values.
    ''' </summary>
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        Call ConnectRunTimeDataSource()
    End Sub

    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' The reference is cleared afterwards, so a later ReportEnd skips the Close call.
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If
        mobjDA = Nothing
    End Sub
End Class
