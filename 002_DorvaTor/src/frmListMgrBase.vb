''' <summary>
''' Base form for list screens. Toolbar buttons and context menu items route to the same overridable
''' methods, so a derived form overrides each action once. Most of these actions do nothing until
''' overridden.
''' </summary>
Public Class frmListMgrBase
    ' Base form for managing list of driver, vehicles, expense types, etc.

#Region " Variables "

    Private mstrPluralName As String
    Private mstrSingularName As String
    Private mstrSingularToPluralConversionChars As String
    Private mstrInitialTitleText As String
    ''' <summary>
    ''' Derived forms set this to IsDirty to get the save prompt on close.
    ''' </summary>
    Private m_dirtyState As Enumerations.DirtyState
    Private mobjCulture As Culture
    Private mstrDocumentName As String = ""

    ''' <summary>
    ''' An empty value means the list cannot be exported.
    ''' </summary>
    Private m_listSQL As String = ""
#End Region

#Region "Properties"
    '------------------------------------------------------------
    '   ListSQL
    '------------------------------------------------------------
    Friend Property ListSQL() As String
        Get
            Return m_listSQL
        End Get
        Set(ByVal Value As String)
            m_listSQL = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   DocumentName
    '------------------------------------------------------------
    Protected Property DocumentName() As String
        Get
            Return mstrDocumentName
        End Get
        Set(ByVal Value As String)
            mstrDocumentName = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   CultureObject
    '------------------------------------------------------------
    Protected ReadOnly Property CultureObject() As Culture
        Get
            Return mobjCulture
        End Get
    End Property

    '------------------------------------------------------------
    '   DirtyState
    '------------------------------------------------------------
    Protected Property DirtyState() As Enumerations.DirtyState
        Get
            Return Me.m_dirtyState
        End Get
        Set(ByVal Value As Enumerations.DirtyState)
            Me.m_dirtyState = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   InitialTitleText
    '------------------------------------------------------------
    Public Property InitialTitleText() As String
        Get
            Return Me.mstrInitialTitleText
        End Get
        Set(ByVal Value As String)
            Me.mstrInitialTitleText = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   PluralName
    '------------------------------------------------------------
    Public Property PluralName() As String
        Get
            Return mstrPluralName
        End Get
        Set(ByVal Value As String)
            mstrPluralName = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   SingularName
    '------------------------------------------------------------
    Public Property SingularName() As String
        Get
            Return mstrSingularName
        End Get
        Set(ByVal Value As String)
            mstrSingularName = Value
        End Set
    End Property

    '------------------------------------------------------------
    '   SingularToPluralConversionChars
    '------------------------------------------------------------
    Public Property SingularToPluralConversionChars() As String
        Get
            Return mstrSingularToPluralConversionChars
        End Get
        Set(ByVal Value As String)
            mstrSingularToPluralConversionChars = Value
        End Set
    End Property

#End Region


    Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The culture is needed by Form_Closing, which reads SuppressSaveWarnings from it.
    ''' </summary>
    Sub New(ByRef argCulture As Culture)
        InitializeComponent()
        Me.mobjCulture = argCulture
    End Sub


