''' <summary>
''' A tab page hosts an embedded web browser with back, forward, refresh and stop buttons, a
''' progress bar and a status label, and hands its page to callers through the overridden TabPage
''' property. The URL constructor navigates at once. The parameterless constructor only enables this
''' control, its page and the main form's tab. Card view is reported as not implemented, and both
''' view methods do nothing.
''' </summary>
Public Class tabStartPage
    Inherits tabTabBase

    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
        tabMain.ContextMenuStrip = tabRightClick

        'set the control and tab to enabled
        Me.Enabled = True
        Me.tabMain.Enabled = True
        Me.TabPage.Enabled = True
        frmMain.tabMain.Enabled = True

    End Sub

    Public Sub New(ByVal argWebsiteURL As String)
        InitializeComponent()
        tabMain.ContextMenuStrip = tabRightClick
        Call LoadStartPage(argWebsiteURL)
    End Sub

    Private Sub LoadStartPage(ByVal argStartPage As String)
        Try
            ' A relative or malformed string makes the Uri constructor throw, and the empty Catch
            ' swallows that error, so construction still succeeds with no navigation.
            Me.webBrowser.Url = New System.Uri(argStartPage, System.UriKind.Absolute)
        Catch ex As Exception

        End Try

    End Sub

    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()

    End Sub

    Public Overrides Sub DefaultView()

    End Sub

    Private Sub toolBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolBack.Click
        webBrowser.GoBack()
    End Sub

    Private Sub toolForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolForward.Click
        webBrowser.GoForward()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolRefresh.Click
        webBrowser.Refresh()
    End Sub

    Private Sub toolStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles toolStop.Click
        webBrowser.Stop()
    End Sub

    Private Sub webBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles webBrowser.DocumentCompleted
        ' The bar is emptied when a document finishes, rather than being left at its last value.
        progressBar.Value = 0
    End Sub

    Private Sub webBrowser_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles webBrowser.ProgressChanged

        ' With a zero maximum the division would give NaN or infinity, which CInt cannot convert.
        If e.MaximumProgress = 0 Then
            progressBar.Value = 0
        ElseIf (CType(e.CurrentProgress, Double) / CType(e.MaximumProgress, Double) * 100) > 100 Then
            progressBar.Value = 100
        ElseIf (CType(e.CurrentProgress, Double) / CType(e.MaximumProgress, Double) * 100) < 0 Then
            progressBar.Value = 0
        Else
            ' For example, 37 of 80 gives 46.25, and CInt rounds that to 46.
            progressBar.Value = CInt(CType(e.CurrentProgress, Double) / CType(e.MaximumProgress, Double) * 100)
        End If
    End Sub

    Private Sub webBrowser_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles webBrowser.StatusTextChanged
        ' The label mirrors whatever status text the browser reports, which need not be the loaded
        ' page's URL.
        lblURL.Text = webBrowser.StatusText
    End Sub

End Class
