''' <summary>
''' An ActiveReports layout that prints currently listed homes, oldest listing first, in unbound
''' mode. The layout has a page header with column captions, a title, the run date and page count, a
''' one-row detail section, and a footer with two pictures. DataInitialize builds an OleDb query and
''' stores both the data access object and its reader in fields. Each FetchData call then copies one
''' reader row into the detail text boxes until the reader runs out, and ReportEnd closes the data
''' access object. The constructor only stores the connection string and loads an optional logo, so
''' the data work happens when the report runs.
''' </summary>
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptPropertiesListing
    Inherits DataDynamics.ActiveReports.ActiveReport3

#Region " ActiveReports Designer generated code "

    ''' <summary>
    ''' No connection is opened here, so a bad connection string only shows up later, when
    ''' DataInitialize builds the DataAccess object.
    ''' </summary>
    Public Sub New(ByVal argDataConnString As String)

        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mstrDataConnString = argDataConnString

        ' This must follow InitializeComponent, which creates picCompanyLogo. With no saved logo
        ' file, the picture keeps its Nothing image and that footer area prints blank.
        If System.IO.File.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & _
            "\DorvaTor\CompanyLogo") = True Then

            ' ReadAllBytes copies the whole file into memory first, so the file itself is not held
            ' open by the image. A file that is not a readable image makes FromStream throw out of
            ' the constructor.
            Me.picCompanyLogo.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\DorvaTor\CompanyLogo")))

        End If

    End Sub

    'ActiveReports Designer generated code

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Set once by the constructor and read only in DataInitialize.
    ''' </summary>
    Private mstrDataConnString As String = ""
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter

    ''' <summary>
    ''' Together with mobjDR, this carries state between events: both are set in DataInitialize, the
    ''' reader is consumed in FetchData, and this field is closed and cleared in ReportEnd.
    ''' </summary>
    Private mobjDA As DataAccess
    Private mobjDR As OleDb.OleDbDataReader

    ''' <summary>
    ''' Only the designer container is released here. The data access object is released in
    ''' ReportEnd instead.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base report dispose runs whether or not a components container exists.
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer.
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPropertiesListing))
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
        Me.ReportInfo1 = New DataDynamics.ActiveReports.ReportInfo
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtClientName = New DataDynamics.ActiveReports.TextBox
        Me.txtMLSNum = New DataDynamics.ActiveReports.TextBox
        Me.txtListPrice = New DataDynamics.ActiveReports.TextBox
        Me.txtRegion = New DataDynamics.ActiveReports.TextBox
        Me.txtNeighbourhood = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBath = New DataDynamics.ActiveReports.TextBox
        Me.txtType = New DataDynamics.ActiveReports.TextBox
        Me.txtListDate = New DataDynamics.ActiveReports.TextBox
        Me.txtAddress = New DataDynamics.ActiveReports.TextBox
        Me.txtNumBed = New DataDynamics.ActiveReports.TextBox
        Me.txtSqFeet = New DataDynamics.ActiveReports.TextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        Me.Label8 = New DataDynamics.ActiveReports.Label
        Me.Picture1 = New DataDynamics.ActiveReports.Picture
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
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMLSNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtListPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegion, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNeighbourhood, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumBath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtListDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumBed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSqFeet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Size = New System.Drawing.SizeF(1.479167!, 0.2083333!)
        Me.Label1.Text = "Client"
        Me.Label1.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label3.Size = New System.Drawing.SizeF(0.7812497!, 0.2083333!)
        Me.Label3.Text = "MLS #"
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
        Me.Label4.Size = New System.Drawing.SizeF(0.5673078!, 0.2083333!)
        Me.Label4.Text = "List Price"
        Me.Label4.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label5
        '
        Me.Label5.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label5.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.Label6.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label6.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.Line1.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.X1 = 0.2604168!
        Me.Line1.X2 = 10.01041!
        Me.Line1.Y1 = 0.8645834!
        Me.Line1.Y2 = 0.8645834!
        '
        'lblTitle
        '
        Me.lblTitle.Alignment = DataDynamics.ActiveReports.TextAlignment.Left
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
        Me.lblTitle.Text = "LISTED PROPERTIES BY LIST DATE"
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
        Me.Label10.Text = "Address"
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
        Me.Label11.Size = New System.Drawing.SizeF(0.5088142!, 0.2083333!)
        Me.Label11.Text = "List Date"
        Me.Label11.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label7.Size = New System.Drawing.SizeF(0.6458333!, 0.2083333!)
        Me.Label7.Text = "Sq Feet"
        Me.Label7.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label9.Size = New System.Drawing.SizeF(0.3830128!, 0.2083333!)
        Me.Label9.Text = "# Bed"
        Me.Label9.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label2.Size = New System.Drawing.SizeF(0.599359!, 0.2083333!)
        Me.Label2.Text = "# Full Bath"
        Me.Label2.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'Label12
        '
        Me.Label12.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.Label12.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.HyperLink = Nothing
        Me.Label12.Location = CType(resources.GetObject("Label12.Location"), System.Drawing.PointF)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.SizeF(0.599359!, 0.2083333!)
        Me.Label12.Text = "Style"
        Me.Label12.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtClientName, Me.txtMLSNum, Me.txtListPrice, Me.txtRegion, Me.txtNeighbourhood, Me.txtNumBath, Me.txtType, Me.txtListDate, Me.txtAddress, Me.txtNumBed, Me.txtSqFeet})
        Me.Detail1.Height = 0.3125!
        Me.Detail1.Name = "Detail1"
        '
        'txtClientName
        '
        Me.txtClientName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtClientName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtClientName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtClientName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtMLSNum.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMLSNum.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMLSNum.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMLSNum.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtMLSNum.DistinctField = Nothing
        Me.txtMLSNum.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMLSNum.Location = CType(resources.GetObject("txtMLSNum.Location"), System.Drawing.PointF)
        Me.txtMLSNum.Name = "txtMLSNum"
        Me.txtMLSNum.OutputFormat = Nothing
        Me.txtMLSNum.Size = New System.Drawing.SizeF(0.7892621!, 0.2083333!)
        Me.txtMLSNum.Text = Nothing
        Me.txtMLSNum.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtListPrice
        '
        Me.txtListPrice.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListPrice.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListPrice.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListPrice.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListPrice.DistinctField = Nothing
        Me.txtListPrice.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListPrice.Location = CType(resources.GetObject("txtListPrice.Location"), System.Drawing.PointF)
        Me.txtListPrice.Name = "txtListPrice"
        Me.txtListPrice.OutputFormat = Nothing
        Me.txtListPrice.Size = New System.Drawing.SizeF(0.6482372!, 0.2083333!)
        Me.txtListPrice.Text = Nothing
        Me.txtListPrice.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtRegion
        '
        Me.txtRegion.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRegion.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRegion.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtRegion.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtNeighbourhood.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNeighbourhood.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNeighbourhood.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNeighbourhood.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtNumBath.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBath.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBath.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBath.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtType.DistinctField = Nothing
        Me.txtType.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.Location = CType(resources.GetObject("txtType.Location"), System.Drawing.PointF)
        Me.txtType.Name = "txtType"
        Me.txtType.OutputFormat = Nothing
        Me.txtType.Size = New System.Drawing.SizeF(0.6270037!, 0.2083333!)
        Me.txtType.Text = Nothing
        Me.txtType.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtListDate
        '
        Me.txtListDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtListDate.DistinctField = Nothing
        Me.txtListDate.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtListDate.Location = CType(resources.GetObject("txtListDate.Location"), System.Drawing.PointF)
        Me.txtListDate.Name = "txtListDate"
        Me.txtListDate.OutputFormat = "dd-MMM-yyyy"
        Me.txtListDate.Size = New System.Drawing.SizeF(0.6354167!, 0.2083333!)
        Me.txtListDate.Text = Nothing
        Me.txtListDate.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
        '
        'txtAddress
        '
        Me.txtAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtNumBed.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBed.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBed.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtNumBed.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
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
        Me.txtSqFeet.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSqFeet.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSqFeet.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSqFeet.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
        Me.txtSqFeet.DistinctField = Nothing
        Me.txtSqFeet.Font = New System.Drawing.Font("Calibri", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSqFeet.Location = CType(resources.GetObject("txtSqFeet.Location"), System.Drawing.PointF)
        Me.txtSqFeet.Name = "txtSqFeet"
        Me.txtSqFeet.OutputFormat = Nothing
        Me.txtSqFeet.Size = New System.Drawing.SizeF(0.6400905!, 0.2083333!)
        Me.txtSqFeet.Text = Nothing
        Me.txtSqFeet.VerticalAlignment = DataDynamics.ActiveReports.VerticalTextAlignment.Middle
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
        Me.Label8.Size = New System.Drawing.SizeF(3.78125!, 0.2083333!)
        Me.Label8.Text = "Powered by DorvaTor Accelerator. www.listingsuite.example"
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
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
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
        'rptPropertiesListing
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
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtClientName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMLSNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtListPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegion, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNeighbourhood, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumBath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtListDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumBed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSqFeet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Label1 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label3 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label4 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label5 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label6 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label7 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label8 As DataDynamics.ActiveReports.Label
    Friend WithEvents Line1 As DataDynamics.ActiveReports.Line
    ''' <summary>
    ''' The title text matches the ORDER BY on HomeListingDate in DataInitialize.
    ''' </summary>
    Friend WithEvents lblTitle As DataDynamics.ActiveReports.Label
    ''' <summary>
    ''' This shows "Page n of m" through its FormatString, filled in by the report engine.
    ''' </summary>
    Friend WithEvents ReportInfo1 As DataDynamics.ActiveReports.ReportInfo
    ''' <summary>
    ''' This shows the run date through its FormatString. For example, a run on 5 March 2024 prints
    ''' "5-Mar-2024".
    ''' </summary>
    Friend WithEvents dtmRunTime As DataDynamics.ActiveReports.ReportInfo
    Friend WithEvents Shape1 As DataDynamics.ActiveReports.Shape
    Friend WithEvents Label9 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtClientName As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtMLSNum As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtListPrice As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtRegion As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNeighbourhood As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtNumBath As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtType As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label10 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label11 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtListDate As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtAddress As DataDynamics.ActiveReports.TextBox
    Friend WithEvents Label2 As DataDynamics.ActiveReports.Label
    Friend WithEvents Label12 As DataDynamics.ActiveReports.Label
    Friend WithEvents txtNumBed As DataDynamics.ActiveReports.TextBox
    Friend WithEvents txtSqFeet As DataDynamics.ActiveReports.TextBox
    ''' <summary>
    ''' This image and its data come from the form's resources, unlike picCompanyLogo.
    ''' </summary>
    Friend WithEvents Picture1 As DataDynamics.ActiveReports.Picture
    ''' <summary>
    ''' This is the only picture whose image is set at run time, by the constructor. It stretches
    ''' the logo to 1.823 by 0.729 inches.
    ''' </summary>
    Friend WithEvents picCompanyLogo As DataDynamics.ActiveReports.Picture

