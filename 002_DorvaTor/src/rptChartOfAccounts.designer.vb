<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptChartOfAccounts
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'The report overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChartOfAccounts))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtAccountName = New DataDynamics.ActiveReports.TextBox
        Me.txtDescription = New DataDynamics.ActiveReports.TextBox
        Me.txtGLCode = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.txtAccountGLCode = New DataDynamics.ActiveReports.TextBox
        Me.txtAccountLvl1Name = New DataDynamics.ActiveReports.TextBox
        Me.txtAccountLvl1Descr = New DataDynamics.ActiveReports.TextBox
        Me.TextBox1 = New DataDynamics.ActiveReports.TextBox
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGLCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountGLCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountLvl1Name, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountLvl1Descr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Line1, Me.lblTitle, Me.dtmRunTime, Me.ReportInfo1, Me.Label1, Me.Label11, Me.Label2, Me.Label3})
        Me.PageHeader1.Height = 0.9166667!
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
        Me.Line1.Y1 = 0.8645834!
        Me.Line1.Y2 = 0.8645834!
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
        Me.lblTitle.Size = New System.Drawing.SizeF(2.395833!, 0.2604166!)
        Me.lblTitle.Text = "ACCOUNTS / GL CODES"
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
        Me.Label1.Size = New System.Drawing.SizeF(0.6875!, 0.1979167!)
        Me.Label1.Text = "GL Code"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label11.Size = New System.Drawing.SizeF(0.9375!, 0.1979167!)
        Me.Label11.Text = "Account Name"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label2.Size = New System.Drawing.SizeF(0.6875!, 0.2083333!)
        Me.Label2.Text = "Description"
        Me.Label2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label3
        '
        Me.Label3.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.6875!, 0.2083333!)
        Me.Label3.Text = "Type"
        Me.Label3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAccountName, Me.txtDescription, Me.txtGLCode})
        Me.Detail1.Height = 0.2291667!
        Me.Detail1.Name = "Detail1"
        '
        'txtAccountName
        '
        Me.txtAccountName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountName.DataField = "ACCOUNTLEVEL2.AccountName"
        Me.txtAccountName.DistinctField = Nothing
        Me.txtAccountName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountName.Location = CType(resources.GetObject("txtAccountName.Location"), System.Drawing.PointF)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.OutputFormat = Nothing
        Me.txtAccountName.Size = New System.Drawing.SizeF(1.520833!, 0.15625!)
        Me.txtAccountName.Text = Nothing
        Me.txtAccountName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtDescription
        '
        Me.txtDescription.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDescription.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtDescription.DataField = "ACCOUNTLEVEL2.Description"
        Me.txtDescription.DistinctField = Nothing
        Me.txtDescription.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = CType(resources.GetObject("txtDescription.Location"), System.Drawing.PointF)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.OutputFormat = Nothing
        Me.txtDescription.Size = New System.Drawing.SizeF(5.520833!, 0.15625!)
        Me.txtDescription.Text = Nothing
        Me.txtDescription.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGLCode
        '
        Me.txtGLCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGLCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGLCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGLCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGLCode.DataField = "ACCOUNTLEVEL2.GLCode"
        Me.txtGLCode.DistinctField = Nothing
        Me.txtGLCode.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGLCode.Location = CType(resources.GetObject("txtGLCode.Location"), System.Drawing.PointF)
        Me.txtGLCode.Name = "txtGLCode"
        Me.txtGLCode.OutputFormat = Nothing
        Me.txtGLCode.Size = New System.Drawing.SizeF(1.020833!, 0.15625!)
        Me.txtGLCode.Text = Nothing
        Me.txtGLCode.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.vendor.example"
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtAccountGLCode, Me.txtAccountLvl1Name, Me.txtAccountLvl1Descr, Me.TextBox1})
        Me.GroupHeader1.DataField = "ACCOUNTLEVEL1.AccountName"
        Me.GroupHeader1.Height = 0.2604167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtAccountGLCode
        '
        Me.txtAccountGLCode.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountGLCode.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountGLCode.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountGLCode.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountGLCode.DataField = "ACCOUNTLEVEL1.GLCode"
        Me.txtAccountGLCode.DistinctField = Nothing
        Me.txtAccountGLCode.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountGLCode.Location = CType(resources.GetObject("txtAccountGLCode.Location"), System.Drawing.PointF)
        Me.txtAccountGLCode.Name = "txtAccountGLCode"
        Me.txtAccountGLCode.OutputFormat = Nothing
        Me.txtAccountGLCode.Size = New System.Drawing.SizeF(0.7083333!, 0.1770833!)
        Me.txtAccountGLCode.Text = Nothing
        Me.txtAccountGLCode.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAccountLvl1Name
        '
        Me.txtAccountLvl1Name.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Name.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Name.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Name.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Name.DataField = "ACCOUNTLEVEL1.AccountName"
        Me.txtAccountLvl1Name.DistinctField = Nothing
        Me.txtAccountLvl1Name.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountLvl1Name.Location = CType(resources.GetObject("txtAccountLvl1Name.Location"), System.Drawing.PointF)
        Me.txtAccountLvl1Name.Name = "txtAccountLvl1Name"
        Me.txtAccountLvl1Name.OutputFormat = Nothing
        Me.txtAccountLvl1Name.Size = New System.Drawing.SizeF(1.916667!, 0.1770833!)
        Me.txtAccountLvl1Name.Text = Nothing
        Me.txtAccountLvl1Name.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAccountLvl1Descr
        '
        Me.txtAccountLvl1Descr.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Descr.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Descr.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Descr.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAccountLvl1Descr.DataField = "ACCOUNTLEVEL1.Description"
        Me.txtAccountLvl1Descr.DistinctField = Nothing
        Me.txtAccountLvl1Descr.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAccountLvl1Descr.Location = CType(resources.GetObject("txtAccountLvl1Descr.Location"), System.Drawing.PointF)
        Me.txtAccountLvl1Descr.Name = "txtAccountLvl1Descr"
        Me.txtAccountLvl1Descr.OutputFormat = Nothing
        Me.txtAccountLvl1Descr.Size = New System.Drawing.SizeF(5.822917!, 0.1770833!)
        Me.txtAccountLvl1Descr.Text = Nothing
        Me.txtAccountLvl1Descr.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'TextBox1
        '
        Me.TextBox1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.TextBox1.DataField = "Type"
        Me.TextBox1.DistinctField = Nothing
        Me.TextBox1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = CType(resources.GetObject("TextBox1.Location"), System.Drawing.PointF)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = Nothing
        Me.TextBox1.Size = New System.Drawing.SizeF(1.083333!, 0.1770833!)
        Me.TextBox1.Text = Nothing
        Me.TextBox1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptChartOfAccounts
        '
        Me.DataSource = New DataDynamics.ActiveReports.DataSources.OleDBDataSource("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Development\Real Estate\Real Es" & _
                "tate\database.mdb;Persist Security Info=False", resources.GetString("$this.DataSource"), 30)
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGLCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountGLCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountLvl1Name, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountLvl1Descr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtAccountName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtDescription As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtGLCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents txtAccountGLCode As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAccountLvl1Name As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAccountLvl1Descr As DataDynamics.ActiveReports.TextBox
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents TextBox1 As DataDynamics.ActiveReports.TextBox
End Class
