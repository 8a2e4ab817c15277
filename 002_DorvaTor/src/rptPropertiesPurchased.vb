Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

''' <summary>
''' Landscape report of purchased buyer records, one detail row per record. The constructor stores
''' the connection string, DataInitialize opens a reader, FetchData fills the detail controls row by
''' row, and ReportEnd closes the data access object.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptPropertiesPurchased
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' InitializeComponent has to run before the logo step, because picCompanyLogo is only created
    ''' there. Assigning the image before that call would fail on a Nothing control.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' DataInitialize reads this later, when the report runs, so the caller must pass a working
        ' connection string here.
        mstrDataConnString = argDataConnString
        ' The logo is optional.
        If System.IO.File.Exists(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo") Then
            ' The file is read fully into memory, so the logo file itself is not held open. The
            ' MemoryStream is left undisposed, which Image.FromStream needs for as long as the
            ' image is in use.
            Me.picCompanyLogo.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))
        End If
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The designer container is released only on an explicit dispose. The base report is
        ' disposed on both paths.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The engine prints the header, the detail section and the footer in the order they are added
    ''' to Sections. The detail section repeats once for each fetched row.
    ''' </summary>
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPropertiesPurchased))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Shape1 = New DataDynamics.ActiveReports.Shape
        Me.Label1 = New DataDynamics.ActiveReports.Label
        Me.Label4 = New DataDynamics.ActiveReports.Label
        Me.Line1 = New DataDynamics.ActiveReports.Line
        Me.lblTitle = New DataDynamics.ActiveReports.Label
        Me.dtmRunTime = New DataDynamics.ActiveReports.ReportInfo
        Me.Label10 = New DataDynamics.ActiveReports.Label
        Me.Label11 = New DataDynamics.ActiveReports.Label
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Label2 = New DataDynamics.ActiveReports.Label
        Me.Label3 = New DataDynamics.ActiveReports.Label
        Me.Label6 = New DataDynamics.ActiveReports.Label
        Me.Label7 = New DataDynamics.ActiveReports.Label
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtClientName = New DataDynamics.ActiveReports.TextBox
        Me.txtPurchasedPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtPurchaseDate = New DataDynamics.ActiveReports.TextBox
        Me.txtMinPrice = New DataDynamics.ActiveReports.TextBox
        Me.IsActive = New DataDynamics.ActiveReports.Shape
        Me.txtMaxPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtLoanPrequalified = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtCity = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Shape2 = New DataDynamics.ActiveReports.Shape
        Me.Label13 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
        Me.picCompanyLogo = New DataDynamics.ActiveReports.Picture
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchasedPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanPrequalified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.Shape1, Me.Label1, Me.Label4, Me.Line1, Me.lblTitle, Me.dtmRunTime, Me.Label10, Me.Label11, Me.ReportInfo1, Me.Label2, Me.Label3, Me.Label6, Me.Label7})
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
        Me.Label1.Size = New System.Drawing.SizeF(1.520834!, 0.2083333!)
        Me.Label1.Text = "Client"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.HyperLink = Nothing
        Me.Label4.Location = CType(resources.GetObject("Label4.Location"), System.Drawing.PointF)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.SizeF(0.7860579!, 0.2083333!)
        Me.Label4.Text = "Purchase Price"
        Me.Label4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Line1
        '
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.1875!
        Me.Line1.X2 = 9.854166!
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
        Me.lblTitle.Size = New System.Drawing.SizeF(3.208333!, 0.2604166!)
        Me.lblTitle.Text = "PURCHASED PROPERTIES BY PURCHASED DATE"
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
        Me.Label10.Size = New System.Drawing.SizeF(1.038195!, 0.2083333!)
        Me.Label10.Text = "Desired Min Price"
        Me.Label10.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.HyperLink = Nothing
        Me.Label11.Location = CType(resources.GetObject("Label11.Location"), System.Drawing.PointF)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.SizeF(0.8421475!, 0.2083333!)
        Me.Label11.Text = "Purchased Date"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.HyperLink = Nothing
        Me.Label2.Location = CType(resources.GetObject("Label2.Location"), System.Drawing.PointF)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.SizeF(1.069445!, 0.2083333!)
        Me.Label2.Text = "Desired Max Price"
        Me.Label2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.HyperLink = Nothing
        Me.Label3.Location = CType(resources.GetObject("Label3.Location"), System.Drawing.PointF)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.SizeF(0.9735577!, 0.2083333!)
        Me.Label3.Text = "Loan Prequalified"
        Me.Label3.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.HyperLink = Nothing
        Me.Label6.Location = CType(resources.GetObject("Label6.Location"), System.Drawing.PointF)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.SizeF(1.677083!, 0.2083333!)
        Me.Label6.Text = "Address"
        Me.Label6.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.HyperLink = Nothing
        Me.Label7.Location = CType(resources.GetObject("Label7.Location"), System.Drawing.PointF)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.SizeF(0.7604167!, 0.2083333!)
        Me.Label7.Text = "City"
        Me.Label7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtClientName, Me.txtPurchasedPrice, Me.txtPurchaseDate, Me.txtMinPrice, Me.IsActive, Me.txtMaxPrice, Me.txtLoanPrequalified, Me.txtAddress, Me.txtCity})
        Me.Detail1.Height = 0.3125!
        Me.Detail1.Name = "Detail1"
        '
        'txtClientName
        '
        Me.txtClientName.DistinctField = Nothing
        Me.txtClientName.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClientName.Location = CType(resources.GetObject("txtClientName.Location"), System.Drawing.PointF)
        Me.txtClientName.Name = "txtClientName"
        Me.txtClientName.OutputFormat = Nothing
        Me.txtClientName.Size = New System.Drawing.SizeF(1.500801!, 0.2083333!)
        Me.txtClientName.Text = Nothing
        Me.txtClientName.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtPurchasedPrice
        '
        Me.txtPurchasedPrice.DistinctField = Nothing
        Me.txtPurchasedPrice.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchasedPrice.Location = CType(resources.GetObject("txtPurchasedPrice.Location"), System.Drawing.PointF)
        Me.txtPurchasedPrice.Name = "txtPurchasedPrice"
        Me.txtPurchasedPrice.OutputFormat = Nothing
        Me.txtPurchasedPrice.Size = New System.Drawing.SizeF(0.8253205!, 0.2083333!)
        Me.txtPurchasedPrice.Text = Nothing
        Me.txtPurchasedPrice.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtPurchaseDate
        '
        Me.txtPurchaseDate.DistinctField = Nothing
        Me.txtPurchaseDate.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPurchaseDate.Location = CType(resources.GetObject("txtPurchaseDate.Location"), System.Drawing.PointF)
        Me.txtPurchaseDate.Name = "txtPurchaseDate"
        Me.txtPurchaseDate.OutputFormat = "dd-MMM-yyyy"
        Me.txtPurchaseDate.Size = New System.Drawing.SizeF(0.8541667!, 0.2083333!)
        Me.txtPurchaseDate.Text = Nothing
        Me.txtPurchaseDate.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtMinPrice
        '
        Me.txtMinPrice.DistinctField = Nothing
        Me.txtMinPrice.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMinPrice.Location = CType(resources.GetObject("txtMinPrice.Location"), System.Drawing.PointF)
        Me.txtMinPrice.Name = "txtMinPrice"
        Me.txtMinPrice.OutputFormat = Nothing
        Me.txtMinPrice.Size = New System.Drawing.SizeF(1.054888!, 0.2083333!)
        Me.txtMinPrice.Text = Nothing
        Me.txtMinPrice.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'IsActive
        '
        Me.IsActive.BackColor = System.Drawing.Color.Black
        Me.IsActive.Location = CType(resources.GetObject("IsActive.Location"), System.Drawing.PointF)
        Me.IsActive.Name = "IsActive"
        Me.IsActive.Size = New System.Drawing.SizeF(0.07!, 0.07!)
        Me.IsActive.Style = DataDynamics.ActiveReports.ShapeType.Ellipse
        '
        'txtMaxPrice
        '
        Me.txtMaxPrice.DistinctField = Nothing
        Me.txtMaxPrice.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxPrice.Location = CType(resources.GetObject("txtMaxPrice.Location"), System.Drawing.PointF)
        Me.txtMaxPrice.Name = "txtMaxPrice"
        Me.txtMaxPrice.OutputFormat = Nothing
        Me.txtMaxPrice.Size = New System.Drawing.SizeF(1.075722!, 0.2083333!)
        Me.txtMaxPrice.Text = Nothing
        Me.txtMaxPrice.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtLoanPrequalified
        '
        Me.txtLoanPrequalified.DistinctField = Nothing
        Me.txtLoanPrequalified.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoanPrequalified.Location = CType(resources.GetObject("txtLoanPrequalified.Location"), System.Drawing.PointF)
        Me.txtLoanPrequalified.Name = "txtLoanPrequalified"
        Me.txtLoanPrequalified.OutputFormat = Nothing
        Me.txtLoanPrequalified.Size = New System.Drawing.SizeF(0.9919875!, 0.2083333!)
        Me.txtLoanPrequalified.Text = Nothing
        Me.txtLoanPrequalified.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAddress
        '
        Me.txtAddress.DistinctField = Nothing
        Me.txtAddress.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = CType(resources.GetObject("txtAddress.Location"), System.Drawing.PointF)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.OutputFormat = Nothing
        Me.txtAddress.Size = New System.Drawing.SizeF(1.667468!, 0.2083333!)
        Me.txtAddress.Text = Nothing
        Me.txtAddress.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtCity
        '
        Me.txtCity.DistinctField = Nothing
        Me.txtCity.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = CType(resources.GetObject("txtCity.Location"), System.Drawing.PointF)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.OutputFormat = Nothing
        Me.txtCity.Size = New System.Drawing.SizeF(0.7403841!, 0.2083333!)
        Me.txtCity.Text = Nothing
        Me.txtCity.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.propertysuite.example"
        Me.Label8.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        'rptPropertiesPurchased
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
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dtmRunTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchasedPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanPrequalified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

#End Region

#Region "Module Variables"

    ''' <summary>
    ''' Starts empty and is replaced by the constructor argument before any data event runs.
    ''' </summary>
    Private mstrDataConnString As String = ""
    ''' <summary>
    ''' Created in DataInitialize and kept here so ReportEnd can close it.
    ''' </summary>
    Private mobjDA As DataAccess
    ''' <summary>
    ''' Opened once in DataInitialize, then advanced by one row on each FetchData call.
    ''' </summary>
    Private mobjDR As OleDb.OleDbDataReader

