' Builds an ActiveReports report of expense accounting entries, ordered by accounting period and
' then top-level account, and optionally narrowed to one customer and an inclusive date range. The
' constructor that takes a connection string stores it, builds and binds the query, and then loads
' an optional company logo. The filter properties are read only while ConnectRunTimeDataSource
' runs, so after setting them callers must call RefreshDataReader for them to take effect. At
' report end the data access object is closed if one is held.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports DataDynamics.ActiveReports.DataSources
Imports System.IO

Public Class rptAccountingEntriesExpenseByAccount
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

    ''' <summary>
    ''' When left empty, ConnectRunTimeDataSource falls back to
    ''' frmMain.objCulture.DatabaseConnString at bind time.
    ''' </summary>
    Private mstrDataConnString As String = ""
    Private mobjDA As DataAccess
    Private mobjDR As OleDb.OleDbDataReader
    Private mstrSelectedClientID As String = ""
    Private mdtmSelectedFromDate As Date
    Private mdtmSelectedToDate As Date
    Private mblnApplyDateFilter As Boolean

#Region " Public Properties "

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

    Public Sub New()
        'Required for Visual Studio
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Binds at once while every filter is still at its default, so this first query has no WHERE
    ''' clause.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        'Required for Visual Studio
        InitializeComponent()

        mstrDataConnString = argDataConnString
        'Point report to run time database file.
        ConnectRunTimeDataSource()


        'Get company logo from file if it exists
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' Reading all bytes first means the image draws on a memory stream rather than holding
            ' the logo file open.
            picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If

    End Sub

    Public Sub ConnectRunTimeDataSource()
        'Change the data connection on the fly to the current database file and run time sql statement
        Dim strSQL As New Text.StringBuilder

        strSQL.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, " & _
                        "ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTINGENTRY_EXPENSE.EntryDate, " & _
                        "ACCOUNTINGENTRY_EXPENSE.CheckNum, ACCOUNTINGENTRY_EXPENSE.Description, " & _
                        "ACCOUNTINGENTRY_EXPENSE.EntryMemo, ACCOUNTINGENTRY_EXPENSE.Amount, ACCOUNTINGENTRY_EXPENSE.GST, " & _
                        "ACCOUNTINGENTRY_EXPENSE.ProvStateTax, ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, " & _
                        "CUSTOMER.LastName, CUSTOMER.FirstName ")

        ' The inner joins drop entries that have no matching account or period. The left joins
        ' keep entries without a customer or sub-account, and those columns come back null.
        strSQL.Append("FROM (ACCOUNTLEVEL1 INNER JOIN (ACCOUNTINGPERIOD INNER JOIN (ACCOUNTINGENTRY_EXPENSE LEFT JOIN CUSTOMER " & _
                      "ON ACCOUNTINGENTRY_EXPENSE.ClientID = CUSTOMER.ID) " & _
                      "ON ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_EXPENSE.AccountingPeriodID) " & _
                      "ON ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_EXPENSE.AccountID) LEFT JOIN ACCOUNTLEVEL2 " & _
                      "ON ACCOUNTINGENTRY_EXPENSE.SubAccountID = ACCOUNTLEVEL2.ID ")

        ' A client ID of 12 yields WHERE CUSTOMER.ID="12". Because a null never matches, entries
        ' with no customer are excluded. Doubling the quotes keeps an ID that contains a quote
        ' inside the literal.
        If mstrSelectedClientID <> "" Then
            strSQL.Append("WHERE CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """")
            If mblnApplyDateFilter Then
                ' Both bounds are inclusive. ToShortDateString uses the current culture's format,
                ' which CDATE then parses.
                strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        Else
            ' With no client clause, the date filter has to open its own WHERE.
            If mblnApplyDateFilter Then
                strSQL.Append(" WHERE ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        End If

        ' Period ID and account ID follow the names so that periods or accounts sharing a name
        ' stay in separate runs.
        strSQL.Append(" ORDER BY ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.ID, " & _
                      "ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTLEVEL1.ID, ACCOUNTINGENTRY_EXPENSE.EntryDate")

        ' The final argument sets a 30-second command timeout.
        Me.DataSource = New OleDBDataSource(If(mstrDataConnString = "", frmMain.objCulture.DatabaseConnString, mstrDataConnString), strSQL.ToString, 30)


    End Sub

    ''' <summary>
    ''' Runs on ReportEnd whatever the method's name, and clears the reference so a later run starts
    ''' without it.
    ''' </summary>
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        If mobjDA IsNot Nothing Then
            mobjDA.Close()
        End If
        mobjDA = Nothing
    End Sub

#Region "Interface implementation"

    ''' <summary>
    ''' Rebuilds the query and the data source from the current property values.
    ''' </summary>
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        ConnectRunTimeDataSource()
    End Sub


#End Region

End Class
