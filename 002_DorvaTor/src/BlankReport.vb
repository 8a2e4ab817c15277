''' <summary>
''' Prints a list of HTML strings as a report, one detail section per string. FetchData and
''' Detail1_Format share the index i: FetchData ends the data once i passes the last item, and
''' Detail1_Format loads item i into txtPageText, advances i and breaks the page after it.
''' </summary>
Public Class BlankReport
    Inherits DataDynamics.ActiveReports.ActiveReport3
    Private m_strHTMLPages As ArrayList
    Private i As Integer = 0

    Public Sub New(ByVal argPages As ArrayList)
        InitializeComponent()
        Me.m_strHTMLPages = argPages
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub BlankReport_FetchData(ByVal sender As Object, ByVal eArgs As DataDynamics.ActiveReports.ActiveReport3.FetchEventArgs) Handles Me.FetchData
        ' With three pages, data ends when i reaches 3.
        eArgs.EOF = (i > m_strHTMLPages.Count - 1)
    End Sub

    Private Sub Detail1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail1.Format
        ' A Nothing entry is overwritten in the list itself with an empty string.
        If (Me.m_strHTMLPages(i) Is Nothing) Then
            Me.m_strHTMLPages(i) = ""
        End If
        Try
            Me.txtPageText.Html = CStr(Me.m_strHTMLPages(i))

        Catch ex As System.Exception
            ' A failed page is skipped without setting NewPage.
            MessageBox.Show("Error: " & Err.Description, "HTML Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            i = i + 1
            Exit Sub
        End Try
        ' The index advances after the HTML has been assigned, or after a failed page is skipped.
        i = i + 1
        Me.Detail1.NewPage = DataDynamics.ActiveReports.NewPage.After
    End Sub
End Class
