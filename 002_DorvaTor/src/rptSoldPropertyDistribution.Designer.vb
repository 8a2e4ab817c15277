<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Public Class rptSoldPropertyDistribution
    Inherits DataDynamics.ActiveReports.ActiveReport3

    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptSoldPropertyDistribution))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Label5 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Label9 = New DataDynamics.ActiveReports.Label
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label12 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtClientName = New DataDynamics.ActiveReports.TextBox
        Me.txtMLSNum = New DataDynamics.ActiveReports.TextBox
        Me.txtSoldPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtRegion = New DataDynamics.ActiveReports.TextBox
        Me.txtNeighbourhood = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBath = New DataDynamics.ActiveReports.TextBox
        Me.txtType = New DataDynamics.ActiveReports.TextBox
        Me.txtSoldDate = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBed = New DataDynamics.ActiveReports.TextBox
        Me.txtSqFeet = New DataDynamics.ActiveReports.TextBox
        Me.IsActive = New DataDynamics.ActiveReports.Shape
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
        Me.ChartControl1 = New DataDynamics.ActiveReports.ChartControl
        Me.GroupFooter1 = New DataDynamics.ActiveReports.GroupFooter
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMLSNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoldPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNeighbourhood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumBath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoldDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumBed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSqFeet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Label3, Me.Label4, Me.Label5, Me.Label6, Me.Line1, Me.lblTitle, Me.dtmRunTime, Me.Label10, Me.Label11, Me.Label7, Me.Label9, Me.Label2, Me.Label12, Me.ReportInfo1})
        Me.PageHeader1.Height = 0.9214743!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.LightGray
        Me.Shape1.LineColor = System.Drawing.Color.LightGray
        Me.Shape1.Location = CType(resources.GetObject("Shape1.Location"), System.Drawing.PointF)
        Me.Shape1.Name = "Shape1"
        Me.Shape1.Size = New System.Drawing.SizeF(9.677083!, 0.3229167!)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.HyperLink = Nothing
        Me.Label1.Location = CType(resources.GetObject("Label1.Location"), System.Drawing.PointF)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.SizeF(1.479167!, 0.2083333!)
        Me.Label1.Text = "Client"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.677083!, 0.2083333!)
        Me.Label3.Text = "MLS #"
        Me.Label3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.7339745!, 0.2083333!)
        Me.Label4.Text = "Closing Price"
        Me.Label4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.HyperLink = Nothing
        Me.Label5.Location = CType(resources.GetObject("Label5.Location"), System.Drawing.PointF)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.SizeF(0.6794872!, 0.2083333!)
        Me.Label5.Text = "Region"
        Me.Label5.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(0.8846154!, 0.2083333!)
        Me.Label6.Text = "Neighbourhood"
        Me.Label6.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.2604168!
        Me.Line1.X2 = 10.01041!
        Me.Line1.Y1 = 0.8645834!
        Me.Line1.Y2 = 0.8645834!
        '
        'lblTitle
        '
        Me.lblTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Center
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Location = CType(resources.GetObject("lblTitle.Location"), System.Drawing.PointF)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.SizeF(3.052083!, 0.2604166!)
        Me.lblTitle.Text = "SOLD PROPERTY AREA DISTRIBUTION"
        Me.lblTitle.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'dtmRunTime
        '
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
        Me.Label10.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.HyperLink = Nothing
        Me.Label10.Location = CType(resources.GetObject("Label10.Location"), System.Drawing.PointF)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.SizeF(0.6319445!, 0.2083333!)
        Me.Label10.Text = "Address"
        Me.Label10.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.HyperLink = Nothing
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.PointF)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(0.6025642!, 0.2083333!)
        Me.Label11.Text = "Sold Date"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.6458333!, 0.2083333!)
        Me.Label7.Text = "Sq Feet"
        Me.Label7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.HyperLink = Nothing
        Me.Label9.Location = CType(resources.GetObject("Label9.Location"), System.Drawing.PointF)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.SizeF(0.3830128!, 0.2083333!)
        Me.Label9.Text = "# Bed"
        Me.Label9.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(0.599359!, 0.2083333!)
        Me.Label2.Text = "# Full Bath"
        Me.Label2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.HyperLink = Nothing
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.PointF)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(0.599359!, 0.2083333!)
        Me.Label12.Text = "Type"
        Me.Label12.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtClientName, Me.txtMLSNum, Me.txtSoldPrice, Me.txtRegion, Me.txtNeighbourhood, Me.txtNumBath, Me.txtType, Me.txtSoldDate, Me.txtAddress, Me.txtNumBed, Me.txtSqFeet, Me.IsActive})
        Me.Detail1.Height = 4.614583!
        Me.Detail1.Name = "Detail1"
        '
        'txtClientName
        '
        Me.txtClientName.DataField = "ClientName"
        Me.txtClientName.DistinctField = Nothing
        Me.txtClientName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientName.Location = CType(resources.GetObject("txtClientName.Location"), System.Drawing.PointF)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.OutputFormat = Nothing
        Me.txtClientName.Size = New System.Drawing.SizeF(1.500801!, 0.2083333!)
        Me.txtClientName.Text = Nothing
        Me.txtClientName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtMLSNum
        '
        Me.txtMLSNum.DataField = "MLS #"
        Me.txtMLSNum.DistinctField = Nothing
        Me.txtMLSNum.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMLSNum.Location = CType(resources.GetObject("txtMLSNum.Location"), System.Drawing.PointF)
        Me.txtMLSNum.Name = "txtMLSNum"
        Me.txtMLSNum.OutputFormat = Nothing
        Me.txtMLSNum.Size = New System.Drawing.SizeF(0.7!, 0.2083333!)
        Me.txtMLSNum.Text = Nothing
        Me.txtMLSNum.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtSoldPrice
        '
        Me.txtSoldPrice.DataField = "Closing Price"
        Me.txtSoldPrice.DistinctField = Nothing
        Me.txtSoldPrice.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoldPrice.Location = CType(resources.GetObject("txtSoldPrice.Location"), System.Drawing.PointF)
        Me.txtSoldPrice.Name = "txtSoldPrice"
        Me.txtSoldPrice.OutputFormat = Nothing
        Me.txtSoldPrice.Size = New System.Drawing.SizeF(0.7003205!, 0.2083333!)
        Me.txtSoldPrice.Text = Nothing
        Me.txtSoldPrice.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtRegion
        '
        Me.txtRegion.DataField = "Region"
        Me.txtRegion.DistinctField = Nothing
        Me.txtRegion.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegion.Location = CType(resources.GetObject("txtRegion.Location"), System.Drawing.PointF)
        Me.txtRegion.Name = "txtRegion"
        Me.txtRegion.OutputFormat = Nothing
        Me.txtRegion.Size = New System.Drawing.SizeF(0.8413465!, 0.2083333!)
        Me.txtRegion.Text = Nothing
        Me.txtRegion.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtNeighbourhood
        '
        Me.txtNeighbourhood.DataField = "Neighbourhood"
        Me.txtNeighbourhood.DistinctField = Nothing
        Me.txtNeighbourhood.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNeighbourhood.Location = CType(resources.GetObject("txtNeighbourhood.Location"), System.Drawing.PointF)
        Me.txtNeighbourhood.Name = "txtNeighbourhood"
        Me.txtNeighbourhood.OutputFormat = Nothing
        Me.txtNeighbourhood.Size = New System.Drawing.SizeF(1.052885!, 0.2083333!)
        Me.txtNeighbourhood.Text = Nothing
        Me.txtNeighbourhood.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtNumBath
        '
        Me.txtNumBath.DataField = "# Full Bath"
        Me.txtNumBath.DistinctField = Nothing
        Me.txtNumBath.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumBath.Location = CType(resources.GetObject("txtNumBath.Location"), System.Drawing.PointF)
        Me.txtNumBath.Name = "txtNumBath"
        Me.txtNumBath.OutputFormat = Nothing
        Me.txtNumBath.Size = New System.Drawing.SizeF(0.3356034!, 0.2083333!)
        Me.txtNumBath.Text = Nothing
        Me.txtNumBath.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtType
        '
        Me.txtType.DataField = "Type"
        Me.txtType.DistinctField = Nothing
        Me.txtType.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.Location = CType(resources.GetObject("txtType.Location"), System.Drawing.PointF)
        Me.txtType.Name = "txtType"
        Me.txtType.OutputFormat = Nothing
        Me.txtType.Size = New System.Drawing.SizeF(0.6270037!, 0.2083333!)
        Me.txtType.Text = Nothing
        Me.txtType.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtSoldDate
        '
        Me.txtSoldDate.DataField = "Sold On"
        Me.txtSoldDate.DistinctField = Nothing
        Me.txtSoldDate.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSoldDate.Location = CType(resources.GetObject("txtSoldDate.Location"), System.Drawing.PointF)
        Me.txtSoldDate.Name = "txtSoldDate"
        Me.txtSoldDate.OutputFormat = "dd-MMM-yyyy"
        Me.txtSoldDate.Size = New System.Drawing.SizeF(0.6354167!, 0.2083333!)
        Me.txtSoldDate.Text = Nothing
        Me.txtSoldDate.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAddress
        '
        Me.txtAddress.DataField = "Address"
        Me.txtAddress.DistinctField = Nothing
        Me.txtAddress.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = CType(resources.GetObject("txtAddress.Location"), System.Drawing.PointF)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.OutputFormat = Nothing
        Me.txtAddress.Size = New System.Drawing.SizeF(1.492388!, 0.2083333!)
        Me.txtAddress.Text = Nothing
        Me.txtAddress.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtNumBed
        '
        Me.txtNumBed.DataField = "# Bed"
        Me.txtNumBed.DistinctField = Nothing
        Me.txtNumBed.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumBed.Location = CType(resources.GetObject("txtNumBed.Location"), System.Drawing.PointF)
        Me.txtNumBed.Name = "txtNumBed"
        Me.txtNumBed.OutputFormat = Nothing
        Me.txtNumBed.Size = New System.Drawing.SizeF(0.3356034!, 0.2083333!)
        Me.txtNumBed.Text = Nothing
        Me.txtNumBed.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtSqFeet
        '
        Me.txtSqFeet.DataField = "Sq Feet"
        Me.txtSqFeet.DistinctField = Nothing
        Me.txtSqFeet.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSqFeet.Location = CType(resources.GetObject("txtSqFeet.Location"), System.Drawing.PointF)
        Me.txtSqFeet.Name = "txtSqFeet"
        Me.txtSqFeet.OutputFormat = Nothing
        Me.txtSqFeet.Size = New System.Drawing.SizeF(0.6400905!, 0.2083333!)
        Me.txtSqFeet.Text = Nothing
        Me.txtSqFeet.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'IsActive
        '
        Me.IsActive.BackColor = System.Drawing.Color.Black
        Me.IsActive.Location = CType(resources.GetObject("IsActive.Location"), System.Drawing.PointF)
        Me.IsActive.Name = "IsActive"
        Me.IsActive.Size = New System.Drawing.SizeF(0.07!, 0.07!)
        Me.IsActive.Style = DataDynamics.ActiveReports.ShapeType.Ellipse
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Label8, Me.Shape2, Me.Label13, Me.Picture1, Me.picCompanyLogo})
        Me.PageFooter1.Height = 0.90625!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.HyperLink = Nothing
        Me.Label8.Location = CType(resources.GetObject("Label8.Location"), System.Drawing.PointF)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.SizeF(3.78125!, 0.2083333!)
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.reportsuite.example"
        Me.Label8.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'ReportInfo1
        '
        Me.ReportInfo1.Alignment = DataDynamics.ActiveReports.TextAlignment.Right
        Me.ReportInfo1.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Location = CType(resources.GetObject("ReportInfo1.Location"), System.Drawing.PointF)
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Size = New System.Drawing.SizeF(1.895833!, 0.2083333!)
        Me.ReportInfo1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Shape2.Location = CType(resources.GetObject("Shape2.Location"), System.Drawing.PointF)
        Me.Shape2.Name = "Shape2"
        Me.Shape2.Size = New System.Drawing.SizeF(0.07!, 0.07!)
        Me.Shape2.Style = DataDynamics.ActiveReports.ShapeType.Ellipse
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.HyperLink = Nothing
        Me.Label13.Location = CType(resources.GetObject("Label13.Location"), System.Drawing.PointF)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.SizeF(0.4375!, 0.2083333!)
        Me.Label13.Text = "= Active"
        Me.Label13.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Picture1
        '
        Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"), System.Drawing.Image)
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture1.LineWeight = 0.0!
        Me.Picture1.Location = CType(resources.GetObject("Picture1.Location"), System.Drawing.PointF)
        Me.Picture1.Name = "Picture1"
        Me.Picture1.Size = New System.Drawing.SizeF(1.630916!, 0.3995833!)
        Me.Picture1.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.ChartControl1})
        Me.GroupHeader1.Height = 1.947917!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'ChartControl1
        '
        Me.ChartControl1.AutoRefresh = True
        Me.ChartControl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChartControl1.Location = CType(resources.GetObject("ChartControl1.Location"), System.Drawing.PointF)
        Me.ChartControl1.Name = "ChartControl1"
        Me.ChartControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ChartControl1.Size = New System.Drawing.SizeF(3.104167!, 1.75!)
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.25!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'picCompanyLogo
        '
        Me.picCompanyLogo.Image = Nothing
        Me.picCompanyLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picCompanyLogo.LineWeight = 0.0!
        Me.picCompanyLogo.Location = CType(resources.GetObject("picCompanyLogo.Location"), System.Drawing.PointF)
        Me.picCompanyLogo.Name = "picCompanyLogo"
        Me.picCompanyLogo.Size = New System.Drawing.SizeF(1.823!, 0.729!)
        Me.picCompanyLogo.SizeMode = DataDynamics.ActiveReports.SizeModes.Stretch
        '
        'rptSoldPropertyDistribution
        '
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
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMLSNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoldPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNeighbourhood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumBath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoldDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumBed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSqFeet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ChartControl1, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtClientName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMLSNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSoldPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRegion As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNeighbourhood As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumBath As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtSoldDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNumBed As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSqFeet As DataDynamics.ActiveReports.TextBox
    Friend WithEvents IsActive As DataDynamics.ActiveReports.Shape
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
    Friend WithEvents ChartControl1 As DataDynamics.ActiveReports.ChartControl
    Friend WithEvents GroupFooter1 As DataDynamics.ActiveReports.GroupFooter
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
End Class
