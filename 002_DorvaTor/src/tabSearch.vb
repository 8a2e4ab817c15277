''' <summary>
''' People search tab: hint text box, Go button and a tile list, handed to the tab framework through
''' TabPage.
''' </summary>
Public Class tabSearch
    Inherits tabTabBase

    Private mstrConnString As String

    Public Overrides ReadOnly Property [TabPage]() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return (tabMain)
        End Get
    End Property

    Private Sub txtGeneral_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Enter
        ' Some textboxes and combos
        ' change their text when
        ' selected.
        If txtSearch.Text = "Type a person's name to search..." Then
            ' The compared text must match the hint set on txtSearch in the designer exactly, or
            ' the hint stays in the box when it gets focus.
            txtSearch.Text = ""
        End If
        ClearStatusText()
    End Sub

    Private Sub ClearStatusText()
        ' General procedure to clear message from
        ' status bar or wizard text
        statusText.Text = ""
        ' The label carries an image, so it is hidden as well as emptied.
        statusText.Visible = False
    End Sub

    Dim m_blnDoneLoading As Boolean = False

    Public Sub New()

        InitializeComponent()

        Header.CenterText = "People Search"
        Footer.CenterText = "© Torsavex Software Development."

        tabMain.ContextMenuStrip = tabRightClick

        ' Set last on purpose. InitializeComponent assigns the hint text, which raises
        ' TextChanged, and this flag stops that from clearing the status bar during construction.
        m_blnDoneLoading = True
    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress

    End Sub

    Private Sub txtGeneral_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.Leave
        ClearStatusText()
    End Sub

    Private Sub txtGeneral_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' General procedure that removes any 
        ' message from the status strip when
        ' someone starts typing in the box.
        If m_blnDoneLoading Then
            ClearStatusText()
        End If
    End Sub


    Private Sub Print()

        ' This routine prints the form.

        'Display the screen Bounds for the form
        Dim screenBounds As Rectangle = MyBase.Bounds
        'Set up the DeskTop Bounds for the PrintPreviewDialog

        PrintPreviewDialog1.SetDesktopBounds(screenBounds.Left, screenBounds.Top, screenBounds.Width, screenBounds.Height)
        PrintPreviewDialog1.UseAntiAlias = True
        PrintPreviewDialog1.Document = PrintDocument1
        GridEXPrintDocument1.DocumentName = "Notes"
        'Wrap this in a Try Block because this has the potential to Throw an InvalidPrinterException
        'if PrintPreview is called and there is no Printer Installed / Setup, i.e. on a PC at Home
        Try
            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show("An error occurred while attempting to print: " & ex.Message, "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            PrintPreviewDialog1.Close()
        End Try
    End Sub

    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click

        Print()

    End Sub

    ''' <summary>
    ''' This tab has no card view, so CardView and DefaultView do nothing.
    ''' </summary>
    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()

    End Sub

    Public Overrides Sub DefaultView()

    End Sub

    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSearch.Click
        System.Text.RegularExpressions.Regex.Replace(txtSearch.Text, "[^0-9a-zA-Z]", " ")
    End Sub
End Class