#Region "Methods"

    ''' <summary>
    ''' Provides an interface for editing the selected record from the list.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub EditRecord()
    End Sub

    ''' <summary>
    ''' Provides an interface for creating a new record in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub NewRecord()
    End Sub

    ''' <summary>
    ''' Provides an interface for deleting the selected record in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub DeleteRecord()
    End Sub

    ''' <summary>
    ''' Provides an interface for refreshing the records displayed in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub RefreshList()
    End Sub

    Friend Overridable Sub ExportList()

        ' With no ListSQL set, export does nothing and the cursor is never changed.
        If m_listSQL = "" Then Return

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The connection string comes from frmMain's culture object, not from this form's
        ' CultureObject.
        With New DorvaTor.ExcelListExporter(Me.m_listSQL, frmMain.objCulture.DatabaseConnString)

            .ExportSQLToExcel("Tahoma", _
                10, _
                .vbBlack, _
                True, _
                "Arial", _
                9, _
                .vbBlue, _
                "", _
                Me.Text, _
                Application.ProductName)

        End With

        ' The wait cursor is restored only after ExportSQLToExcel returns.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Shows a print preview of the list in classes derived from this one.
    ''' </summary>
    '''<exclude/>
    Friend Overridable Sub PrintList(ByVal argDocName As String)

        ' The preview opens with the same position and size as this form.
        With Me.Bounds
            Me.PrintPreviewDialog1.SetDesktopBounds(.Left, .Top, .Width, .Height)
        End With

        Me.PrintPreviewDialog1.UseAntiAlias = True
        ' The footer is fixed text, while the header and document name follow the argument.
        ' Through the toolbar and menu, that argument is DocumentName, which is empty unless a
        ' derived form sets it.
        Me.GridEXPrintDocument1.PageFooterCenter = "© Torsavex Software Development."
        Me.GridEXPrintDocument1.PageHeaderCenter = argDocName

        Me.GridEXPrintDocument1.DocumentName = argDocName
        ' Only InvalidPrinterException is caught here. Any other exception from the preview
        ' reaches the caller.
        Try
            Me.PrintPreviewDialog1.ShowDialog(Me)

        Catch ex As System.Drawing.Printing.InvalidPrinterException
            MessageBox.Show("An error occurred while attempting to print: " & ex.Message, "Printing Error", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.PrintPreviewDialog1.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Provides an interface for copying from the list in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub Copy()
    End Sub

    ''' <summary>
    ''' Provides an interface for pasting the list in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub Paste()
    End Sub


    ''' <summary>
    ''' Provides an interface for displaying the online help in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, takes no action by default.</remarks>
    '''<exclude/>
    Friend Overridable Sub ShowHelp()
    End Sub

    ''' <summary>
    ''' Form_Closing calls this with True when the user chooses to save. Overrides must save and
    ''' then close the form, because the close has already been cancelled.
    ''' </summary>
    Friend Overridable Sub SaveAllData(ByVal CloseFormAfterSave As Boolean)
    End Sub

    ''' <summary>
    ''' Provides an interface for displaying a pop-up menu upon the user's right-clicking on a
    ''' record in classes derived from this one.
    ''' </summary>
    ''' <remarks>This method, while virtual, returns False by default.</remarks>
    '''<exclude/>
    Friend Overridable Function DoRightClick() As Boolean
    End Function

#End Region

#Region " Event Handlers "

    Private Sub toolNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolNew.Click
        NewRecord()
    End Sub

    Private Sub toolOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolOpen.Click
        EditRecord()
    End Sub

    Private Sub buttonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDelete.Click
        DeleteRecord()
    End Sub

    Private Sub toolRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolRefresh.Click
        RefreshList()
    End Sub

    Private Sub toolPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPrint.Click
        PrintList(Me.DocumentName)
    End Sub

    Private Sub toolCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCopy.Click
        Copy()
    End Sub

    Private Sub toolPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolPaste.Click
        Paste()
    End Sub

    Private Sub toolHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolHelp.Click
        ShowHelp()
    End Sub

    Private Sub mnuOpenEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenEdit.Click
        EditRecord()
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        DeleteRecord()
    End Sub


    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        RefreshList()
    End Sub


    Private Sub PrintSListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintListToolStripMenuItem.Click
        PrintList(Me.DocumentName)
    End Sub

    Private Sub ExportListToExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportListToExcelToolStripMenuItem.Click
        ExportList()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Paste()
    End Sub

    Private Sub toolExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolExportToExcel.Click
        ExportList()
    End Sub

    ''' <summary>
    ''' Both conditions are always evaluated because this uses And, so SuppressSaveWarnings is read
    ''' on every close whatever the dirty state. The prompt appears only when the state is exactly
    ''' IsDirty and warnings are not suppressed.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Me.m_dirtyState = Enumerations.DirtyState.IsDirty And Not mobjCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this screen's data have not been saved.  " & _
                    "Do you wish to save your changes?", "Save Data", MessageBoxButtons.YesNoCancel, _
                    MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ' The close is cancelled before saving, so the override of SaveAllData(True)
                    ' is left to close the form itself. With the empty base SaveAllData, answering
                    ' Yes keeps the form open and saves nothing.
                    e.Cancel = True
                    SaveAllData(True)
                Case DialogResult.No
                    'Don't save the data and let the form close.
                Case DialogResult.Cancel
                    ' Cancel keeps the form open with the dirty state unchanged, so the prompt
                    ' returns on the next close.
                    e.Cancel = True
            End Select
        End If
    End Sub

    Private Sub rightClick_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles rightClick.Opening
        ' The base DoRightClick returns the default False, so the menu is suppressed unless a
        ' derived form overrides it and returns True.
        If Not DoRightClick() Then
            e.Cancel = True
        End If
    End Sub

#End Region


End Class
