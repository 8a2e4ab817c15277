''' <summary>
''' Builds a tax report that sets provincial/state tax and GST collected on income entries against
''' the same taxes incurred on expense entries, grouped by accounting period. The caller sets the
''' client, date range and filter flag, then runs the report. On DataInitialize, RefreshDataReader
''' builds one UNION ALL query, opens a reader, registers report fields and binds the total
''' textboxes to them. Each FetchData call consumes one reader row into the detail textboxes and
''' fields. ReportEnd closes the reader and then its DataAccess.
''' </summary>
Public Class rptAccountingTaxReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Implements IDynamicReport
    ''' <summary>
    ''' Kept from the constructor so RefreshDataReader can open its own DataAccess when the report
    ''' runs.
    ''' </summary>
    Private mstrDataConnString As String = ""
    Private mobjDA As DataAccess
    ''' <summary>
    ''' Opened in RefreshDataReader, advanced once per FetchData call and closed in ReportEnd.
    ''' </summary>
    Private mobjDR As OleDb.OleDbDataReader


    ''' <summary>
    ''' An empty value means no client filter, so entries for every client are included, even those
    ''' whose ClientID matches no CUSTOMER row.
    ''' </summary>
    Private mstrSelectedClientID As String = ""
    Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
        Get
            Return mstrSelectedClientID
        End Get
        Set(ByVal value As String)
            mstrSelectedClientID = value
        End Set
    End Property


    ''' <summary>
    ''' Inclusive lower bound, used only while ApplyDateFilter is True.
    ''' </summary>
    Private mdtmSelectedFromDate As Date
    Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
        Get
            Return mdtmSelectedFromDate
        End Get
        Set(ByVal value As Date)
            mdtmSelectedFromDate = value
        End Set
    End Property


    ''' <summary>
    ''' Inclusive upper bound, used only while ApplyDateFilter is True.
    ''' </summary>
    Private mdtmSelectedToDate As Date
    Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
        Get
            Return mdtmSelectedToDate
        End Get
        Set(ByVal value As Date)
            mdtmSelectedToDate = value
        End Set
    End Property


    Private mblnApplyDateFilter As Boolean
    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
        Get
            Return mblnApplyDateFilter
        End Get
        Set(ByVal value As Boolean)
            mblnApplyDateFilter = value
        End Set
    End Property


    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()

        InitializeComponent()

        mstrDataConnString = argDataConnString

        ' The logo is optional; without the file the picture control keeps its designed image.
        If IO.File.Exists(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' The file is read into a byte array first, so the image is built from memory rather
            ' than from an open file handle.
            picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub


    Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        Dim objSB As System.Text.StringBuilder
        ' Doubling embedded double quotes keeps the ID inside the double-quoted SQL literal built
        ' below, so an ID containing a quote does not end the literal early.
        Dim strClientID As String = Replace(mstrSelectedClientID, """", """""")

        objSB = New System.Text.StringBuilder
        ' MonthYear joins the month number and the year without padding, so month 3 of year Y
        ' becomes "3 Y".
        objSB.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, DatePart('m',[EntryDate]) & ' ' & DatePart('yyyy',[EntryDate]) AS MonthYear, ")
        ' The income half fills only the collected columns and puts empty strings in the incurred
        ' columns, so the two halves share one column layout for UNION ALL.
        objSB.Append("SUM(ACCOUNTINGENTRY_INCOME.ProvStateTax) as [TaxCollected], """" as [TaxIncurred], SUM(ACCOUNTINGENTRY_INCOME.GST) as [GSTCollected], """" as [GSTIncurred] ")
        objSB.Append("FROM (ACCOUNTINGPERIOD INNER JOIN ACCOUNTINGENTRY_INCOME ON ACCOUNTINGPERIOD.ID = ")
        objSB.Append("ACCOUNTINGENTRY_INCOME.AccountingPeriodID) LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_INCOME.ClientID = ")
        objSB.Append("CUSTOMER.ID ")
        ' The client test decides whether the date conditions start their own WHERE clause or
        ' extend the client condition with AND; both branches must stay in step.
        If mstrSelectedClientID <> "" Then
            objSB.Append("WHERE CUSTOMER.ID=""" & strClientID & """")
            If mblnApplyDateFilter Then
                ' ToShortDateString follows the current culture's short date format, so CDATE must
                ' read the text in that same format.
                objSB.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSB.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        Else
            If mblnApplyDateFilter Then
                objSB.Append(" WHERE ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSB.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        End If
        objSB.Append("GROUP BY ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, DatePart('m',[EntryDate]) & ' ' & DatePart('yyyy',[EntryDate]) ")
        objSB.Append("UNION ALL ")
        objSB.Append("SELECT ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate, DatePart('m',[EntryDate]) & ' ' & DatePart('yyyy',[EntryDate]) AS MonthYear, ")
        ' The expense half mirrors the income half with the roles swapped: empty strings for the
        ' collected columns and sums for the incurred columns.
        objSB.Append(""""" as [TaxCollected], SUM(ACCOUNTINGENTRY_EXPENSE.ProvStateTax) as [TaxIncurred], """" as [GSTCollected], SUM(ACCOUNTINGENTRY_EXPENSE.GST) as [GSTIncurred] ")
        objSB.Append("FROM (ACCOUNTINGPERIOD INNER JOIN ACCOUNTINGENTRY_EXPENSE ON ACCOUNTINGPERIOD.ID = ")
        objSB.Append("ACCOUNTINGENTRY_EXPENSE.AccountingPeriodID) LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_EXPENSE.ClientID = ")
        objSB.Append("CUSTOMER.ID ")
        If mstrSelectedClientID <> "" Then
            objSB.Append("WHERE CUSTOMER.ID=""" & strClientID & """")
            If mblnApplyDateFilter Then
                objSB.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSB.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        Else
            If mblnApplyDateFilter Then
                objSB.Append(" WHERE ACCOUNTINGENTRY_EXPENSE.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                objSB.Append(" AND ACCOUNTINGENTRY_EXPENSE.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If
        End If
        objSB.Append("GROUP BY ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.EndDate,DatePart('m',[EntryDate]) & ' ' & DatePart('yyyy',[EntryDate]) ")
        ' The ORDER BY sorts the combined union, so income and expense rows of one period stay
        ' together; the group header keyed on AcctPeriod needs this.
        objSB.Append("ORDER BY StartDate, PeriodName ")
        mobjDA = New DataAccess(mstrDataConnString)

        ' The result is kept in mobjDR, which FetchData reads until it is exhausted.
        mobjDR = mobjDA.blnExecuteSQL(objSB.ToString, False)

        ' These calculated fields are filled row by row in FetchData; the textboxes bound below
        ' display them.
        Me.Fields.Add("AcctPeriod")
        Me.Fields.Add("GSTCollectedTotal")
        ' The period-total fields start as Nothing so the bound textboxes show no stale value
        ' before the first row.
        Me.Fields("GSTCollectedTotal").Value = Nothing
        Me.Fields.Add("GSTIncurredTotal")
        Me.Fields("GSTIncurredTotal").Value = Nothing
        Me.Fields.Add("TaxIncurredTotal")
        Me.Fields("TaxIncurredTotal").Value = Nothing
        Me.Fields.Add("TaxCollectedTotal")
        Me.Fields("TaxCollectedTotal").Value = Nothing
        Me.Fields.Add("GSTIncurredGrandTotal")
        Me.Fields.Add("GSTCollectedGrandTotal")
        Me.Fields.Add("TaxCollectedGrandTotal")
        Me.Fields.Add("TaxIncurredGrandTotal")


        'populating grand total fields without header, need to set them to blank so that they do not show up
        txtTaxCollectedGrandTotal.Text = ""
        txtTaxIncurredGrandTotal.Text = ""
        txtGSTIncurredGrandTotal.Text = ""
        txtGSTCollectedGrandTotal.Text = ""

        txtTaxCollectedPeriodTotal.DataField = "TaxCollectedTotal"
        txtTaxIncurredPeriodTotal.DataField = "TaxIncurredTotal"
        txtGSTCollectedPeriodTotal.DataField = "GSTCollectedTotal"
        txtGSTIncurredPeriodTotal.DataField = "GSTIncurredTotal"

        txtTaxCollectedGrandTotal.DataField = "TaxCollectedGrandTotal"
        txtGSTCollectedGrandTotal.DataField = "GSTCollectedGrandTotal"
        txtTaxIncurredGrandTotal.DataField = "TaxIncurredGrandTotal"
        txtGSTIncurredGrandTotal.DataField = "GSTIncurredGrandTotal"

        ' The group breaks whenever AcctPeriod, set from PeriodName in FetchData, changes between
        ' rows.
        Me.groupAcctPeriodHeader.DataField = "AcctPeriod"
    End Sub


    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Me.DataInitialize
        ' The query is built when the report starts, so property changes made before the run are
        ' applied.
        RefreshDataReader()
    End Sub


    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData

        ' A failed Read ends the report; before that, FetchData returns each union row once, with
        ' income and expense rows arriving separately.
        If mobjDR.Read = False Then
            eArgs.EOF = True
            Return
        End If

        ' In each row one pair of columns is an empty-string placeholder, so either the collected
        ' or the incurred textboxes show blank.
        txtProvStateTaxCollected.Text = CStr(mobjDR.Item("TaxCollected"))
        txtProvStateTaxIncurred.Text = CStr(mobjDR.Item("TaxIncurred"))
        txtGSTCollected.Text = CStr(mobjDR.Item("GSTCollected"))
        txtGSTIncurred.Text = CStr(mobjDR.Item("GSTIncurred"))

        'grand total
        Me.Fields("GSTIncurredTotal").Value = mobjDR.Item("GSTIncurred")
        Me.Fields("GSTCollectedTotal").Value = mobjDR.Item("GSTCollected")
        Me.Fields("TaxIncurredTotal").Value = mobjDR.Item("TaxIncurred")
        Me.Fields("TaxCollectedTotal").Value = mobjDR.Item("TaxCollected")

        Me.Fields("GSTIncurredGrandTotal").Value = mobjDR.Item("GSTIncurred")
        Me.Fields("GSTCollectedGrandTotal").Value = mobjDR.Item("GSTCollected")
        Me.Fields("TaxIncurredGrandTotal").Value = mobjDR.Item("TaxIncurred")
        Me.Fields("TaxCollectedGrandTotal").Value = mobjDR.Item("TaxCollected")

        Me.Fields("AcctPeriod").Value = mobjDR.Item("PeriodName")


        ' Produces "PeriodName: MMM-dd-yyyy - MMM-dd-yyyy" using the period's start and end dates.
        txtPeriodName.Text = mobjDR.Item("PeriodName").ToString + ": " + (Format(mobjDR.Item("StartDate"), "MMM-dd-yyyy")) + " " + "-" + " " + (Format(mobjDR.Item("EndDate"), "MMM-dd-yyyy"))

        eArgs.EOF = False
    End Sub
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd

        ' The checks cover a report that ends before RefreshDataReader created these objects; the
        ' reader is closed before the DataAccess that produced it.
        If mobjDR IsNot Nothing Then mobjDR.Close()
        mobjDR = Nothing
        If mobjDA IsNot Nothing Then mobjDA.Close()
        mobjDA = Nothing

    End Sub

End Class
