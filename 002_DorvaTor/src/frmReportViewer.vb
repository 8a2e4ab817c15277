''' <summary>
''' Shows a report in the viewer. Where asked, a client chooser and a from/to date filter set the
''' report's IDynamicReport selection, and Run Report rebuilds its data and runs it again.
''' </summary>
Public Class frmReportViewer

    Private ReadOnly mobjReport As DataDynamics.ActiveReports.ActiveReport3
    Private ReadOnly mblnShowClientFilter As Boolean
    Private ReadOnly mblnShowDateFilter As Boolean
    Private ReadOnly mblnRunImmediately As Boolean
    Private ReadOnly mblnAllowAllSelection As Boolean
    Private mstrDateFilterDisplayName As String = "Date"
    Private mstrDateFilterDataField As String = ""

    Public Sub New(ByVal ShowClientFilter As Boolean, ByVal ShowDateFilter As Boolean, ByVal argReport As DataDynamics.ActiveReports.ActiveReport3, ByVal argName As String, ByVal RunImmediately As Boolean, ByVal AllowAllSelection As Boolean)
        InitializeComponent()
        mobjReport = argReport
        mblnShowClientFilter = ShowClientFilter
        mblnShowDateFilter = ShowDateFilter
        mblnRunImmediately = RunImmediately
        mblnAllowAllSelection = AllowAllSelection
        Me.Text = argName

        lblClient.Visible = ShowClientFilter
        cboClient.Visible = ShowClientFilter
        For Each objControl As Control In New Control() {chkDateFilter, lblFromDate, dtpFromDate, lblToDate, dtpToDate}
            objControl.Visible = ShowDateFilter
        Next
        panelFilter.Visible = ShowClientFilter OrElse ShowDateFilter
        dtpFromDate.Value = Date.Today.AddMonths(-1)
        dtpToDate.Value = Date.Today
        If ShowClientFilter Then LoadClients()
    End Sub

    ''' <summary>The caption of the date the filter applies to, such as "Entry Date".</summary>
    Public Property DateFilterDisplayName() As String
        Get
            Return mstrDateFilterDisplayName
        End Get
        Set(ByVal value As String)
            mstrDateFilterDisplayName = value
            chkDateFilter.Text = "Filter by " & value
        End Set
    End Property

    ''' <summary>The report's data field that the date filter applies to, such as "EntryDate".</summary>
    Public Property DateFilterDataField() As String
        Get
            Return mstrDateFilterDataField
        End Get
        Set(ByVal value As String)
            mstrDateFilterDataField = value
        End Set
    End Property

    ''' <summary>
    ''' Lists the clients, last name first, after "(All clients)" where allowed.
    ''' </summary>
    Private Sub LoadClients()
        cboClient.Items.Clear()
        If mblnAllowAllSelection Then cboClient.Items.Add(New ComboItem("(All clients)", ""))
        Dim objDA As New DataAccess(frmMain.objCulture.DatabaseConnString)
        Dim objDR As OleDb.OleDbDataReader = objDA.blnExecuteSQL("SELECT ID, LastName, FirstName FROM CUSTOMER ORDER BY LastName, FirstName")
        While objDR IsNot Nothing AndAlso objDR.Read()
            cboClient.Items.Add(New ComboItem(objDR("LastName").ToString() & ", " & objDR("FirstName").ToString(), objDR("ID").ToString()))
        End While
        objDA.Close()
        cboClient.DisplayMember = "Text"
        If cboClient.Items.Count > 0 Then cboClient.SelectedIndex = 0
    End Sub

    Private Sub frmReportViewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If mblnRunImmediately Then RunReport()
    End Sub

    Private Sub btnRunReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRunReport.Click
        RunReport()
    End Sub

    ''' <summary>
    ''' Hands the chosen client and dates to the report, rebuilds its data and runs it into the viewer.
    ''' </summary>
    Public Sub RunReport()
        Dim objDynamic As IDynamicReport = TryCast(mobjReport, IDynamicReport)
        If objDynamic IsNot Nothing Then
            If mblnShowClientFilter Then
                If cboClient.SelectedItem Is Nothing Then
                    MessageBox.Show("Please choose a client.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
                objDynamic.SelectedClientID = CStr(CType(cboClient.SelectedItem, ComboItem).Value)
            End If
            objDynamic.ApplyDateFilter = mblnShowDateFilter AndAlso chkDateFilter.Checked
            objDynamic.SelectedFromDate = dtpFromDate.Value.Date
            objDynamic.SelectedToDate = dtpToDate.Value.Date
            objDynamic.RefreshDataReader()
        End If
        Cursor.Current = Cursors.WaitCursor
        Try
            mobjReport.Run()
            viewerReport.Document = mobjReport.Document
        Finally
            Cursor.Current = Cursors.Default
        End Try
    End Sub

End Class
