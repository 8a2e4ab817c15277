<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BlankReport
    Inherits DataDynamics.ActiveReports.ActiveReport3

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
    Private WithEvents Detail1 As DataDynamics.ActiveReports.Detail
    Private WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(BlankReport))
        Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
        Me.Detail1 = New DataDynamics.ActiveReports.Detail
        Me.txtPageText = New DataDynamics.ActiveReports.RichTextBox
        Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
        '
        'PageHeader1
        '
        Me.PageHeader1.Height = 0.25!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.txtPageText})
        Me.Detail1.Height = 0.6354167!
        Me.Detail1.Name = "Detail1"
        '
        'txtPageText
        '
        Me.txtPageText.AutoReplaceFields = True
        Me.txtPageText.BackColor = System.Drawing.Color.Transparent
        Me.txtPageText.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtPageText.ForeColor = System.Drawing.Color.Black
        Me.txtPageText.Location = CType(resources.GetObject("txtPageText.Location"), System.Drawing.PointF)
        Me.txtPageText.Name = "txtPageText"
        Me.txtPageText.RTF = resources.GetString("txtPageText.RTF")
        Me.txtPageText.SelectedText = ""
        Me.txtPageText.SelectionAlignment = DataDynamics.ActiveReports.TextAlignment.Left
        Me.txtPageText.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPageText.SelectionBullet = False
        Me.txtPageText.SelectionCharOffset = 0.0!
        Me.txtPageText.SelectionColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPageText.SelectionFont = New System.Drawing.Font("Arial", 10.0!)
        Me.txtPageText.SelectionHangingIndent = 0.0!
        Me.txtPageText.SelectionIndent = 0.0!
        Me.txtPageText.SelectionLength = 0
        Me.txtPageText.SelectionRightIndent = 0.0!
        Me.txtPageText.SelectionStart = 0
        Me.txtPageText.Size = New System.Drawing.SizeF(5.85!, 0.5!)
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.25!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'BlankReport
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.0!
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)

    End Sub
    Friend WithEvents txtPageText As DataDynamics.ActiveReports.RichTextBox
End Class
