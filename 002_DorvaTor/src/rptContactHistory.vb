''' <summary>
''' Report that lists contact-history entries with the customer's first and last name, ordered by
''' entry date, optionally narrowed to one client and to a date range. The host sets the filter
''' properties, the DataInitialize event builds the query and opens a data reader, FetchData then
''' copies one row per call into the text boxes until the reader is exhausted, and ReportEnd closes
''' the data access object. The reader and the DataAccess object are shared fields, so FetchData
''' depends on DataInitialize having run first.
''' </summary>
Public Class rptContactHistory
  Implements IDynamicReport

  Private mstrDataConnString As String = ""
  Private mobjDA As DataAccess
  Private mobjDR As System.Data.OleDb.OleDbDataReader

  Private mstrSelectedClientID As String = ""
  Public Property SelectedClientID() As String Implements IDynamicReport.SelectedClientID
    Get
      Return mstrSelectedClientID
    End Get
    Set(ByVal Value As String)
      mstrSelectedClientID = Value
    End Set
  End Property

  Private mdtmSelectedFromDate As Date
  Public Property SelectedFromDate() As Date Implements IDynamicReport.SelectedFromDate
    Get
      Return mdtmSelectedFromDate
    End Get
    Set(value As Date)
      mdtmSelectedFromDate = value
    End Set
  End Property

  Private mdtmSelectedToDate As Date
  Public Property SelectedToDate() As Date Implements IDynamicReport.SelectedToDate
    Get
      Return mdtmSelectedToDate
    End Get
    Set(value As Date)
      mdtmSelectedToDate = value
    End Set
  End Property

  Private mblnApplyDateFilter As Boolean
  Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
    Get
      Return mblnApplyDateFilter
    End Get
    Set(value As Boolean)
      mblnApplyDateFilter = value
    End Set
  End Property

  Public Sub New(ByVal argDataConnString As String)

    ' This call is required by the Windows Form Designer.
    InitializeComponent()
    mstrDataConnString = argDataConnString
    ' The logo is optional; the image is built from an in-memory copy of the file's bytes rather
    ' than from the file path.
    If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") = True Then
      picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
    End If

  End Sub

  Private Sub RefreshDataReader() Implements IDynamicReport.RefreshDataReader

    Dim objDB As DataAccess

    Dim strSQL As New System.Text.StringBuilder()
    strSQL.Append("SELECT CLIENTHISTORY.ID, ""CLIENTHISTORY"" AS [SourceTable], CLIENTHISTORY.DateEntered as [Contact Date], CLIENTHISTORY.ChildRecID, CLIENTHISTORY.Action, ")
    strSQL.Append("CUSTOMER.Lastname AS [Last Name], CUSTOMER.FirstName as [First Name], """" as [Name2], CLIENTHISTORY.Description ")
    strSQL.Append("FROM CUSTOMER INNER JOIN CLIENTHISTORY ON CUSTOMER.ID = CLIENTHISTORY.ChildRecID ")
    ' An empty client ID means every client. With a client ID, the date conditions join its WHERE
    ' with AND; without one, they must open the WHERE themselves. Embedded quotes in the ID are
    ' doubled so the string literal stays intact.
    If mstrSelectedClientID <> "" Then
      strSQL.Append("WHERE CUSTOMER.ID=""" & mstrSelectedClientID.Replace("""", """""") & """")
    If mblnApplyDateFilter = True Then
      ' Both bounds are inclusive and are passed as current-culture short date strings converted
      ' by CDATE.
      strSQL.Append(" AND CLIENTHISTORY.DateEntered >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
      strSQL.Append(" AND CLIENTHISTORY.DateEntered <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
    End If
    Else
    If mblnApplyDateFilter = True Then
      strSQL.Append(" WHERE CLIENTHISTORY.DateEntered >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
      strSQL.Append(" AND CLIENTHISTORY.DateEntered <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
    End If
    End If
    strSQL.Append("ORDER BY CLIENTHISTORY.DateEntered;")

    objDB = New DataAccess(mstrDataConnString)
    ' Must use a data reader because RSET will give the error "Recordset repopulation forced by HasRows".
    mobjDR = objDB.blnExecuteSQL(strSQL.ToString, False)
    mobjDA = objDB

  End Sub

  Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
    RefreshDataReader()
  End Sub

  Private Sub rptClientListByLastName_FetchData(ByVal sender As System.Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData
    ' A failed Read marks end of data, which stops further FetchData calls.
    If mobjDR.Read = False Then
      'end of recordset
      eArgs.EOF = True
      Exit Sub
    End If
    ' The contact date is shown as day, abbreviated month and four-digit year.
    txtEntryDate.Text = Format(mobjDR.Item("Contact Date"), "dd-MMM-yyyy")
    txtAction.Text = mobjDR.Item("Action").ToString
    txtDescription.Text = mobjDR.Item("Description").ToString
    txtFirstName.Text = mobjDR.Item("First Name").ToString
    txtLastName.Text = mobjDR.Item("Last Name").ToString

    ' EOF False tells the engine a row was supplied to the unbound controls.
    eArgs.EOF = False 'non-binding control

  End Sub

  Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
    ' The check covers a report that ends before DataInitialize has created the data access
    ' object.
    If Not mobjDA Is Nothing Then
      mobjDA.Close()
    End If
    mobjDA = Nothing
  End Sub

End Class
