' Plain stand-in for ActiveReports 3's viewer control (DataDynamics.ActiveReports.Viewer): paints one
' page of a report's document at a time, with buttons to move between the pages.

Imports System.Windows.Forms

Public Class Viewer
    Inherits UserControl

    Private ReadOnly m_objToolbar As New ToolStrip()
    Private ReadOnly m_objPrevious As New ToolStripButton("< Previous")
    Private ReadOnly m_objNext As New ToolStripButton("Next >")
    Private ReadOnly m_objPageLabel As New ToolStripLabel()
    Private ReadOnly m_objScroller As New Panel() With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = SystemColors.AppWorkspace}
    Private ReadOnly m_objCanvas As New PageCanvas(Me)
    Private m_objDocument As Global.DataDynamics.ActiveReports.Document.Document
    Private m_intPage As Integer

    Public Sub New()
        m_objToolbar.Items.AddRange(New ToolStripItem() {m_objPrevious, m_objNext, m_objPageLabel})
        m_objScroller.Controls.Add(m_objCanvas)
        Controls.Add(m_objScroller)
        Controls.Add(m_objToolbar)
        AddHandler m_objPrevious.Click, Sub() CurrentPage -= 1
        AddHandler m_objNext.Click, Sub() CurrentPage += 1
        ShowPage()
    End Sub

    Public Property Document As Global.DataDynamics.ActiveReports.Document.Document
        Get
            Return m_objDocument
        End Get
        Set(ByVal value As Global.DataDynamics.ActiveReports.Document.Document)
            m_objDocument = value
            m_intPage = 0
            ShowPage()
        End Set
    End Property

    ' The page shown, from 0.
    Public Property CurrentPage As Integer
        Get
            Return m_intPage
        End Get
        Set(ByVal value As Integer)
            If m_objDocument Is Nothing OrElse value < 0 OrElse value >= m_objDocument.Pages.Count Then Return
            m_intPage = value
            ShowPage()
        End Set
    End Property

    ' Pixels an inch of the page takes on the screen.
    Public Property Zoom As Single = 72

    Private ReadOnly Property Page As Global.DataDynamics.ActiveReports.Document.Page
        Get
            If m_objDocument Is Nothing OrElse m_objDocument.Pages.Count = 0 Then Return Nothing
            Return m_objDocument.Pages(m_intPage)
        End Get
    End Property

    Private Sub ShowPage()
        Dim intCount As Integer = If(m_objDocument Is Nothing, 0, m_objDocument.Pages.Count)
        m_objPageLabel.Text = If(intCount = 0, "No pages", "Page " & (m_intPage + 1) & " of " & intCount)
        m_objPrevious.Enabled = m_intPage > 0
        m_objNext.Enabled = m_intPage < intCount - 1
        m_objCanvas.Size = If(Page Is Nothing, Size.Empty, New Size(CInt(Page.Width * Zoom), CInt(Page.Height * Zoom)))
        m_objCanvas.Invalidate()
    End Sub

    Private Class PageCanvas
        Inherits Control

        Private ReadOnly m_objViewer As Viewer

        Public Sub New(ByVal viewer As Viewer)
            m_objViewer = viewer
            Location = New Point(8, 8)
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If m_objViewer.Page IsNot Nothing Then m_objViewer.Page.Draw(e.Graphics, m_objViewer.Zoom)
        End Sub
    End Class
End Class
