Imports System.Data.OleDb

Public Class tabNotes
    Inherits tabTabBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Assigns the connection string before InitializeTab because InitializeTab reads it to open
    ''' the database, and only then sets the loading flag so that edits made while filling the
    ''' controls are not treated as user edits.
    ''' </summary>
    Public Sub New(ByVal DatabaseConnectionString As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Header.CenterText = "Notes"
        Footer.CenterText = "© Torsavex Software Development."

        'add context menu strip support for tab
        tabMain.ContextMenuStrip = tabRightClick

        mstrConnString = DatabaseConnectionString
        InitializeTab()

        'set flag that we are done loading because some procedures called when form is loading are the 
        'same as the user sub procedures that track when we should be prompting the user about saving/discarding unsaved data
        m_blnDoneLoading = True
    End Sub

#End Region

#Region " Private Declarations "

    Private mstrConnString As String
    Private Const TABSAVEMESSAGE As String = "Notes Saved"
    Private Const TABERRORMESSAGE As String = "Error: "
    ''' <summary>
    ''' Stays False while the constructor fills the text boxes, so the TextChanged handlers skip
    ''' clearing the status label during loading.
    ''' </summary>
    Private m_blnDoneLoading As Boolean = False
#End Region

#Region " Properties "

    ''' <summary>
    ''' Hands the host the tabMain page, which carries this tab's controls and its right-click menu.
    ''' </summary>
    Public Overrides ReadOnly Property TabPage() As Janus.Windows.UI.Tab.UITabPage
        Get
            Return tabMain
        End Get
    End Property

#End Region

#Region " Event Handlers "

    Private Sub txtGeneral_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGeneral.Enter
        ' The placeholder is removed only when the text matches it exactly, so any real note, even
        ' one that starts with the same words, is kept on focus.
        If txtGeneral.Text = "Type some general notes here..." Then
            txtGeneral.Text = ""
        End If
        ClearStatusText()
    End Sub

    Private Sub txtDetails_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetails.Enter
        If txtDetails.Text = "More detailed notes can go here..." Then
            txtDetails.Text = ""
        End If
        ClearStatusText()
    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Both the public entry point and the toolbar Save button go through here, so both run the
    ''' same Save routine.
    ''' </summary>
    Public Overrides Sub SaveTab()
        Save()
    End Sub
#End Region

