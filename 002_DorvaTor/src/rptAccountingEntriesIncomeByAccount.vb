Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports System.Text
Imports System.IO

''' <summary>
''' This is an income entries report grouped by accounting period, then by account, with optional
''' client and date-range filters set through IDynamicReport.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptAccountingEntriesIncomeByAccount
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Implements IDynamicReport

#Region "Windows Form Designer generated code "

    ''' <summary>
    ''' The parameterless constructor only builds the layout, so the report keeps the design-time
    ''' OleDB source set in InitializeComponent, with its fixed query. The filter properties have no
    ''' effect until RefreshDataReader or ConnectRunTimeDataSource is called.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The query is built here from the filter fields while they are still empty, so it has no
    ''' WHERE clause. Set the filters and then call RefreshDataReader to apply them.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        ' InitializeComponent must run first, because it creates picCompanyLogo and assigns the
        ' design-time DataSource that ConnectRunTimeDataSource replaces. The connection string
        ' must be saved before that call. If an empty string is passed, the query runs on
        ' frmMain.objCulture's connection string.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Save DB Connection String
        mstrDataConnString = argDataConnString

        'Connect the runtime data source to the selected database
        ConnectRunTimeDataSource()

        ' The logo is loaded only when the file exists; otherwise picCompanyLogo stays empty.
        If File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") = True Then
            ' The file is read whole into a MemoryStream, so the logo file is not kept open. If
            ' its bytes are not an image format that Image.FromStream can read, the call throws
            ' and construction fails.
            picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    ''' <summary>
    ''' Designer components are released only on an explicit dispose (disposing True). The base
    ''' report is disposed in either case.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    ''' <summary>
    ''' Detail1 prints once per query row. KeepTogether stops an entry and its small-font EntryMemo
    ''' line from being split across a page break.
    ''' </summary>
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountingEntriesIncomeByAccount))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtLastName = New DataDynamics.ActiveReports.TextBox
        Me.txtFirstName = New DataDynamics.ActiveReports.TextBox
        Me.txtAmount = New DataDynamics.ActiveReports.TextBox
        Me.txtCheckNum = New DataDynamics.ActiveReports.TextBox
        Me.txtSubAccount = New DataDynamics.ActiveReports.TextBox
        Me.txtEntryDate = New DataDynamics.ActiveReports.TextBox
        Me.txtMemo = New DataDynamics.ActiveReports.TextBox
        Me.TextBox4 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox5 = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.groupPeriod = New DataDynamics.ActiveReports.GroupHeader
        Me.txtAccount = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox2 = New DataDynamics.ActiveReports.TextBox
        Me.groupPeriodFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.lblAcctPeriodFooter = New DataDynamics.ActiveReports.Label
        Me.txtAccountTotal = New DataDynamics.ActiveReports.TextBox
        Me.TextBox8 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox9 = New DataDynamics.ActiveReports.TextBox
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtGrandTotal = New DataDynamics.ActiveReports.TextBox
        Me.TextBox10 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox11 = New DataDynamics.ActiveReports.TextBox
        Me.groupAccount = New DataDynamics.ActiveReports.GroupHeader
        Me.txtAccountName = New DataDynamics.ActiveReports.TextBox
        Me.groupAccountFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.TextBox3 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox6 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox7 = New DataDynamics.ActiveReports.TextBox
        Me.TextBox12 = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCheckNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEntryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctPeriodFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Label3, Me.Label4, Me.Label6, Me.Line1, Me.lblTitle, Me.dtmRunTime, Me.Label10, Me.Label11, Me.ReportInfo1, Me.Label5, Me.Label7})
        Me.PageHeader1.Height = 0.90625!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.LightGray
        Me.Shape1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Shape1.LineColor = System.Drawing.Color.LightGray
        Me.Shape1.Location = CType(resources.GetObject("Shape1.Location"), System.Drawing.PointF)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.SizeF(9.677083!, 0.3229167!)
        '
        'Label1
        '
        Me.Label1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.46875!, 0.2083333!)
        Me.Label1.Text = "Client Name"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label3
        '
        Me.Label3.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.9374997!, 0.2083333!)
        Me.Label3.Text = "Amount"
        Me.Label3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label4
        '
        Me.Label4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.8645833!, 0.2083333!)
        Me.Label4.Text = "Check #"
        Me.Label4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label6
        '
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.9583333!, 0.2083333!)
        Me.Label6.Text = "Sub-Account"
        Me.Label6.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Line1
        '
        Me.Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.1145834!
        Me.Line1.X2 = 9.864572!
        Me.Line1.Y1 = 0.8645833!
        Me.Line1.Y2 = 0.8645833!
        '
        'lblTitle
        '
        Me.lblTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Location = CType(resources.GetObject("lblTitle.Location"), System.Drawing.PointF)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(6.114583!, 0.2604166!)
        Me.lblTitle.Text = "INCOME ACCOUNTING ENTRIES BY ACCOUNTING PERIOD & ACCOUNT/GL CODE"
        Me.lblTitle.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'dtmRunTime
        '
        Me.dtmRunTime.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.dtmRunTime.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.dtmRunTime.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.dtmRunTime.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.dtmRunTime.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.dtmRunTime.ForeColor = System.Drawing.Color.White
        Me.dtmRunTime.FormatString = "{RunDateTime:d-MMM-yyyy}"
        Me.dtmRunTime.Location = CType(resources.GetObject("dtmRunTime.Location"), System.Drawing.PointF)
        Me.dtmRunTime.Name = "dtmRunTime"
        Me.dtmRunTime.Size = New System.Drawing.SizeF(1.895833!, 0.2083333!)
        Me.dtmRunTime.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label10
        '
        Me.Label10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.HyperLink = Nothing
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.PointF)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(0.6319445!, 0.2083333!)
        Me.Label10.Text = "Description"
        Me.Label10.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label11
        '
        Me.Label11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.HyperLink = Nothing
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.PointF)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(0.46875!, 0.1979167!)
        Me.Label11.Text = "Date"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ReportInfo1
        '
        Me.ReportInfo1.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.ReportInfo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Location = CType(resources.GetObject("ReportInfo1.Location"), System.Drawing.PointF)
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Size = New System.Drawing.SizeF(1.895833!, 0.2083333!)
        Me.ReportInfo1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label5
        '
        Me.Label5.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.9374997!, 0.2083333!)
        Me.Label5.Text = "GST/Federal"
        Me.Label5.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label7
        '
        Me.Label7.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.9374997!, 0.2083333!)
        Me.Label7.Text = "Prov/State Tax"
        Me.Label7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtLastName, Me.txtFirstName, Me.txtAmount, Me.txtCheckNum, Me.txtSubAccount, Me.txtEntryDate, Me.TextBox4, Me.TextBox5, Me.txtMemo, Me.TextBox12})
        Me.Detail1.Height = 0.5!
        Me.Detail1.KeepTogether = True
        Me.Detail1.Name = "Detail1"
        '
        'txtLastName
        '
        Me.txtLastName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLastName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLastName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLastName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtLastName.DataField = "LastName"
        Me.txtLastName.DistinctField = Nothing
        Me.txtLastName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = CType(resources.GetObject("txtLastName.Location"), System.Drawing.PointF)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.OutputFormat = Nothing
        Me.txtLastName.Size = New System.Drawing.SizeF(0.7395833!, 0.2083333!)
        Me.txtLastName.Text = Nothing
        Me.txtLastName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtFirstName
        '
        Me.txtFirstName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFirstName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFirstName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFirstName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtFirstName.DataField = "FirstName"
        Me.txtFirstName.DistinctField = Nothing
        Me.txtFirstName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = CType(resources.GetObject("txtFirstName.Location"), System.Drawing.PointF)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.OutputFormat = Nothing
        Me.txtFirstName.Size = New System.Drawing.SizeF(0.7083334!, 0.2083333!)
        Me.txtFirstName.Text = Nothing
        Me.txtFirstName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAmount
        '
        Me.txtAmount.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtAmount.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAmount.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAmount.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAmount.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAmount.DataField = "Amount"
        Me.txtAmount.DistinctField = Nothing
        Me.txtAmount.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAmount.Location = CType(resources.GetObject("txtAmount.Location"), System.Drawing.PointF)
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = "$#,##0.00"
        Me.txtAmount.Size = New System.Drawing.SizeF(0.916667!, 0.2083333!)
        Me.txtAmount.Text = Nothing
        Me.txtAmount.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtCheckNum
        '
        Me.txtCheckNum.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtCheckNum.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCheckNum.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCheckNum.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCheckNum.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtCheckNum.DataField = "CheckNum"
        Me.txtCheckNum.DistinctField = Nothing
        Me.txtCheckNum.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCheckNum.Location = CType(resources.GetObject("txtCheckNum.Location"), System.Drawing.PointF)
        Me.txtCheckNum.Name = "txtCheckNum"
        Me.txtCheckNum.OutputFormat = Nothing
        Me.txtCheckNum.Size = New System.Drawing.SizeF(0.8541667!, 0.2083333!)
        Me.txtCheckNum.Text = Nothing
        Me.txtCheckNum.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtSubAccount
        '
        Me.txtSubAccount.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubAccount.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubAccount.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubAccount.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSubAccount.DataField = "ACCOUNTLEVEL2.AccountName"
        Me.txtSubAccount.DistinctField = Nothing
        Me.txtSubAccount.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubAccount.Location = CType(resources.GetObject("txtSubAccount.Location"), System.Drawing.PointF)
        Me.txtSubAccount.Name = "txtSubAccount"
        Me.txtSubAccount.OutputFormat = Nothing
        Me.txtSubAccount.Size = New System.Drawing.SizeF(0.9583333!, 0.2083333!)
        Me.txtSubAccount.Text = Nothing
        Me.txtSubAccount.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtEntryDate
        '
        Me.txtEntryDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEntryDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEntryDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEntryDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtEntryDate.DataField = "EntryDate"
        Me.txtEntryDate.DistinctField = Nothing
        Me.txtEntryDate.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntryDate.Location = CType(resources.GetObject("txtEntryDate.Location"), System.Drawing.PointF)
        Me.txtEntryDate.Name = "txtEntryDate"
        Me.txtEntryDate.OutputFormat = "dd-MMM-yyyy"
        Me.txtEntryDate.Size = New System.Drawing.SizeF(0.8229167!, 0.2083333!)
        Me.txtEntryDate.Text = Nothing
        Me.txtEntryDate.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtMemo
        '
        Me.txtMemo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMemo.DataField = "Description"
        Me.txtMemo.DistinctField = Nothing
        Me.txtMemo.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMemo.Location = CType(resources.GetObject("txtMemo.Location"), System.Drawing.PointF)
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.OutputFormat = Nothing
        Me.txtMemo.Size = New System.Drawing.SizeF(2.348958!, 0.2083333!)
        Me.txtMemo.Text = Nothing
        Me.txtMemo.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox4
        '
        Me.TextBox4.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox4.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox4.DataField = "GST"
        Me.TextBox4.DistinctField = Nothing
        Me.TextBox4.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = CType(resources.GetObject("TextBox4.Location"), System.Drawing.PointF)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = "$#,##0.00"
        Me.TextBox4.Size = New System.Drawing.SizeF(0.916667!, 0.2083333!)
        Me.TextBox4.Text = Nothing
        Me.TextBox4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox5
        '
        Me.TextBox5.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox5.DataField = "ProvStateTax"
        Me.TextBox5.DistinctField = Nothing
        Me.TextBox5.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = CType(resources.GetObject("TextBox5.Location"), System.Drawing.PointF)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = "$#,##0.00"
        Me.TextBox5.Size = New System.Drawing.SizeF(0.916667!, 0.2083333!)
        Me.TextBox5.Text = Nothing
        Me.TextBox5.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label8, Me.Picture1, Me.picCompanyLogo})
        Me.PageFooter1.Height = 0.90625!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Label8
        '
        Me.Label8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.HyperLink = Nothing
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.PointF)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(3.760417!, 0.2083333!)
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.product-site.example"
        Me.Label8.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Picture1
        '
        Me.Picture1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.LineWeight = 0.0!
        Me.Picture1.Location = CType(resources.GetObject("Picture1.Location"), System.Drawing.PointF)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.SizeF(1.630916!, 0.3995833!)
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'picCompanyLogo
        '
        Me.picCompanyLogo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.picCompanyLogo.Image = Nothing
        Me.picCompanyLogo.ImageData = Nothing
        Me.picCompanyLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picCompanyLogo.LineWeight = 0.0!
        Me.picCompanyLogo.Location = CType(resources.GetObject("picCompanyLogo.Location"), System.Drawing.PointF)
        Me.picCompanyLogo.Name = "picCompanyLogo"
        Me.picCompanyLogo.Size = New System.Drawing.SizeF(1.823!, 0.729!)
        Me.picCompanyLogo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'groupPeriod
        '
        Me.groupPeriod.BackColor = System.Drawing.Color.WhiteSmoke
        Me.groupPeriod.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAccount, Me.TextBox1, Me.TextBox2})
        Me.groupPeriod.DataField = "PeriodName"
        Me.groupPeriod.Height = 0.2604167!
        Me.groupPeriod.Name = "groupPeriod"
        '
        'txtAccount
        '
        Me.txtAccount.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccount.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccount.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccount.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccount.DataField = "PeriodName"
        Me.txtAccount.DistinctField = Nothing
        Me.txtAccount.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccount.Location = CType(resources.GetObject("txtAccount.Location"), System.Drawing.PointF)
        Me.txtAccount.Name = "txtAccount"
        Me.txtAccount.OutputFormat = Nothing
        Me.txtAccount.Size = New System.Drawing.SizeF(1.666667!, 0.2083333!)
        Me.txtAccount.Text = Nothing
        Me.txtAccount.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "StartDate"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = "dd-MMM-yyyy"
        Me.TextBox1.Size = New System.Drawing.SizeF(1.666667!, 0.2083333!)
        Me.TextBox1.Text = Nothing
        Me.TextBox1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox2
        '
        Me.TextBox2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox2.DataField = "EndDate"
        Me.TextBox2.DistinctField = Nothing
        Me.TextBox2.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = CType(resources.GetObject("TextBox2.Location"), System.Drawing.PointF)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = "dd-MMM-yyyy"
        Me.TextBox2.Size = New System.Drawing.SizeF(1.666667!, 0.2083333!)
        Me.TextBox2.Text = Nothing
        Me.TextBox2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'groupPeriodFooter
        '
        Me.groupPeriodFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAcctPeriodFooter, Me.txtAccountTotal, Me.TextBox8, Me.TextBox9})
        Me.groupPeriodFooter.Height = 0.4791667!
        Me.groupPeriodFooter.Name = "groupPeriodFooter"
        '
        'lblAcctPeriodFooter
        '
        Me.lblAcctPeriodFooter.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAcctPeriodFooter.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAcctPeriodFooter.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAcctPeriodFooter.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblAcctPeriodFooter.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAcctPeriodFooter.HyperLink = Nothing
        Me.lblAcctPeriodFooter.Location = CType(resources.GetObject("lblAcctPeriodFooter.Location"), System.Drawing.PointF)
        Me.lblAcctPeriodFooter.Name = "lblAcctPeriodFooter"
        Me.lblAcctPeriodFooter.Size = New System.Drawing.SizeF(1.125!, 0.2083333!)
        Me.lblAcctPeriodFooter.Text = "Total for Period:"
        Me.lblAcctPeriodFooter.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAccountTotal
        '
        Me.txtAccountTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtAccountTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountTotal.DataField = "Amount"
        Me.txtAccountTotal.DistinctField = Nothing
        Me.txtAccountTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountTotal.Location = CType(resources.GetObject("txtAccountTotal.Location"), System.Drawing.PointF)
        Me.txtAccountTotal.Name = "txtAccountTotal"
        Me.txtAccountTotal.OutputFormat = "$#,##0.00"
        Me.txtAccountTotal.Size = New System.Drawing.SizeF(1.395834!, 0.2083333!)
        Me.txtAccountTotal.SummaryGroup = "groupPeriod"
        Me.txtAccountTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtAccountTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtAccountTotal.Text = Nothing
        Me.txtAccountTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox8
        '
        Me.TextBox8.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox8.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox8.DataField = "GST"
        Me.TextBox8.DistinctField = Nothing
        Me.TextBox8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = CType(resources.GetObject("TextBox8.Location"), System.Drawing.PointF)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.OutputFormat = "$#,##0.00"
        Me.TextBox8.Size = New System.Drawing.SizeF(0.9479173!, 0.2083333!)
        Me.TextBox8.SummaryGroup = "groupPeriod"
        Me.TextBox8.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox8.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox8.Text = Nothing
        Me.TextBox8.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox9
        '
        Me.TextBox9.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox9.DataField = "ProvStateTax"
        Me.TextBox9.DistinctField = Nothing
        Me.TextBox9.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = CType(resources.GetObject("TextBox9.Location"), System.Drawing.PointF)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.OutputFormat = "$#,##0.00"
        Me.TextBox9.Size = New System.Drawing.SizeF(0.9479173!, 0.2083333!)
        Me.TextBox9.SummaryGroup = "groupPeriod"
        Me.TextBox9.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox9.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox9.Text = Nothing
        Me.TextBox9.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label9, Me.txtGrandTotal, Me.TextBox10, Me.TextBox11})
        Me.ReportFooter1.Height = 0.53125!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Label9
        '
        Me.Label9.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.HyperLink = Nothing
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.PointF)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(1.40625!, 0.3124999!)
        Me.Label9.Text = "Total Income Entries     (All Accounts):"
        Me.Label9.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.Label9.Visible = False
        '
        'txtGrandTotal
        '
        Me.txtGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.txtGrandTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrandTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrandTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrandTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGrandTotal.DataField = "Amount"
        Me.txtGrandTotal.DistinctField = Nothing
        Me.txtGrandTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGrandTotal.Location = CType(resources.GetObject("txtGrandTotal.Location"), System.Drawing.PointF)
        Me.txtGrandTotal.Name = "txtGrandTotal"
        Me.txtGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtGrandTotal.Size = New System.Drawing.SizeF(1.854167!, 0.2083333!)
        Me.txtGrandTotal.SummaryGroup = "groupAccount"
        Me.txtGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtGrandTotal.Text = Nothing
        Me.txtGrandTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.txtGrandTotal.Visible = False
        '
        'TextBox10
        '
        Me.TextBox10.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox10.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox10.DataField = "GST"
        Me.TextBox10.DistinctField = Nothing
        Me.TextBox10.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = CType(resources.GetObject("TextBox10.Location"), System.Drawing.PointF)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = "$#,##0.00"
        Me.TextBox10.Size = New System.Drawing.SizeF(1.0!, 0.2083333!)
        Me.TextBox10.SummaryGroup = "groupAccount"
        Me.TextBox10.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.TextBox10.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.TextBox10.Text = Nothing
        Me.TextBox10.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.TextBox10.Visible = False
        '
        'TextBox11
        '
        Me.TextBox11.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox11.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox11.DataField = "ProvStateTax"
        Me.TextBox11.DistinctField = Nothing
        Me.TextBox11.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = CType(resources.GetObject("TextBox11.Location"), System.Drawing.PointF)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.OutputFormat = "$#,##0.00"
        Me.TextBox11.Size = New System.Drawing.SizeF(1.0!, 0.2083333!)
        Me.TextBox11.SummaryGroup = "groupAccount"
        Me.TextBox11.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.TextBox11.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.TextBox11.Text = Nothing
        Me.TextBox11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        Me.TextBox11.Visible = False
        '
        'groupAccount
        '
        Me.groupAccount.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAccountName})
        Me.groupAccount.DataField = "ACCOUNTLEVEL1.AccountName"
        Me.groupAccount.Height = 0.25!
        Me.groupAccount.Name = "groupAccount"
        '
        'txtAccountName
        '
        Me.txtAccountName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.DataField = "ACCOUNTLEVEL1.AccountName"
        Me.txtAccountName.DistinctField = Nothing
        Me.txtAccountName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountName.Location = CType(resources.GetObject("txtAccountName.Location"), System.Drawing.PointF)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.OutputFormat = Nothing
        Me.txtAccountName.Size = New System.Drawing.SizeF(7.770833!, 0.2083333!)
        Me.txtAccountName.Text = Nothing
        Me.txtAccountName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'groupAccountFooter
        '
        Me.groupAccountFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label2, Me.TextBox3, Me.TextBox6, Me.TextBox7})
        Me.groupAccountFooter.Height = 0.3125!
        Me.groupAccountFooter.Name = "groupAccountFooter"
        '
        'Label2
        '
        Me.Label2.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.104166!, 0.2083333!)
        Me.Label2.Text = "Total for Account:"
        Me.Label2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox3
        '
        Me.TextBox3.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox3.DataField = "Amount"
        Me.TextBox3.DistinctField = Nothing
        Me.TextBox3.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = CType(resources.GetObject("TextBox3.Location"), System.Drawing.PointF)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = "$#,##0.00"
        Me.TextBox3.Size = New System.Drawing.SizeF(1.395834!, 0.2083333!)
        Me.TextBox3.SummaryGroup = "groupAccount"
        Me.TextBox3.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox3.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox3.Text = Nothing
        Me.TextBox3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox6
        '
        Me.TextBox6.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox6.DataField = "GST"
        Me.TextBox6.DistinctField = Nothing
        Me.TextBox6.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = CType(resources.GetObject("TextBox6.Location"), System.Drawing.PointF)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = "$#,##0.00"
        Me.TextBox6.Size = New System.Drawing.SizeF(0.9479173!, 0.2083333!)
        Me.TextBox6.SummaryGroup = "groupAccount"
        Me.TextBox6.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox6.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox6.Text = Nothing
        Me.TextBox6.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox7
        '
        Me.TextBox7.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.TextBox7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox7.DataField = "ProvStateTax"
        Me.TextBox7.DistinctField = Nothing
        Me.TextBox7.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = CType(resources.GetObject("TextBox7.Location"), System.Drawing.PointF)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = "$#,##0.00"
        Me.TextBox7.Size = New System.Drawing.SizeF(0.9479173!, 0.2083333!)
        Me.TextBox7.SummaryGroup = "groupAccount"
        Me.TextBox7.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.TextBox7.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.TextBox7.Text = Nothing
        Me.TextBox7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox12
        '
        Me.TextBox12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox12.DataField = "EntryMemo"
        Me.TextBox12.DistinctField = Nothing
        Me.TextBox12.Font = New System.Drawing.Font("Calibri", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = CType(resources.GetObject("TextBox12.Location"), System.Drawing.PointF)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.OutputFormat = Nothing
        Me.TextBox12.Size = New System.Drawing.SizeF(6.338542!, 0.2083333!)
        Me.TextBox12.Text = Nothing
        Me.TextBox12.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'rptAccountingEntriesIncomeByAccount
        '
        Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Development\Real Estate\Real Estate\database" & _
                ".mdb;Persist Security Info=False", resources.GetString("$this.DataSource"), 30)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.groupPeriod)
        Me.Sections.Add(Me.groupAccount)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.groupAccountFooter)
        Me.Sections.Add(Me.groupPeriodFooter)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCheckNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEntryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctPeriodFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtLastName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtFirstName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAmount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtCheckNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSubAccount As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtEntryDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMemo As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' groupPeriod starts a new group each time PeriodName changes between consecutive rows. Its
    ''' header shows the period name through txtAccount, which is bound to PeriodName and not to an
    ''' account, followed by the period's start and end dates.
    ''' </summary>
    Friend WithEvents groupPeriod As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' The period footer holds SubTotal summaries of Amount, GST and ProvStateTax, each with
    ''' SummaryGroup groupPeriod and SummaryRunning Group, so every sum restarts at zero with each
    ''' new period.
    ''' </summary>
    Friend WithEvents groupPeriodFooter As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents txtAccount As DataDynamics.ActiveReports.TextBox
#End Region

    ' ADO.NET connection
    Dim mstrDataConnString As String = ""

    'DA for data connection
    Dim mobjDA As DataAccess
    Dim mobjDR As System.Data.OleDb.OleDbDataReader
    Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' The report footer's grand totals and label are hidden, so only the per-account and
    ''' per-period subtotals print.
    ''' </summary>
    Friend WithEvents txtGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAcctPeriodFooter As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' Despite its name, this box sums Amount over groupPeriod and sits beside the "Total for
    ''' Period:" label. For example, two account groups of $100.00 and $50.00 within one period
    ''' print $150.00 here.
    ''' </summary>
    Friend WithEvents txtAccountTotal As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' groupAccount is added to Sections after groupPeriod, so it nests inside it and breaks on
    ''' ACCOUNTLEVEL1.AccountName. An account that appears in two periods therefore gets a separate
    ''' header and subtotal in each period.
    ''' </summary>
    Friend WithEvents groupAccount As DataDynamics.ActiveReports.GroupHeader
    ''' <summary>
    ''' These account subtotals reset on each account break, and every account break inside a period
    ''' is followed by that period's own footer.
    ''' </summary>
    Friend WithEvents groupAccountFooter As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents txtAccountName As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' TextBox1 and TextBox2 print the period's StartDate and EndDate as dd-MMM-yyyy in the period
    ''' header. They repeat unchanged for every row in that group.
    ''' </summary>
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox2 As DataDynamics.ActiveReports.TextBox

    'filters
    Dim mstrSelectedClientID As String = ""
    ''' <summary>
    ''' Both dates hold Date's default value until they are set. The query reads them only when
    ''' mblnApplyDateFilter is True.
    ''' </summary>
    Dim mdtmSelectedFromDate As Date
    Dim mdtmSelectedToDate As Date
    ''' <summary>
    ''' SelectedFromDate and SelectedToDate are used only while this is True.
    ''' </summary>
    Dim mblnApplyDateFilter As Boolean


    ''' <summary>
    ''' Setting this property does not re-query. An empty string means no client filter, and any
    ''' other value is matched against CUSTOMER.ID the next time the query is built.
    ''' </summary>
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

    ''' <summary>
    ''' Like the other filter setters, this one only stores the value. RefreshDataReader must run
    ''' afterwards for the change to take effect.
    ''' </summary>
    Public Property ApplyDateFilter() As Boolean Implements IDynamicReport.ApplyDateFilter
        Get
            Return mblnApplyDateFilter
        End Get
        Set(ByVal Value As Boolean)
            mblnApplyDateFilter = Value
        End Set
    End Property
  
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox3 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox4 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox5 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox8 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox9 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox6 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox7 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox10 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox11 As DataDynamics.ActiveReports.TextBox
    Friend WithEvents TextBox12 As DataDynamics.ActiveReports.TextBox


    ''' <summary>
    ''' This builds the whole query text each time it runs, from the current filter fields, and
    ''' chooses between four WHERE cases: client and dates, client only, dates only, or none. For
    ''' example, client "7" with the date flag on yields WHERE CUSTOMER.ID="7" AND EntryDate &gt;=
    ''' ... AND EntryDate &lt;= .... It can be called more than once, and each call replaces the
    ''' previous data source.
    ''' </summary>
    Public Sub ConnectRunTimeDataSource()
        Dim strSQL As New StringBuilder
        ' Both account levels return an AccountName, so report fields bind to them by
        ' table-qualified names such as ACCOUNTLEVEL2.AccountName.
        strSQL.Append("SELECT ACCOUNTINGPERIOD.PeriodName, " & _
                     "ACCOUNTINGPERIOD.StartDate, " & _
                     "ACCOUNTINGPERIOD.EndDate, " & _
                     "ACCOUNTLEVEL1.AccountName, " & _
                     "ACCOUNTLEVEL1.GLCode, " & _
                     "ACCOUNTINGENTRY_INCOME.EntryDate, " & _
                     "ACCOUNTINGENTRY_INCOME.CheckNum, " & _
                     "ACCOUNTINGENTRY_INCOME.Description, " & _
                     "ACCOUNTINGENTRY_INCOME.EntryMemo, " & _
                     "ACCOUNTINGENTRY_INCOME.Amount, " & _
                     "ACCOUNTINGENTRY_INCOME.GST, " & _
                     "ACCOUNTINGENTRY_INCOME.ProvStateTax, " & _
                     "ACCOUNTLEVEL2.AccountName, " & _
                     "ACCOUNTLEVEL2.GLCode, " & _
                     "CUSTOMER.LastName, " & _
                     "CUSTOMER.FirstName ")

        ' The inner joins drop entries with no matching period or top-level account. The left
        ' joins keep entries with no client or sub-account.
        strSQL.Append("FROM (ACCOUNTLEVEL1 INNER JOIN " & _
                    "(ACCOUNTINGPERIOD INNER JOIN " & _
                        "(ACCOUNTINGENTRY_INCOME LEFT JOIN CUSTOMER ON ACCOUNTINGENTRY_INCOME.ClientID = CUSTOMER.ID) ON ACCOUNTINGPERIOD.ID = ACCOUNTINGENTRY_INCOME.AccountingPeriodID) ON ACCOUNTLEVEL1.ID = ACCOUNTINGENTRY_INCOME.AccountID) LEFT JOIN ACCOUNTLEVEL2 ON ACCOUNTINGENTRY_INCOME.SubAccountID = ACCOUNTLEVEL2.ID ")

        'filter
        If mstrSelectedClientID <> "" Then
            ' The client ID is compared as a quoted text literal. Any double quote inside it is
            ' doubled so it stays inside the literal.
            strSQL.Append("WHERE CUSTOMER.ID=""" & Replace(mstrSelectedClientID, """", """""") & """")
            ' The date range is appended with AND to the client condition, so in this branch a row
            ' must satisfy both conditions. Because the test is on CUSTOMER.ID, entries with no
            ' client, kept by the left join, are excluded whenever a client is chosen.
            If mblnApplyDateFilter Then
                ' Both bounds are inclusive. The date text follows the current culture's short
                ' date format and is parsed again by CDATE.
                strSQL.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
                strSQL.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
            End If

        ElseIf mblnApplyDateFilter Then
            ' With no client clause present, this branch has to open the WHERE itself. The second
            ' condition then joins it with AND.
            strSQL.Append(" WHERE ACCOUNTINGENTRY_INCOME.EntryDate >= CDATE(""" & mdtmSelectedFromDate.ToShortDateString & """) ")
            strSQL.Append(" AND ACCOUNTINGENTRY_INCOME.EntryDate <= CDATE(""" & mdtmSelectedToDate.ToShortDateString & """) ")
        End If
        ' Group headers break whenever PeriodName or ACCOUNTLEVEL1.AccountName differs from the
        ' previous row, so this row order decides how entries fall into period and account groups.
        strSQL.Append(" ORDER BY ACCOUNTINGPERIOD.StartDate, ACCOUNTINGPERIOD.PeriodName, ACCOUNTINGPERIOD.ID, " & _
                      "ACCOUNTLEVEL1.AccountName, ACCOUNTLEVEL1.GLCode, ACCOUNTLEVEL1.ID, ACCOUNTINGENTRY_INCOME.EntryDate")

        ' This replaces the design-time data source, on the connection string passed to the
        ' report, or frmMain.objCulture's when none was.
        Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource(If(mstrDataConnString = "", frmMain.objCulture.DatabaseConnString, mstrDataConnString), strSQL.ToString, 30)
    End Sub

    ''' <summary>
    ''' This rebuilds the query with the current filter values. It must run after the filter
    ''' properties change for them to take effect.
    ''' </summary>
    Private Sub IDynamicReport_RefreshDataReader() Implements IDynamicReport.RefreshDataReader
        'Datareader is needed only for product reports that update title based on data recordset
        'This report doesn't need it
        ConnectRunTimeDataSource() 'reloading reader with latest data
    End Sub

    ''' <summary>
    ''' This closes mobjDA only if it was assigned, then clears it.
    ''' </summary>
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportEnd
        ' ReportEnd fires when report processing finishes. The Nothing check lets the handler run
        ' even when no DataAccess object was ever created.
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If
        ' Clearing the reference means a later run of the report, for example after
        ' RefreshDataReader, does not close the same object a second time.
        mobjDA = Nothing
    End Sub
End Class
