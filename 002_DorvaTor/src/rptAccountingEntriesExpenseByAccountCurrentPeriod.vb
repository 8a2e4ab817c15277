''' <summary>
''' Expense entries of the active accounting period, grouped by account, with account and grand
''' totals: the expense counterpart of rptAccountingEntriesIncomeByAccountCurrentPeriod.
''' </summary>
Public Class rptAccountingEntriesExpenseByAccountCurrentPeriod
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

    Private mstrDataConnString As String = ""
    Private mstrSelectedClientID As String = ""
    Private mdtmSelectedFromDate As Date
    Private mdtmSelectedToDate As Date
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

    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()
        InitializeComponent()
        mstrDataConnString = argDataConnString
        Me.ConnectRunTimeDataSource()

        ' The logo is shown only when this file exists; otherwise the footer picture stays empty.
        If System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            Me.picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    Public Sub ConnectRunTimeDataSource()
        Dim strSQLSelect As New System.Text.StringBuilder

        strSQLSelect.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ")
        strSQLSelect.Append("ACCOUNTINGPERIOD.EndDate, ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_EXPENSE.EntryDate, ACCOUNTINGENTRY_EXPENSE.CheckNum, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_EXPENSE.Description, ACCOUNTINGENTRY_EXPENSE.EntryMemo, ")
        strSQLSelect.Append("ACCOUNTINGENTRY_EXPENSE.Amount, ACCOUNTINGENTRY_EXPENSE.GST, ACCOUNTINGENTRY_EXPENSE.ProvStateTax, ")
        strSQLSelect.Append("ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, CUSTOMER.LastName, ")
        strSQLSelect.Append("CUSTOMER.FirstName ")
        strSQLSelect.Append("FROM (ACCOUNTLEVEL1 INNER JOIN (ACCOUNTINGPERIOD INNER JOIN ")
        strSQLSelect.Append("(ACCOUNTINGENTRY_EXPENSE LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_EXPENSE.ClientID = CUSTOMER.ID) ON ")
        strSQLSelect.Append("ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_EXPENSE.AccountingPeriodID) ON ")
        strSQLSelect.Append("ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_EXPENSE.AccountID) LEFT JOIN ACCOUNTLEVEL2 ON ")
        strSQLSelect.Append("ACCOUNTINGENTRY_EXPENSE.SubAccountID = ACCOUNTLEVEL2.ID ")

        ' Only the active period's entries; the client and the dates narrow them where chosen.
        Dim colValues As New List(Of Object)
        strSQLSelect.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True ")
        If mstrSelectedClientID <> "" Then
            strSQLSelect.Append(" AND CUSTOMER.ID = ? ")
            colValues.Add(mstrSelectedClientID)
        End If
        If mblnApplyDateFilter = True Then
            strSQLSelect.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate >= ? AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= ? ")
            colValues.Add(mdtmSelectedFromDate.Date)
            colValues.Add(mdtmSelectedToDate.Date)
        End If
        strSQLSelect.Append(" ORDER BY ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTLEVEL1.ID, ACCOUNTINGENTRY_EXPENSE.EntryDate")

        Dim objSource As New DataDynamics.ActiveReports.DataSources.OleDBDataSource(mstrDataConnString, strSQLSelect.ToString, 30)
        objSource.Parameters.AddRange(colValues)
        Me.DataSource = objSource
    End Sub

    ''' <summary>
    ''' Filter properties have no effect until this rebuilds the data source.
    ''' </summary>
    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        Me.ConnectRunTimeDataSource()
    End Sub

End Class
