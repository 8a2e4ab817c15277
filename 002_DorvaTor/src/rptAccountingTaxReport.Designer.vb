<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptAccountingTaxReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Active Reports Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the Active Reports Designer
    'It can be modified using the Active Reports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountingTaxReport))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtProvStateTaxCollected = New DataDynamics.ActiveReports.TextBox
        Me.txtProvStateTaxIncurred = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTCollected = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTIncurred = New DataDynamics.ActiveReports.TextBox
        Me.txtPeriodName = New DataDynamics.ActiveReports.TextBox
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        Me.groupAcctPeriodHeader = New DataDynamics.ActiveReports.GroupHeader
        Me.groupAcctPeriodFooter = New DataDynamics.ActiveReports.GroupFooter
        Me.lblAcctPeriodFooter = New DataDynamics.ActiveReports.Label
        Me.txtTaxCollectedPeriodTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTaxIncurredPeriodTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTCollectedPeriodTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTIncurredPeriodTotal = New DataDynamics.ActiveReports.TextBox
        Me.ReportHeader1 = New DataDynamics.ActiveReports.ReportHeader
        Me.ReportFooter1 = New DataDynamics.ActiveReports.ReportFooter
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.txtTaxCollectedGrandTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtTaxIncurredGrandTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTCollectedGrandTotal = New DataDynamics.ActiveReports.TextBox
        Me.txtGSTIncurredGrandTotal = New DataDynamics.ActiveReports.TextBox
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvStateTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProvStateTaxIncurred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTCollected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTIncurred, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPeriodName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctPeriodFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxCollectedPeriodTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxIncurredPeriodTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTCollectedPeriodTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTIncurredPeriodTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxCollectedGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxIncurredGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTCollectedGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTIncurredGrandTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Line1, Me.lblTitle, Me.dtmRunTime, Me.Label11, Me.ReportInfo1, Me.Label2, Me.Label3, Me.Label4})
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
        Me.Label1.Size = New System.Drawing.SizeF(1.947917!, 0.2083333!)
        Me.Label1.Text = "Provincial/State/Sales Tax Collected"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.lblTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.lblTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Location = CType(resources.GetObject("lblTitle.Location"), System.Drawing.PointF)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(6.21875!, 0.2604166!)
        Me.lblTitle.Text = "TAX COLLECTED VS. TAX INCURRED (EXCLUDING REMUNERATION) BY ACCOUNTING PERIOD"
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
        Me.dtmRunTime.Size = New System.Drawing.SizeF(1.489583!, 0.2083333!)
        Me.dtmRunTime.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label11.Text = "Month"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ReportInfo1
        '
        Me.ReportInfo1.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.ReportInfo1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.ReportInfo1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Location = CType(resources.GetObject("ReportInfo1.Location"), System.Drawing.PointF)
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Size = New System.Drawing.SizeF(1.760416!, 0.2083333!)
        Me.ReportInfo1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label2.Size = New System.Drawing.SizeF(1.947917!, 0.2083333!)
        Me.Label2.Text = "Provincial/State/Sales Tax Incurred"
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
        Me.Label3.Size = New System.Drawing.SizeF(1.447917!, 0.2083333!)
        Me.Label3.Text = "Federal/GST Tax Collected"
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
        Me.Label4.Size = New System.Drawing.SizeF(1.583333!, 0.2083333!)
        Me.Label4.Text = "Federal/GST Tax Incurred"
        Me.Label4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtProvStateTaxCollected, Me.txtProvStateTaxIncurred, Me.txtGSTCollected, Me.txtGSTIncurred})
        Me.Detail1.Height = 0.3958333!
        Me.Detail1.Name = "Detail1"
        Me.Detail1.Visible = False
        '
        'txtProvStateTaxCollected
        '
        Me.txtProvStateTaxCollected.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtProvStateTaxCollected.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxCollected.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxCollected.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxCollected.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxCollected.DistinctField = Nothing
        Me.txtProvStateTaxCollected.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvStateTaxCollected.Location = CType(resources.GetObject("txtProvStateTaxCollected.Location"), System.Drawing.PointF)
        Me.txtProvStateTaxCollected.Name = "txtProvStateTaxCollected"
        Me.txtProvStateTaxCollected.OutputFormat = Nothing
        Me.txtProvStateTaxCollected.Size = New System.Drawing.SizeF(1.9375!, 0.2083333!)
        Me.txtProvStateTaxCollected.Text = Nothing
        Me.txtProvStateTaxCollected.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtProvStateTaxIncurred
        '
        Me.txtProvStateTaxIncurred.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtProvStateTaxIncurred.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxIncurred.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxIncurred.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxIncurred.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtProvStateTaxIncurred.DistinctField = Nothing
        Me.txtProvStateTaxIncurred.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProvStateTaxIncurred.Location = CType(resources.GetObject("txtProvStateTaxIncurred.Location"), System.Drawing.PointF)
        Me.txtProvStateTaxIncurred.Name = "txtProvStateTaxIncurred"
        Me.txtProvStateTaxIncurred.OutputFormat = Nothing
        Me.txtProvStateTaxIncurred.Size = New System.Drawing.SizeF(1.9375!, 0.2083333!)
        Me.txtProvStateTaxIncurred.Text = Nothing
        Me.txtProvStateTaxIncurred.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTCollected
        '
        Me.txtGSTCollected.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTCollected.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollected.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollected.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollected.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollected.DistinctField = Nothing
        Me.txtGSTCollected.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTCollected.Location = CType(resources.GetObject("txtGSTCollected.Location"), System.Drawing.PointF)
        Me.txtGSTCollected.Name = "txtGSTCollected"
        Me.txtGSTCollected.OutputFormat = Nothing
        Me.txtGSTCollected.Size = New System.Drawing.SizeF(1.479167!, 0.2083333!)
        Me.txtGSTCollected.Text = Nothing
        Me.txtGSTCollected.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTIncurred
        '
        Me.txtGSTIncurred.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTIncurred.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurred.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurred.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurred.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurred.DistinctField = Nothing
        Me.txtGSTIncurred.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTIncurred.Location = CType(resources.GetObject("txtGSTIncurred.Location"), System.Drawing.PointF)
        Me.txtGSTIncurred.Name = "txtGSTIncurred"
        Me.txtGSTIncurred.OutputFormat = Nothing
        Me.txtGSTIncurred.Size = New System.Drawing.SizeF(1.53125!, 0.2083333!)
        Me.txtGSTIncurred.Text = Nothing
        Me.txtGSTIncurred.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtPeriodName
        '
        Me.txtPeriodName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPeriodName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPeriodName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPeriodName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtPeriodName.DistinctField = Nothing
        Me.txtPeriodName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeriodName.Location = CType(resources.GetObject("txtPeriodName.Location"), System.Drawing.PointF)
        Me.txtPeriodName.Name = "txtPeriodName"
        Me.txtPeriodName.OutputFormat = Nothing
        Me.txtPeriodName.Size = New System.Drawing.SizeF(7.770833!, 0.2083333!)
        Me.txtPeriodName.Text = Nothing
        Me.txtPeriodName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label7
        '
        Me.Label7.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(1.052083!, 0.2083333!)
        Me.Label7.Text = "Accounting Period:"
        Me.Label7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        'groupAcctPeriodHeader
        '
        Me.groupAcctPeriodHeader.BackColor = System.Drawing.Color.WhiteSmoke
        Me.groupAcctPeriodHeader.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label7, Me.txtPeriodName})
        Me.groupAcctPeriodHeader.Height = 0.2604167!
        Me.groupAcctPeriodHeader.Name = "groupAcctPeriodHeader"
        '
        'groupAcctPeriodFooter
        '
        Me.groupAcctPeriodFooter.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.lblAcctPeriodFooter, Me.txtTaxCollectedPeriodTotal, Me.txtTaxIncurredPeriodTotal, Me.txtGSTCollectedPeriodTotal, Me.txtGSTIncurredPeriodTotal})
        Me.groupAcctPeriodFooter.Height = 0.4791667!
        Me.groupAcctPeriodFooter.Name = "groupAcctPeriodFooter"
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
        Me.lblAcctPeriodFooter.Size = New System.Drawing.SizeF(0.333333!, 0.2083333!)
        Me.lblAcctPeriodFooter.Text = "Total:"
        Me.lblAcctPeriodFooter.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtTaxCollectedPeriodTotal
        '
        Me.txtTaxCollectedPeriodTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTaxCollectedPeriodTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedPeriodTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedPeriodTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedPeriodTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedPeriodTotal.DistinctField = Nothing
        Me.txtTaxCollectedPeriodTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCollectedPeriodTotal.Location = CType(resources.GetObject("txtTaxCollectedPeriodTotal.Location"), System.Drawing.PointF)
        Me.txtTaxCollectedPeriodTotal.Name = "txtTaxCollectedPeriodTotal"
        Me.txtTaxCollectedPeriodTotal.OutputFormat = "$#,##0.00"
        Me.txtTaxCollectedPeriodTotal.Size = New System.Drawing.SizeF(1.947917!, 0.2083333!)
        Me.txtTaxCollectedPeriodTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtTaxCollectedPeriodTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtTaxCollectedPeriodTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtTaxCollectedPeriodTotal.Text = Nothing
        Me.txtTaxCollectedPeriodTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtTaxIncurredPeriodTotal
        '
        Me.txtTaxIncurredPeriodTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTaxIncurredPeriodTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredPeriodTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredPeriodTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredPeriodTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredPeriodTotal.DistinctField = Nothing
        Me.txtTaxIncurredPeriodTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxIncurredPeriodTotal.Location = CType(resources.GetObject("txtTaxIncurredPeriodTotal.Location"), System.Drawing.PointF)
        Me.txtTaxIncurredPeriodTotal.Name = "txtTaxIncurredPeriodTotal"
        Me.txtTaxIncurredPeriodTotal.OutputFormat = "$#,##0.00"
        Me.txtTaxIncurredPeriodTotal.Size = New System.Drawing.SizeF(1.947917!, 0.2083333!)
        Me.txtTaxIncurredPeriodTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtTaxIncurredPeriodTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtTaxIncurredPeriodTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtTaxIncurredPeriodTotal.Text = Nothing
        Me.txtTaxIncurredPeriodTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTCollectedPeriodTotal
        '
        Me.txtGSTCollectedPeriodTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTCollectedPeriodTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedPeriodTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedPeriodTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedPeriodTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedPeriodTotal.DistinctField = Nothing
        Me.txtGSTCollectedPeriodTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTCollectedPeriodTotal.Location = CType(resources.GetObject("txtGSTCollectedPeriodTotal.Location"), System.Drawing.PointF)
        Me.txtGSTCollectedPeriodTotal.Name = "txtGSTCollectedPeriodTotal"
        Me.txtGSTCollectedPeriodTotal.OutputFormat = "$#,##0.00"
        Me.txtGSTCollectedPeriodTotal.Size = New System.Drawing.SizeF(1.5!, 0.2083333!)
        Me.txtGSTCollectedPeriodTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtGSTCollectedPeriodTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtGSTCollectedPeriodTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtGSTCollectedPeriodTotal.Text = Nothing
        Me.txtGSTCollectedPeriodTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTIncurredPeriodTotal
        '
        Me.txtGSTIncurredPeriodTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTIncurredPeriodTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredPeriodTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredPeriodTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredPeriodTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredPeriodTotal.DistinctField = Nothing
        Me.txtGSTIncurredPeriodTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTIncurredPeriodTotal.Location = CType(resources.GetObject("txtGSTIncurredPeriodTotal.Location"), System.Drawing.PointF)
        Me.txtGSTIncurredPeriodTotal.Name = "txtGSTIncurredPeriodTotal"
        Me.txtGSTIncurredPeriodTotal.OutputFormat = "$#,##0.00"
        Me.txtGSTIncurredPeriodTotal.Size = New System.Drawing.SizeF(1.5!, 0.2083333!)
        Me.txtGSTIncurredPeriodTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtGSTIncurredPeriodTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.Group
        Me.txtGSTIncurredPeriodTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.SubTotal
        Me.txtGSTIncurredPeriodTotal.Text = Nothing
        Me.txtGSTIncurredPeriodTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.03125!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label9, Me.txtTaxCollectedGrandTotal, Me.txtTaxIncurredGrandTotal, Me.txtGSTCollectedGrandTotal, Me.txtGSTIncurredGrandTotal})
        Me.ReportFooter1.Height = 0.5520833!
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
        Me.Label9.Size = New System.Drawing.SizeF(0.8645833!, 0.3645833!)
        Me.Label9.Text = "All Accounting Periods:"
        Me.Label9.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtTaxCollectedGrandTotal
        '
        Me.txtTaxCollectedGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTaxCollectedGrandTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedGrandTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedGrandTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedGrandTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxCollectedGrandTotal.DistinctField = Nothing
        Me.txtTaxCollectedGrandTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxCollectedGrandTotal.Location = CType(resources.GetObject("txtTaxCollectedGrandTotal.Location"), System.Drawing.PointF)
        Me.txtTaxCollectedGrandTotal.Name = "txtTaxCollectedGrandTotal"
        Me.txtTaxCollectedGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtTaxCollectedGrandTotal.Size = New System.Drawing.SizeF(1.96875!, 0.2083333!)
        Me.txtTaxCollectedGrandTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtTaxCollectedGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtTaxCollectedGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTaxCollectedGrandTotal.Text = Nothing
        Me.txtTaxCollectedGrandTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtTaxIncurredGrandTotal
        '
        Me.txtTaxIncurredGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtTaxIncurredGrandTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredGrandTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredGrandTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredGrandTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtTaxIncurredGrandTotal.DistinctField = Nothing
        Me.txtTaxIncurredGrandTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxIncurredGrandTotal.Location = CType(resources.GetObject("txtTaxIncurredGrandTotal.Location"), System.Drawing.PointF)
        Me.txtTaxIncurredGrandTotal.Name = "txtTaxIncurredGrandTotal"
        Me.txtTaxIncurredGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtTaxIncurredGrandTotal.Size = New System.Drawing.SizeF(1.96875!, 0.2083333!)
        Me.txtTaxIncurredGrandTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtTaxIncurredGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtTaxIncurredGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtTaxIncurredGrandTotal.Text = Nothing
        Me.txtTaxIncurredGrandTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTCollectedGrandTotal
        '
        Me.txtGSTCollectedGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTCollectedGrandTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedGrandTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedGrandTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedGrandTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTCollectedGrandTotal.DistinctField = Nothing
        Me.txtGSTCollectedGrandTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTCollectedGrandTotal.Location = CType(resources.GetObject("txtGSTCollectedGrandTotal.Location"), System.Drawing.PointF)
        Me.txtGSTCollectedGrandTotal.Name = "txtGSTCollectedGrandTotal"
        Me.txtGSTCollectedGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtGSTCollectedGrandTotal.Size = New System.Drawing.SizeF(1.5!, 0.2083333!)
        Me.txtGSTCollectedGrandTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtGSTCollectedGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGSTCollectedGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtGSTCollectedGrandTotal.Text = Nothing
        Me.txtGSTCollectedGrandTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtGSTIncurredGrandTotal
        '
        Me.txtGSTIncurredGrandTotal.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.txtGSTIncurredGrandTotal.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredGrandTotal.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredGrandTotal.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredGrandTotal.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtGSTIncurredGrandTotal.DistinctField = Nothing
        Me.txtGSTIncurredGrandTotal.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGSTIncurredGrandTotal.Location = CType(resources.GetObject("txtGSTIncurredGrandTotal.Location"), System.Drawing.PointF)
        Me.txtGSTIncurredGrandTotal.Name = "txtGSTIncurredGrandTotal"
        Me.txtGSTIncurredGrandTotal.OutputFormat = "$#,##0.00"
        Me.txtGSTIncurredGrandTotal.Size = New System.Drawing.SizeF(1.5!, 0.2083333!)
        Me.txtGSTIncurredGrandTotal.SummaryGroup = "groupAcctPeriodHeader"
        Me.txtGSTIncurredGrandTotal.SummaryRunning = DataDynamics.ActiveReports.SummaryRunning.All
        Me.txtGSTIncurredGrandTotal.SummaryType = DataDynamics.ActiveReports.SummaryType.GrandTotal
        Me.txtGSTIncurredGrandTotal.Text = Nothing
        Me.txtGSTIncurredGrandTotal.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'PageSettings
        '
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = DataDynamics.ActiveReports.Document.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        '
        'PrintWidth
        '
        Me.PrintWidth = 10.0!
        '
        'Sections
        '
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.groupAcctPeriodHeader)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.groupAcctPeriodFooter)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvStateTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProvStateTaxIncurred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTCollected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTIncurred, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPeriodName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctPeriodFooter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxCollectedPeriodTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxIncurredPeriodTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTCollectedPeriodTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTIncurredPeriodTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxCollectedGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxIncurredGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTCollectedGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTIncurredGrandTotal, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtProvStateTaxCollected As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents groupAcctPeriodHeader As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents groupAcctPeriodFooter As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPeriodName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents lblAcctPeriodFooter As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTaxCollectedPeriodTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents ReportHeader1 As DataDynamics.ActiveReports.ReportHeader
    Friend WithEvents ReportFooter1 As DataDynamics.ActiveReports.ReportFooter
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtTaxCollectedGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtProvStateTaxIncurred As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTCollected As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTIncurred As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxIncurredPeriodTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTCollectedPeriodTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTIncurredPeriodTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtTaxIncurredGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTCollectedGrandTotal As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtGSTIncurredGrandTotal As DataDynamics.ActiveReports.TextBox
End Class