#End Region

    ''' <summary>
    ''' Runs once, before the first FetchData, to build the query and open the reader that FetchData
    ''' consumes.
    ''' </summary>
    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Dim sbSQL As New System.Text.StringBuilder
        ' The bracketed alias, with its space, must match the "Active Flag" lookup in FetchData.
        sbSQL.Append("SELECT CUSTOMER.ID AS ID, CUSTOMER.ActiveFlag AS [Active Flag], ")
        ' Jet's & operator treats Null as an empty string, so a missing Address2 leaves a trailing
        ' space instead of nulling the whole address.
        sbSQL.Append("CUSTOMER.LastName & ', ' & CUSTOMER.FirstName AS ClientName, CUSTOMER.City, CUSTOMER.Address1 & ' ' & CUSTOMER.Address2 AS Address, ")
        sbSQL.Append("CUSTOMER_BUYER.MinPrice, CUSTOMER_BUYER.MaxPrice, CUSTOMER_BUYER.PurchasePrice, CUSTOMER_BUYER.PurchaseDate, ")
        sbSQL.Append("CUSTOMER_BUYER.PreQualified ")
        ' Inner joins drop customers whose TypeID has no CUSTOMERTYPE row. A customer with several
        ' purchased buyer rows appears once per row.
        sbSQL.Append("FROM (CUSTOMERTYPE INNER JOIN CUSTOMER ON CUSTOMERTYPE.ID = CUSTOMER.TypeID) INNER JOIN CUSTOMER_BUYER ON ")
        sbSQL.Append("CUSTOMER.ID = CUSTOMER_BUYER.CustomerID ")
        ' Only buyer rows marked as purchased reach the report.
        sbSQL.Append("WHERE CUSTOMER_BUYER.IsPurchased = True ")
        ' FetchData reads forward only, so this ordering is the order the rows print in, which
        ' matches the title.
        sbSQL.Append("ORDER BY CUSTOMER_BUYER.PurchaseDate;")
        mobjDA = New DataAccess(mstrDataConnString)
        mobjDR = mobjDA.blnExecuteSQL(sbSQL.ToString(), False)
    End Sub

    ''' <summary>
    ''' Pushes the current reader row into the detail controls. These are shared by all rows, so
    ''' every value is overwritten on each call.
    ''' </summary>
    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData
        ' FetchData runs once per row; setting EOF when the reader is exhausted is what ends the
        ' report.
        If Not mobjDR.Read() Then
            eArgs.EOF = True
            Exit Sub
        End If

        ' The shape is shared by every row, so its color is set on both branches; otherwise one
        ' row's marker would carry over to the next. CBool throws on DBNull, so Active Flag must
        ' never be null.
        If CBool(mobjDR("Active Flag")) Then
            IsActive.BackColor = System.Drawing.Color.Black
        Else
            IsActive.BackColor = System.Drawing.Color.Transparent
        End If

        ' The text is formatted here, so the box shows the day-month-year form even though the
        ' value is set directly.
        txtPurchaseDate.Text = Format(mobjDR("PurchaseDate"), "dd-MMM-yyyy")
        ' "C" follows the current culture, e.g. 250000 prints as "$250,000.00" under en-US.
        txtPurchasedPrice.Text = Format(mobjDR("PurchasePrice"), "C")
        ' DBNull.ToString returns an empty string, so a null in these columns prints as a blank
        ' rather than throwing.
        txtClientName.Text = mobjDR("ClientName").ToString()
        ' The desired prices are printed as raw numbers, unlike the purchase price, which is
        ' formatted as currency.
        txtMinPrice.Text = mobjDR("MinPrice").ToString()
        txtMaxPrice.Text = mobjDR("MaxPrice").ToString()
        txtAddress.Text = mobjDR("Address").ToString()
        txtCity.Text = mobjDR("City").ToString()

        ' PreQualified must also be non-null, or CBool throws before either case runs.
        Select Case CBool(mobjDR("PreQualified"))
            ' CBool yields only True or False, so exactly one case sets the text on every row.
            Case False
                txtLoanPrequalified.Text = "No"
            Case True
                txtLoanPrequalified.Text = "Yes"
        End Select

        ' EOF must be False for the engine to print this row and ask for another.
        eArgs.EOF = False
    End Sub

    ''' <summary>
    ''' Runs after the last FetchData sets EOF, releasing what DataInitialize opened.
    ''' </summary>
    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' mobjDA stays Nothing if DataInitialize never ran, so it is checked before Close.
        If Not mobjDA Is Nothing Then
            mobjDA.Close()
        End If
        ' Cleared so that a later ReportEnd on this instance finds Nothing and skips Close.
        mobjDA = Nothing
    End Sub

    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents txtClientName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtPurchasedPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtPurchaseDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMinPrice As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' A black dot marks an active customer, and a transparent one hides it. The footer's Shape2
    ''' and Label13 form the legend for this marker.
    ''' </summary>
    Friend WithEvents IsActive As DataDynamics.ActiveReports.Shape
    Friend WithEvents Shape2 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label13 As DataDynamics.ActiveReports.Label
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' Stays empty unless the constructor found a logo file, so the footer shows only Picture1 when
    ''' there is no logo.
    ''' </summary>
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtMaxPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtLoanPrequalified As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtCity As DataDynamics.ActiveReports.TextBox
End Class