#End Region

#Region "Events"

    '*************************************************************

    Private Sub rptClientListByLastName_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        Dim objDA As DataAccess
        Dim strSQL As New System.Text.StringBuilder

        ' Each alias here is the exact key FetchData uses to read the column, so both places must
        ' change together.
        strSQL.Append("SELECT CUSTOMER_HOME.ID, CUSTOMER_HOME.CustomerID, CUSTOMER_HOME.MLSNumbers AS [MLS #], CUSTOMER_HOME.SquareFootage as [Sq Feet], CUSTOMER_HOME.HomeListingDate AS [List Date], CUSTOMER_HOME.ListingPrice AS [List Price], CUSTOMER_HOME.ListingExpiryDate AS [Expires], CUSTOMER_HOME.Address, HOMESTYLE.HomeStyle AS [Style], ")

        ' Region and Neighbourhood come from the two neighbourhood level tables, matched by
        ' RegionID and NeighbourhoodID.
        strSQL.Append("NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood], ")

        ' Client is built in the query as last name, comma, space, first name, and is printed
        ' unchanged.
        strSQL.Append("CUSTOMER_HOME.NumBedrooms AS [Bed], CUSTOMER_HOME.NumFullBath AS [Bath], [LastName] & ', ' & [FirstName] AS Client ")
        ' The outer joins keep listings with no style, region or neighbourhood. The inner join on
        ' CUSTOMER drops any home without a matching customer.
        strSQL.Append("FROM (HOMESTYLE RIGHT JOIN (CUSTOMER INNER JOIN ((CUSTOMER_HOME LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID) ON CUSTOMER.ID = CUSTOMER_HOME.CustomerID) ON HOMESTYLE.ID = CUSTOMER_HOME.HomeStyleID) LEFT JOIN CLIENTGROUPS ON CUSTOMER.GroupID = CLIENTGROUPS.ID ")

        ' Only homes flagged as currently listed are reported.
        strSQL.Append("WHERE (((CUSTOMER_HOME.CurrentlyListed)=True)) ")
        ' The sort is ascending, so the oldest listing prints first.
        strSQL.Append("ORDER BY CUSTOMER_HOME.HomeListingDate;")

        ' A new DataAccess is created on each run, from the string the constructor stored.
        objDA = New DataAccess(mstrDataConnString)
        ' The data access object is kept in a field because the reader needs its connection open
        ' until the last FetchData, and ReportEnd closes it.
        mobjDA = objDA
        ' The returned object is used as the reader that FetchData advances one row per call.
        mobjDR = objDA.blnExecuteSQL(strSQL.ToString, False)

    End Sub

    '*************************************************************

    Private Sub rptClientListByLastName_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles MyBase.FetchData

        ' Read returns False once the last row is consumed; setting EOF to True there is what ends
        ' the detail section.
        If Not mobjDR.Read() Then
            eArgs.EOF = True
        Else
            ' Columns are looked up by the aliases in the SELECT, so renaming an alias there
            ' breaks the matching lookup here.
            Me.txtListDate.Text = Format(mobjDR("List Date"), "dd-MMM-yyyy")
            ' The MLS number is printed as stored, with no formatting.
            Me.txtMLSNum.Text = mobjDR("MLS #").ToString
            ' "C" uses the current culture; for example, 249900 prints as "$249,900.00" under
            ' en-US.
            Me.txtListPrice.Text = Format(mobjDR("List Price"), "C")
            ' Region, neighbourhood and style come from outer joins and may be DBNull; ToString
            ' then gives an empty cell.
            Me.txtRegion.Text = mobjDR("Region").ToString
            ' Style fills the column captioned "Style" in the page header.
            Me.txtType.Text = mobjDR("Style").ToString
            Me.txtClientName.Text = mobjDR("Client").ToString
            Me.txtNeighbourhood.Text = mobjDR("Neighbourhood").ToString
            ' The bath, bed and square-footage counts print through ToString with no number
            ' format, so 1850 shows as "1850", not "1,850".
            Me.txtNumBath.Text = mobjDR("Bath").ToString
            Me.txtAddress.Text = mobjDR("Address").ToString
            Me.txtNumBed.Text = mobjDR("Bed").ToString
            Me.txtSqFeet.Text = mobjDR("Sq Feet").ToString

            ' In unbound mode each fetched row must set EOF to False, or the report stops after
            ' this row.
            eArgs.EOF = False
        End If

    End Sub

    '*************************************************************

    Private Sub rptClientListByLastName_ReportEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportEnd
        ' The guard covers a run where DataInitialize never assigned the field.
        If mobjDA IsNot Nothing Then
            ' Closing here comes after the last FetchData, so the reader is no longer needed.
            mobjDA.Close()
        End If

        ' Clearing the field means a repeated ReportEnd skips Close.
        mobjDA = Nothing
    End Sub

    '*************************************************************

#End Region

End Class
