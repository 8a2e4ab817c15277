' Plain stand-in for ActiveReports 3 (DataDynamics.ActiveReports): the report controls the designers
' place in sections (text boxes, labels, pictures, shapes, lines, report info, check boxes, rich text,
' chart, page break), with the members the reports set. Locations and sizes are in inches. Each
' control turns itself into items of a document page (Document.PageItem) when its section prints.

Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports DataDynamics.ActiveReports.Document

Public Enum BorderLineStyle
    None
    Solid
End Enum

Public Enum TextAlignment
    Left
    Right
    Center
End Enum

Public Enum VerticalTextAlignment
    Top
    Middle
    Bottom
End Enum

Public Enum SizeModes
    Clip
    Stretch
    Zoom
End Enum

Public Enum ShapeType
    Rectangle
    Ellipse
End Enum

Public Enum SummaryType
    None
    GrandTotal
    SubTotal
End Enum

Public Enum SummaryRunning
    None
    Group
    All
End Enum

Public Class Border
    Public Property BottomStyle As BorderLineStyle
    Public Property LeftStyle As BorderLineStyle
    Public Property RightStyle As BorderLineStyle
    Public Property TopStyle As BorderLineStyle
End Class

Public MustInherit Class ARControl
    Implements ISupportInitialize

    Public Property Name As String = ""
    Public Property Location As PointF
    Public Property Size As SizeF
    Public Property Visible As Boolean = True
    Public ReadOnly Property Border As New Border

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ' Where the control lands on the page: its location within the section, moved to the section's place.
    Friend Function PageBounds(ByVal origin As PointF) As RectangleF
        Return New RectangleF(origin.X + Location.X, origin.Y + Location.Y, Size.Width, Size.Height)
    End Function

    Friend MustOverride Function ToPageItem(ByVal origin As PointF) As PageItem
End Class

' Text boxes, labels and report info share the text and its look.
Public MustInherit Class TextControl
    Inherits ARControl

    Public Property Text As String = ""
    Public Property Font As Font = New Font("Arial", 10.0!)
    Public Property ForeColor As Color = Color.Black
    Public Property BackColor As Color = Color.Transparent
    Public Property Alignment As TextAlignment = TextAlignment.Left
    Public Property VerticalAlignment As VerticalTextAlignment = VerticalTextAlignment.Top

    Friend Overridable Function DisplayText() As String
        Return Text
    End Function

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return New PageItem(PageItemKind.Text, PageBounds(origin)) With {.Text = DisplayText(), .Font = Font, .ForeColor = ForeColor, .BackColor = BackColor, .Alignment = Alignment, .VerticalAlignment = VerticalAlignment}
    End Function
End Class

Public Class Label
    Inherits TextControl

    Public Property HyperLink As String
End Class

Public Class TextBox
    Inherits TextControl

    Public Property DataField As String = ""
    Public Property DistinctField As String
    Public Property OutputFormat As String
    Public Property SummaryType As SummaryType = SummaryType.None
    Public Property SummaryRunning As SummaryRunning = SummaryRunning.None
    Public Property SummaryGroup As String = ""

    ' Shows a value the way OutputFormat asks (a .NET format string); text stays as it is.
    Friend Sub SetValue(ByVal value As Object)
        If value Is Nothing OrElse IsDBNull(value) Then
            Text = ""
        ElseIf Not String.IsNullOrEmpty(OutputFormat) AndAlso TypeOf value Is IFormattable Then
            Text = CType(value, IFormattable).ToString(OutputFormat, Nothing)
        Else
            Text = value.ToString()
        End If
    End Sub
End Class

' Shows what the engine knows: {RunDateTime:format}, {PageNumber} and {PageCount}; the page fills them in.
Public Class ReportInfo
    Inherits TextControl

    Public Property FormatString As String = ""

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Dim objItem As PageItem = MyBase.ToPageItem(origin)
        objItem.Text = FormatString
        objItem.IsReportInfo = True
        Return objItem
    End Function
End Class

Public Class CheckBox
    Inherits TextControl

    Public Property Checked As Boolean

    Friend Overrides Function DisplayText() As String
        Return If(Checked, "[X] ", "[  ] ") & Text
    End Function
End Class

' Holds rich text as HTML or RTF; the page shows its plain text.
Public Class RichTextBox
    Inherits TextControl

    Private m_strHtml As String = ""
    Public Property AutoReplaceFields As Boolean
    Public Property RTF As String = ""
    Public Property SelectedText As String = ""
    Public Property SelectionAlignment As TextAlignment
    Public Property SelectionBackColor As Color
    Public Property SelectionBullet As Boolean
    Public Property SelectionCharOffset As Single
    Public Property SelectionColor As Color
    Public Property SelectionFont As Font
    Public Property SelectionHangingIndent As Single
    Public Property SelectionIndent As Single
    Public Property SelectionLength As Integer
    Public Property SelectionRightIndent As Single
    Public Property SelectionStart As Integer

    Public Property Html As String
        Get
            Return m_strHtml
        End Get
        Set(ByVal value As String)
            m_strHtml = If(value, "")
            Dim strText As String = Regex.Replace(m_strHtml, "<(br|/p|/div|/tr|/h\d)[^>]*>", vbCrLf, RegexOptions.IgnoreCase)
            strText = Regex.Replace(strText, "<[^>]*>", "")
            Text = System.Net.WebUtility.HtmlDecode(strText).Trim()
        End Set
    End Property
End Class

Public Class Picture
    Inherits ARControl

    Private m_objImageData As IO.Stream
    Public Property Image As Image
    Public Property SizeMode As SizeModes
    Public Property LineWeight As Single
    Public Property LineColor As Color

    Public Property ImageData As IO.Stream
        Get
            Return m_objImageData
        End Get
        Set(ByVal value As IO.Stream)
            m_objImageData = value
            If value IsNot Nothing AndAlso value.Length > 0 Then Image = Image.FromStream(value)
        End Set
    End Property

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return New PageItem(PageItemKind.Image, PageBounds(origin)) With {.Image = Image}
    End Function
End Class

Public Class Shape
    Inherits ARControl

    Public Property BackColor As Color = Color.Transparent
    Public Property LineColor As Color = Color.Black
    Public Property Style As ShapeType

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return New PageItem(If(Style = ShapeType.Ellipse, PageItemKind.Ellipse, PageItemKind.Box), PageBounds(origin)) With {.BackColor = BackColor, .ForeColor = LineColor}
    End Function
End Class

Public Class Line
    Inherits ARControl

    Public Property LineWeight As Single = 1
    Public Property X1 As Single
    Public Property X2 As Single
    Public Property Y1 As Single
    Public Property Y2 As Single

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return New PageItem(PageItemKind.Line, New RectangleF(origin.X + X1, origin.Y + Y1, X2 - X1, Y2 - Y1))
    End Function
End Class

' A chart has no data of its own here: the page shows its frame.
Public Class ChartControl
    Inherits ARControl

    Public Property AutoRefresh As Boolean
    Public Property ImeMode As System.Windows.Forms.ImeMode
    Public Property RightToLeft As System.Windows.Forms.RightToLeft

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return New PageItem(PageItemKind.Box, PageBounds(origin)) With {.ForeColor = Color.Gray}
    End Function
End Class

' Starts a new page where it stands in its section.
Public Class PageBreak
    Inherits ARControl

    Friend Overrides Function ToPageItem(ByVal origin As PointF) As PageItem
        Return Nothing
    End Function
End Class