#Region " Private Methods "

    ''' <summary>
    ''' Hides the status label, so a "Notes Saved" or error message disappears as soon as the user
    ''' focuses, leaves or edits a field.
    ''' </summary>
    Private Sub ClearStatusText()
        statusText.Text = ""
        statusText.Visible = False
    End Sub

    Private Function EscapeSqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        ' Doubles each double quote so that it reads back as one quote inside the double-quoted
        ' SQL literals built in Save; for example, He said "hi" becomes He said ""hi"". A Nothing
        ' value becomes an empty literal.
        Return value.Replace("""", """""")
    End Function

    Private Sub Save()
        Dim strSqlQuery As String
        Dim daAccess As DataAccess
        daAccess = New DataAccess(mstrConnString)

        Try
            'This function saves the database with the form's current settings 
            strSqlQuery = "UPDATE PROJECT SET PROJECT.ProjectName = """ & EscapeSqlText(txtProjectName.Text) & """, " & _
                "PROJECT.ProjectDescr = """ & EscapeSqlText(txtGeneral.Text) & """, " & _
                "PROJECT.ProjectNotes = """ & EscapeSqlText(txtDetails.Text) & """ " & _
                "WHERE PROJECT.IsDefault = True;"
            ' Whatever this call returns is ignored, so the label reports success unless the call
            ' throws, and a thrown error goes to the Catch block instead.
            daAccess.blnExecuteSQL(strSqlQuery, False)
            statusText.Visible = True
            statusText.Text = TABSAVEMESSAGE
        Catch ex As Exception
            MessageBox.Show("An error occurred while saving the Notes information.", "Save Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            statusText.Visible = True
            statusText.Text = "Error: Could not save Notes information"
        Finally
            ' Runs whether or not the update succeeded, so the DataAccess object is closed on both
            ' paths.
            daAccess.Close()
            daAccess = Nothing
        End Try
    End Sub

    Private Sub InitializeTab()

        'Initialize form - open recordset to hold control values
        Dim daAccess As DataAccess
        Dim drNotes As OleDbDataReader

        daAccess = New DataAccess(mstrConnString)
        ' Reads the project row flagged IsDefault, the same row that Save later updates.
        drNotes = daAccess.blnExecuteSQL("SELECT * FROM PROJECT WHERE PROJECT.IsDefault = True", False)

        ' With no reader, the connection is closed and the controls keep whatever text the
        ' designer gave them.
        If drNotes Is Nothing Then
            daAccess.Close()
            daAccess = Nothing
            Exit Sub
        End If

        Try
            ' Each row that is read overwrites the controls, so if several rows are flagged
            ' default, the last one wins. If no row matches, nothing changes.
            While drNotes.Read()
                lblTitle.Text = "Notes - " & drNotes("ProjectName").ToString()
                txtProjectName.Text = drNotes("ProjectName").ToString()
                txtGeneral.Text = drNotes("ProjectDescr").ToString()
                txtDetails.Text = drNotes("ProjectNotes").ToString()
            End While
        Finally
            drNotes.Close()
            drNotes = Nothing

            daAccess.Close()
            daAccess = Nothing
        End Try
    End Sub

    Private Sub txtDetails_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetails.Leave
        ClearStatusText()
    End Sub

    Private Sub txtDetails_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDetails.TextChanged
        ' The guard lets loading-time text changes pass without touching the status label, while
        ' later typing clears it.
        If m_blnDoneLoading = True Then
            ClearStatusText()
        End If
    End Sub

    Private Sub txtGeneral_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGeneral.Leave
        ClearStatusText()
    End Sub

    Private Sub txtGeneral_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtGeneral.TextChanged
        If m_blnDoneLoading = True Then
            ClearStatusText()
        End If
    End Sub

    Private Sub toolSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolSave.Click
        Me.SaveTab()
    End Sub

    Private Sub txtProjectName_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjectName.Enter
        If txtProjectName.Text = "Description" Then
            txtProjectName.Text = ""
        End If
        ClearStatusText()
    End Sub

    Private Sub txtProjectName_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjectName.Leave
        ClearStatusText()
    End Sub

    Private Sub txtProjectName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProjectName.TextChanged
        ' Has no loading guard, so the title also follows the name that InitializeTab loads.
        lblTitle.Text = "Notes - " & txtProjectName.Text
    End Sub

    Private Sub Print()
        'print report

        ' Set the size of PreviewDialog to the size of the form.
        PrintPreviewDialog1.SetDesktopBounds(Me.Bounds.Left, Me.Bounds.Top, Me.Bounds.Width, Me.Bounds.Height)

        ' set the preview dialog to the document to print.  
        PrintPreviewDialog1.UseAntiAlias = True
        PrintPreviewDialog1.Document = PrintDocument1

        GridEXPrintDocument1.DocumentName = "Notes"
        ' Call ShowDialog passing the owner using the Me property.
        Try
            ' Only InvalidPrinterException is caught here, and any other error from the dialog
            ' goes up to the caller.
            PrintPreviewDialog1.ShowDialog(Me)
        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show("An error occurred while attempting to print: " & ex.Message, "Printing Error", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Exclamation)
            PrintPreviewDialog1.Close()
        End Try
    End Sub

#End Region

    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click
        Print()
    End Sub

    'what is left to print: the name, the general notes and the details
    Private mstrTextToPrint As String

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Rebuilds the full text at the start of each print run, so the preview's rendering and a
        ' later print from the preview both begin from the first character.
        mstrTextToPrint = txtProjectName.Text & vbCrLf & vbCrLf & txtGeneral.Text & vbCrLf & vbCrLf & txtDetails.Text
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        'each page takes as much of the text as fits inside its margins, the rest goes on the next page
        Dim intChars, intLines As Integer
        ' Reports in intChars how many characters fit inside the page margins. For example, with
        ' 5000 characters of which 1800 fit, the first page draws 1800 characters and leaves 3200
        ' for the next page.
        e.Graphics.MeasureString(mstrTextToPrint, txtDetails.Font, e.MarginBounds.Size, StringFormat.GenericTypographic, intChars, intLines)
        e.Graphics.DrawString(mstrTextToPrint.Substring(0, intChars), txtDetails.Font, Brushes.Black, e.MarginBounds, StringFormat.GenericTypographic)
        mstrTextToPrint = mstrTextToPrint.Substring(intChars)
        ' Requests another page only while text remains and the last page actually placed
        ' characters, so text that can't fit at all ends the job instead of producing blank pages
        ' forever.
        e.HasMorePages = intChars > 0 And mstrTextToPrint.Length > 0
    End Sub

#Region "Common Method/Functions"
    ''' <summary>
    ''' Reports that this tab has no card view, and CardView and DefaultView below take no action.
    ''' </summary>
    Public Overrides ReadOnly Property CardViewImplemented() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Sub CardView()
        'not implemented
    End Sub

    Public Overrides Sub DefaultView()
        'uses default view
    End Sub
#End Region
End Class
