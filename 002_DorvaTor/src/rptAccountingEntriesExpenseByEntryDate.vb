' Builds an ActiveReports report of expense accounting entries in active accounting periods,
' sorted by entry date and optionally narrowed to one client and a date range. The caller sets the
' selection through the IDynamicReport properties. ConnectRunTimeDataSource turns those properties
' into an OleDb query and binds it as the report's data source. The connection-string constructor
' builds that query at once, while the properties still hold their defaults, so a caller that sets
' properties afterwards must call RefreshDataReader to rebuild the query.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Public Class rptAccountingEntriesExpenseByEntryDate
  Implements IDynamicReport
  ''' <summary>
  ''' An empty value makes ConnectRunTimeDataSource fall back to
  ''' frmMain.objCulture.DatabaseConnString each time the query is built.
  ''' </summary>
  Private mstrDataConnString As String = ""
  Private mobjDA As DataAccess
  Private mobjDR As System.Data.OleDb.OleDbDataReader
  ''' <summary>
  ''' An empty string means no client filter is applied.
  ''' </summary>
  Private mstrSelectedClientID As String = ""
  Private mdtmSelectedFromDate As DateTime
  Private mdtmSelectedToDate As DateTime
  ''' <summary>
  ''' When true, both SelectedFromDate and SelectedToDate bound EntryDate, inclusively.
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

  ''' <summary>
  ''' No data source is bound here, so ConnectRunTimeDataSource or RefreshDataReader must run before
  ''' the report does.
  ''' </summary>
  Sub New()
    MyBase.New()

    'This call is required by the Active Reports Designer
    InitializeComponent()
  End Sub

  Sub New(ByVal argDataConnString As String)
    MyBase.New()

    'This call is required by the Active Reports Designer
    InitializeComponent()

    mstrDataConnString = argDataConnString
    ConnectRunTimeDataSource()
    ' Reading the bytes into a MemoryStream means the Image does not keep the logo file open.
    If System.IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
                                        "\DorvaTor\CompanyLogo") = True Then
      Me.picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & _
                                        "\DorvaTor\CompanyLogo")))
    End If

  End Sub

  Public Sub ConnectRunTimeDataSource()
    'fill your data here. This code is executed at runtime
    Dim l_strSQL As New Text.StringBuilder
    l_strSQL.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTINGENTRY_EXPENSE.EntryDate, ACCOUNTINGENTRY_EXPENSE.CheckNum, ACCOUNTINGENTRY_EXPENSE.Description, ACCOUNTINGENTRY_EXPENSE.EntryMemo, ACCOUNTINGENTRY_EXPENSE.Amount, ACCOUNTINGENTRY_EXPENSE.GST, ACCOUNTINGENTRY_EXPENSE.ProvStateTax, ACCOUNTLEVEL2.AccountName, ACCOUNTLEVEL2.GLCode, CUSTOMER.LastName, CUSTOMER.FirstName ")
    ' The inner joins drop entries with no matching account or accounting period. The left joins
    ' keep entries with no client or sub-account.
    l_strSQL.Append("FROM (ACCOUNTLEVEL1 INNER JOIN (ACCOUNTINGPERIOD INNER JOIN (ACCOUNTINGENTRY_EXPENSE LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_EXPENSE.ClientID = CUSTOMER.ID) ON ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_EXPENSE.AccountingPeriodID) ON ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_EXPENSE.AccountID) LEFT JOIN ACCOUNTLEVEL2 ON ACCOUNTINGENTRY_EXPENSE.SubAccountID = ACCOUNTLEVEL2.ID ")

    If mstrSelectedClientID <> "" Then
      ' CUSTOMER is left-joined, but filtering on CUSTOMER.ID keeps only entries linked to that
      ' client. Embedded double quotes are doubled so the ID stays inside the quoted literal.
      l_strSQL.Append("WHERE ACCOUNTINGPERIOD.IsActive = True AND CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """")

      If mblnApplyDateFilter = True Then
        'apply date filter
        l_strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
        l_strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
      End If
    Else
      If mblnApplyDateFilter = True Then
        'apply date filter
                l_strSQL.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True AND ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
        l_strSQL.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            Else
                l_strSQL.Append(" WHERE ACCOUNTINGPERIOD.IsActive = True ")
            End If
        End If

    l_strSQL.Append(" ORDER BY ACCOUNTINGENTRY_EXPENSE.EntryDate")

    Dim l_strConn As String = mstrDataConnString
    If l_strConn = "" Then
      l_strConn = frmMain.objCulture.DatabaseConnString
    End If
    ' This replaces any data source bound earlier, which is how a refresh takes effect.
    Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource(l_strConn, l_strSQL.ToString, 30)

  End Sub

  'Function to allow dynamic report to refresh datareader in property
  Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
    ' Rebuilds the query, so property changes made after construction reach the report.
    ConnectRunTimeDataSource()

  End Sub

  Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
    If Not (mobjDA Is Nothing) Then
      mobjDA.Close()
    End If

    ' Clearing the reference means a later ReportEnd skips Close.
    mobjDA = Nothing
  End Sub

End Class
