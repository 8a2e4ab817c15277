' Stand-in for the outside WizardControl library (Wizard, WizardPage and their event arguments):
' a welcome page, the WizardPages added to the Wizard in order, then a summary page, walked with
' Back / Next / Finish buttons. Written from frmWizard's code; only the members it uses.

Public Class WizardPageEventArgs
    Inherits EventArgs

    Public Sub New(page As WizardPage)
        Me.Page = page
    End Sub

    Public ReadOnly Property Page As WizardPage
End Class

Public Class WizardPageSummaryEventArgs
    Inherits EventArgs
End Class

''' <summary>A page of the wizard: its controls, with a heading and description shown in the banner above it.</summary>
Public Class WizardPage
    Inherits Panel

    Public Property Heading As String = ""
    Public Property Description As String = ""
End Class

Public Class Wizard
    Inherits Panel

    Private Const ButtonAreaHeight As Integer = 44
    Private Const BannerHeight As Integer = 64

    Public Event AfterPageDisplayed As EventHandler(Of WizardPageEventArgs)
    Public Event BeforeSummaryPageDisplayed As EventHandler(Of WizardPageSummaryEventArgs)

    Public Property Title As String = ""
    Public Property WelcomeText As String = ""
    Public Property WelcomeBitmap As Image
    Public Property BannerBitmap As Image
    Public Property FinishCloseText As String = ""
    Public Property FinishSuccessText As String = ""

    Private ReadOnly btnBack As New Button With {.Text = "< Back", .Size = New Size(75, 23)}
    Private ReadOnly btnNext As New Button With {.Text = "Next >", .Size = New Size(75, 23)}
    Private ReadOnly btnCancel As New Button With {.Text = "Cancel", .Size = New Size(75, 23)}
    ' -1 is the welcome page, 0 .. Pages.Count - 1 the wizard's pages, Pages.Count the summary.
    Private mStep As Integer = -1
    Private mNextEnabled As Boolean = True

    Public Sub New()
        SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
        AddHandler btnBack.Click, Sub() ShowPage(mStep - 1)
        AddHandler btnNext.Click, AddressOf NextClicked
        AddHandler btnCancel.Click, Sub() Close(DialogResult.Cancel)
        Controls.AddRange(New Control() {btnBack, btnNext, btnCancel})
    End Sub

    ''' <summary>The pages in the order they were added.</summary>
    Private ReadOnly Property Pages As List(Of WizardPage)
        Get
            Dim list As New List(Of WizardPage)
            For Each c As Control In Controls
                If TypeOf c Is WizardPage Then list.Add(DirectCast(c, WizardPage))
            Next
            Return list
        End Get
    End Property

    ''' <summary>The page shown now, Nothing on the welcome and summary pages.</summary>
    Private ReadOnly Property CurrentPage As WizardPage
        Get
            Dim list = Pages
            If mStep >= 0 AndAlso mStep < list.Count Then Return list(mStep)
            Return Nothing
        End Get
    End Property

    ''' <summary>Lets the user go on from the current page, or not.</summary>
    Public Sub EnableNextButton(enable As Boolean)
        mNextEnabled = enable
        btnNext.Enabled = enable
    End Sub

    Private Sub NextClicked(sender As Object, e As EventArgs)
        If mStep >= Pages.Count Then
            Close(DialogResult.OK)
        Else
            ShowPage(mStep + 1)
        End If
    End Sub

    Private Sub Close(result As DialogResult)
        Dim form As Form = FindForm()
        If form Is Nothing Then Exit Sub
        form.DialogResult = result
        If Not form.Modal Then form.Close()
    End Sub

    Private Sub ShowPage(newStep As Integer)
        Dim list = Pages
        newStep = Math.Max(-1, Math.Min(newStep, list.Count))
        If newStep = list.Count Then RaiseEvent BeforeSummaryPageDisplayed(Me, New WizardPageSummaryEventArgs)
        mStep = newStep
        mNextEnabled = True
        ShowStep()
        If mStep >= 0 AndAlso mStep < list.Count Then RaiseEvent AfterPageDisplayed(Me, New WizardPageEventArgs(list(mStep)))
    End Sub

    Private Sub ShowStep()
        Dim list = Pages
        For i As Integer = 0 To list.Count - 1
            list(i).Visible = (i = mStep)
            If i = mStep Then list(i).Bounds = New Rectangle(16, BannerHeight + 8, Width - 32, Height - BannerHeight - ButtonAreaHeight - 16)
        Next
        btnBack.Enabled = mStep > -1
        btnNext.Enabled = mNextEnabled
        btnNext.Text = If(mStep >= list.Count, "Finish", "Next >")
        Invalidate()
    End Sub

    Protected Overrides Sub OnCreateControl()
        MyBase.OnCreateControl()
        ShowStep()
    End Sub

    Protected Overrides Sub OnLayout(e As LayoutEventArgs)
        MyBase.OnLayout(e)
        Dim y As Integer = Height - ButtonAreaHeight + 10
        btnCancel.Location = New Point(Width - 87, y)
        btnNext.Location = New Point(Width - 172, y)
        btnBack.Location = New Point(Width - 250, y)
        Dim page = CurrentPage
        If page IsNot Nothing Then page.Bounds = New Rectangle(16, BannerHeight + 8, Width - 32, Height - BannerHeight - ButtonAreaHeight - 16)
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim bold As New Font(Font, FontStyle.Bold)
        g.DrawLine(SystemPens.ControlDark, 0, Height - ButtonAreaHeight, Width, Height - ButtonAreaHeight)
        Dim page = CurrentPage
        If page IsNot Nothing Then
            ' Banner: white band with the page's heading and description, the banner bitmap at its right.
            g.FillRectangle(Brushes.White, 0, 0, Width, BannerHeight)
            g.DrawLine(SystemPens.ControlDark, 0, BannerHeight, Width, BannerHeight)
            If BannerBitmap IsNot Nothing Then g.DrawImage(BannerBitmap, Width - BannerHeight, 4, BannerHeight - 8, BannerHeight - 8)
            g.DrawString(page.Heading, bold, Brushes.Black, 16, 10)
            g.DrawString(page.Description, Font, Brushes.Black, New RectangleF(32, 28, Width - BannerHeight - 40, BannerHeight - 28))
        Else
            ' Welcome and summary pages: the welcome bitmap down the left, the texts beside it.
            Dim left As Integer = 16
            If WelcomeBitmap IsNot Nothing Then
                g.DrawImage(WelcomeBitmap, 0, 0, 164, Height - ButtonAreaHeight)
                left = 180
            End If
            Dim textArea As New RectangleF(left, 60, Width - left - 16, Height - ButtonAreaHeight - 70)
            If mStep < 0 Then
                g.DrawString(Title, New Font(Font.FontFamily, 12, FontStyle.Bold), Brushes.Black, New RectangleF(left, 12, Width - left - 16, 46))
                g.DrawString(WelcomeText & Environment.NewLine & Environment.NewLine & "Click Next to continue.", Font, Brushes.Black, textArea)
            Else
                g.DrawString("Completing the " & Title, New Font(Font.FontFamily, 12, FontStyle.Bold), Brushes.Black, New RectangleF(left, 12, Width - left - 16, 46))
                g.DrawString(FinishSuccessText & Environment.NewLine & Environment.NewLine & FinishCloseText, Font, Brushes.Black, textArea)
            End If
        End If
        bold.Dispose()
    End Sub

End Class
