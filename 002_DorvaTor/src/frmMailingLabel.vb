' Dialog for creating or editing a mailing-label template, made of page-layout numbers plus rich
' text holding merge-field placeholders. The constructor fills the controls from an existing label
' or seeds defaults for a new one, then sets mblnDoneLoading so that only later edits mark the
' form Dirty. Save validates the boxes and builds a SQL fragment: a SET ... WHERE clause when
' editing, a positional value list when creating. It hands that fragment to the label object. OK
' and the closing prompt both go through Save and then call RefreshMe on the object given to the
' constructor. Toolbar and menu handlers edit the rich text box, and they insert placeholders by
' putting them on the clipboard and pasting.
Imports System.ComponentModel

Public Class frmMailingLabel

    ''' <summary>
    ''' Label being edited. It starts as a fresh MailingLabel and is replaced by the caller's item
    ''' only in edit mode when an item is passed. Edit-mode Save writes the RTF into it and uses its
    ''' ObjectID for the WHERE clause.
    ''' </summary>
    Private m_objEditingLabelItem As New MailingLabel(frmMain.objCulture)
    ''' <summary>
    ''' False while the constructor fills the controls, so TextChanged events raised by PopulateData
    ''' or by the default text do not set Dirty.
    ''' </summary>
    Private mblnDoneLoading As Boolean = False
    ''' <summary>
    ''' Unsaved-changes flag read by Form_Closing. Any text change after loading sets it, and a
    ''' successful OK clears it.
    ''' </summary>
    Private Dirty As Boolean = False
    ''' <summary>
    ''' Object told to reload through RefreshMe after a successful save from OK or from the closing
    ''' prompt.
    ''' </summary>
    Private mobjRefreshableObject As IRefreshable
    Private m_strNewsletterFilename As String = ""

    ''' <summary>
    ''' The mode decides the setup. EditRecord loads argEditingItem if one is given, and NewRecord
    ''' seeds the category with "New Label" and focuses the editor. SetupCustomFieldsMenus runs
    ''' first, so menu captions are set in every mode. In edit mode with Nothing passed, the boxes
    ''' stay as designed and the default m_objEditingLabelItem remains.
    ''' </summary>
    Public Sub New(ByRef RefreshableItem As IRefreshable, _
    ByVal argMode As Enumerations.DialogMode, _
    Optional ByRef argEditingItem As MailingLabel = Nothing)

        MyBase.New(argMode, "Label")


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mobjRefreshableObject = RefreshableItem
        SetupCustomFieldsMenus()

        If argMode = Enumerations.DialogMode.EditRecord Then
            If argEditingItem IsNot Nothing Then
                ' PopulateData runs while mblnDoneLoading is still False, so filling the boxes
                ' does not mark the form dirty.
                PopulateData(argEditingItem)
                m_objEditingLabelItem = argEditingItem
            End If
            Me.Text = "Label Editor - " & txtCategory.Text
            lblStatusDescr.Text = "Make changes to this Label and click OK to save."

        ElseIf argMode = Enumerations.DialogMode.NewRecord Then
            lblStatusDescr.Text = "Enter the text for this new Label and click OK to save."
            txtCategory.Text = "New Label"
            richTextBox.Select()
        End If
        ' Only after this line do edits count as changes; moving it earlier would make every
        ' opened label prompt on close.
        mblnDoneLoading = True
        ' Enables dropping onto the editor; richTextBox_DragEnter decides which drops are
        ' accepted.
        richTextBox.AllowDrop = True
    End Sub

    ''' <summary>
    ''' The eight custom-field menu captions come from the culture object's CustomFields names. The
    ''' text inserted on click comes from EmailTemplate_DataFields.CustomFields by position, so
    ''' Text1 to Text5 map to indexes 0 to 4 and Date1 to Date3 to indexes 5 to 7.
    ''' </summary>
    Private Sub SetupCustomFieldsMenus()


        Text1ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Text1
        Text2ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Text2
        Text3ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Text3
        Text4ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Text4
        Text5ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Text5
        Date1ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Date1
        Date2ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Date2
        Date3ToolStripMenuItem.Text = frmMain.objCulture.CustomFields.Date3
    End Sub

    ''' <summary>
    ''' Copies each stored property into its box. The numeric layout values are assigned straight to
    ''' Text, relying on implicit conversion to string.
    ''' </summary>
    Private Sub PopulateData(ByRef argMailingLabel As MailingLabel)

        ' Assigning Rtf throws when the stored text is not valid RTF. The exception is swallowed,
        ' so the layout fields below still load and the editor keeps its previous content.
        Try
            richTextBox.Rtf = argMailingLabel.LabelText
        Catch ex As Exception

        End Try
       
        txtCategory.Text = argMailingLabel.ProductCategory
        txtDescription.Text = argMailingLabel.Description
        txtHorizontalPitch.Text = argMailingLabel.HorizPitch
        txtLabelHeight.Text = argMailingLabel.LabelHeight
        txtLabelWidth.Text = argMailingLabel.LabelWidth
        txtNumber.Text = argMailingLabel.ProductNumber
        txtNumCols.Text = argMailingLabel.NumCols
        txtNumRows.Text = argMailingLabel.NumRows
        txtSideMargin.Text = argMailingLabel.SideMargin
        txtTopMargin.Text = argMailingLabel.TopMargin
        txtType.Text = argMailingLabel.ProductType
        txtVerticalPitch.Text = argMailingLabel.VertPitch

    End Sub

    ''' <summary>
    ''' Dirty is cleared before Close so Form_Closing does not ask again, and RefreshMe runs after
    ''' the form closes. When Save returns False because a validation message was shown, the form
    ''' stays open and Dirty is unchanged.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Save() Then
            Dirty = False
            Me.Close()
            mobjRefreshableObject.RefreshMe()
        End If
    End Sub

    ''' <summary>
    ''' Category edits update the window title as the user types; for example, typing "Avery" gives
    ''' "Label Editor - Avery".
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCategory.TextChanged
        If mblnDoneLoading Then
            Dirty = True
        End If
        Me.Text = "Label Editor - " & txtCategory.Text
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If mblnDoneLoading Then
            Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' Covers the layout boxes and the rich text box. txtCategory is listed here too, so two
    ''' handlers respond to it, and both set the same flag.
    ''' </summary>
    Private Sub OtherTextboxesTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHorizontalPitch.TextChanged, txtLabelHeight.TextChanged, txtLabelWidth.TextChanged, txtNumCols.TextChanged, txtNumber.TextChanged, txtNumRows.TextChanged, txtSideMargin.TextChanged, txtTopMargin.TextChanged, txtType.TextChanged, txtVerticalPitch.TextChanged, txtCategory.TextChanged, richTextBox.TextChanged
        If mblnDoneLoading Then
            Dirty = True
        End If
    End Sub
    ''' <summary>
    ''' Returns True only through the label object's ReSave or Save. A failed check shows one
    ''' message, for the first bad field only, and falls through to the Boolean default of False. A
    ''' Nothing from NewMailingLabel ends the same way. Checks run in a fixed order: category, #
    ''' Across, # Down, height, width, side margin, top margin, horizontal pitch, vertical pitch.
    ''' </summary>
    Protected Overloads Overrides Function Save() As Boolean

        Dim objData As MailingLabel
        Dim strSQL As String

        If txtCategory.Text.Length = 0 Then
            MessageBox.Show("You must type a Category Name for a Label Template", "Category Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtNumCols.Text.Length = 0 Or Not IsNumeric(txtNumCols.Text) Then
            MessageBox.Show("# Across field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtNumRows.Text.Length = 0 Or Not IsNumeric(txtNumRows.Text) Then
            MessageBox.Show("# Down field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtLabelHeight.Text.Length = 0 Or Not IsNumeric(txtLabelHeight.Text) Then
            MessageBox.Show("Label Height field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtLabelWidth.Text.Length = 0 Or Not IsNumeric(txtLabelWidth.Text) Then
            MessageBox.Show("Label Width field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtSideMargin.Text.Length = 0 Or Not IsNumeric(txtSideMargin.Text) Then
            MessageBox.Show("Side Margin field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtTopMargin.Text.Length = 0 Or Not IsNumeric(txtTopMargin.Text) Then
            MessageBox.Show("Top Margin field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtHorizontalPitch.Text.Length = 0 Or Not IsNumeric(txtHorizontalPitch.Text) Then
            MessageBox.Show("Horizontal Pitch field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        ElseIf txtVerticalPitch.Text.Length = 0 Or Not IsNumeric(txtVerticalPitch.Text) Then
            MessageBox.Show("Vertical Pitch field must not be empty and must be a numeric entry", "Numeric Field Required", MessageBoxButtons.OK, MessageBoxIcon.Error)

        Else

            ' Double quotes in these four plain-text boxes become single quotes and are written
            ' back to the controls, so the user sees the change. The RTF text is not altered here
            ' and depends on SqlText alone.
            txtCategory.Text = txtCategory.Text.Replace(Chr(34), "'")
            txtDescription.Text = txtDescription.Text.Replace(Chr(34), "'")
            txtType.Text = txtType.Text.Replace(Chr(34), "'")
            txtNumber.Text = txtNumber.Text.Replace(Chr(34), "'")


            richTextBox.Text.TrimStart(" "c)
            richTextBox.Text.TrimEnd(" "c)

            ' The edit path updates the existing row by its ObjectID; any other mode creates a new
            ' record.
            If Mode = Enumerations.DialogMode.EditRecord Then
                ' LabelText is stored on the item before the statement is built, so the in-memory
                ' label matches what is written.
                m_objEditingLabelItem.LabelText = richTextBox.Rtf

                ' Text columns are wrapped in double quotes, with embedded quotes doubled by
                ' SqlText. Numbers go through SqlNumber, so the decimal separator is always a
                ' period. The page size is fixed at 8.5 by 11 in both branches, and the ID is
                ' quoted as well.
                strSQL = "SET ProductCategory = """ & SqlText(txtCategory.Text) & """, " & _
                "ProductNumber = """ & SqlText(txtNumber.Text) & """, " & _
                "LabelText = """ & SqlText(m_objEditingLabelItem.LabelText) & """, " & _
                "ProductType = """ & SqlText(txtType.Text) & """, " & _
                "Description = """ & SqlText(txtDescription.Text) & """, " & _
                "PageWidth = 8.5, " & _
                "PageHeight = 11, " & _
                "PageSideMargin = " & SqlNumber(txtSideMargin.Text) & ", " & _
                "PageTopMargin = " & SqlNumber(txtTopMargin.Text) & ", " & _
                "Width = " & SqlNumber(txtLabelWidth.Text) & ", " & _
                "Height = " & SqlNumber(txtLabelHeight.Text) & ", " & _
                "NumberAcross = " & SqlNumber(txtNumCols.Text) & ", " & _
                "NumberDown = " & SqlNumber(txtNumRows.Text) & ", " & _
                "VerticalPitch = " & SqlNumber(txtVerticalPitch.Text) & ", " & _
                "HorizontalPitch = " & SqlNumber(txtHorizontalPitch.Text) & " " & _
                "WHERE ID = """ & m_objEditingLabelItem.ObjectID & """"

                ' ReSave receives only the SET ... WHERE fragment; the statement verb and table
                ' name are not part of this string.
                Return m_objEditingLabelItem.ReSave(strSQL)

            Else
                ' NewMailingLabel copies the form into a new object. The value list below still
                ' reads from the controls, not from objData.
                objData = NewMailingLabel()
                If objData IsNot Nothing Then

                    ' Positional value list with no column names. It follows the same order as the
                    ' edit branch's SET clause, except that the RTF text moves from third place to
                    ' last. For example, # Across "3" and # Down "10" appear as 3, 10 right after
                    ' the label width and height.
                    strSQL = """" & SqlText(txtCategory.Text) & """, """ & _
                    SqlText(txtNumber.Text) & """, """ & _
                    SqlText(txtType.Text) & """, """ & _
                    SqlText(txtDescription.Text) & """, " & _
                    "8.5" & ", " & _
                    "11" & ", " & _
                    SqlNumber(txtSideMargin.Text) & ", " & _
                    SqlNumber(txtTopMargin.Text) & ", " & _
                    SqlNumber(txtLabelWidth.Text) & ", " & _
                    SqlNumber(txtLabelHeight.Text) & ", " & _
                    SqlNumber(txtNumCols.Text) & ", " & _
                    SqlNumber(txtNumRows.Text) & ", " & _
                    SqlNumber(txtVerticalPitch.Text) & ", " & _
                    SqlNumber(txtHorizontalPitch.Text) & ", """ & _
                    SqlText(richTextBox.Rtf) & """"


                    Return objData.Save(strSQL)

                End If
            End If

        End If


    End Function

    ''' <summary>
    ''' Doubles every double quote so the value stays inside a double-quoted literal; for example,
    ''' He said "hi" becomes He said ""hi"".
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return value.Replace(Chr(34), Chr(34) & Chr(34))
    End Function

    ''' <summary>
    ''' CDbl parses with the current culture, and the result is printed with the invariant culture.
    ''' In a culture with a comma decimal separator, "2,5" becomes 2.5. Save's IsNumeric checks run
    ''' before any call here.
    ''' </summary>
    Private Shared Function SqlNumber(ByVal value As String) As String
        Return CDbl(value).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Builds a label from the current controls with the fixed 8.5 by 11 page. Name joins the
    ''' category and the product number with a space, so category "Avery" and number "5160" give
    ''' "Avery 5160".
    ''' </summary>
    Private Function NewMailingLabel() As MailingLabel

        Dim objMailingLabel As New MailingLabel(frmMain.objCulture)

        objMailingLabel.Description = txtDescription.Text
        objMailingLabel.HorizPitch = txtHorizontalPitch.Text
        objMailingLabel.LabelHeight = txtLabelHeight.Text
        objMailingLabel.LabelText = richTextBox.Rtf
        objMailingLabel.LabelWidth = txtLabelWidth.Text
        objMailingLabel.NumCols = txtNumCols.Text
        objMailingLabel.NumRows = txtNumRows.Text
        objMailingLabel.PageHeight = 11
        objMailingLabel.PageWidth = 8.5
        objMailingLabel.ProductCategory = txtCategory.Text
        objMailingLabel.ProductNumber = txtNumber.Text
        objMailingLabel.ProductType = txtType.Text
        objMailingLabel.SideMargin = txtSideMargin.Text
        objMailingLabel.TopMargin = txtTopMargin.Text
        objMailingLabel.VertPitch = txtVerticalPitch.Text
        objMailingLabel.Name = txtCategory.Text & " " & txtNumber.Text

        Return objMailingLabel

    End Function

    ''' <summary>
    ''' This runs for Cancel, OK and the window's close box alike. Yes saves, refreshes the owner
    ''' and closes with OK, or keeps the form open when the save fails. No closes and discards the
    ''' edits. Cancel keeps the form open.
    ''' SuppressSaveWarnings skips the prompt, and unsaved edits are then dropped.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Dirty is already False after btnOK_Click's successful save, so closing through OK never
        ' reaches this prompt.
        If Dirty And Not DorvaTor.frmMain.objCulture.SuppressSaveWarnings Then
            Select Case MessageBox.Show("Changes to this Template have not been saved.  Do you wish to save your changes?", "Save Template", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case Windows.Forms.DialogResult.Yes
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    mobjRefreshableObject.RefreshMe()
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                Case Windows.Forms.DialogResult.No
                Case Windows.Forms.DialogResult.Cancel
                    e.Cancel = True
            End Select
        End If


    End Sub


    ''' <summary>
    ''' Opens frmDynamicFields without blocking, passing this form as its argument; the Customer
    ''' menu item below does the same.
    ''' </summary>
    Private Sub btnDynamicField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDynamicField.Click

        Dim frmNewDynamicField As frmDynamicFields

        frmNewDynamicField = New frmDynamicFields(Me)
        frmNewDynamicField.Show()
    End Sub

    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click

        Dim frmNewDynamicField As frmDynamicFields

        frmNewDynamicField = New frmDynamicFields(Me)
        frmNewDynamicField.Show()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each insert handler overwrites the clipboard with a placeholder string and pastes it. The
    ''' placeholder lands at the caret or replaces the current selection, and whatever the user had
    ''' copied is replaced. The client items use ClientDataFields indexes 0 to 11 in menu order;
    ''' index 12 belongs to the employer item at the end.
    ''' </summary>
    Private Sub FirstNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(0))
        richTextBox.Paste()
    End Sub

    Private Sub LastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(1))
        richTextBox.Paste()
    End Sub

    Private Sub LastNameFirstNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastNameFirstNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(2))
        richTextBox.Paste()
    End Sub

    Private Sub AddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(3))
        richTextBox.Paste()
    End Sub

    Private Sub Address2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(4))
        richTextBox.Paste()
    End Sub

    Private Sub EmailAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAddressToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(5))
        richTextBox.Paste()
    End Sub

    Private Sub TelephoneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(6))
        richTextBox.Paste()
    End Sub

    Private Sub CellularToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellularToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(7))
        richTextBox.Paste()
    End Sub

    Private Sub ProvinceStateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceStateToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(8))
        richTextBox.Paste()
    End Sub

    Private Sub CountryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(9))
        richTextBox.Paste()
    End Sub

    Private Sub PostCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostCodeToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(10))
        richTextBox.Paste()
    End Sub

    Private Sub CityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CityToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(11))
        richTextBox.Paste()
    End Sub

    ''' <summary>
    ''' Sender details use AppSettingsFields indexes 0 to 9 with the same clipboard-and-paste
    ''' method.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(0))
        richTextBox.Paste()
    End Sub

    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click

        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(1))
        richTextBox.Paste()
    End Sub

    Private Sub AddressToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(2))
        richTextBox.Paste()
    End Sub

    Private Sub CcityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CcityToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(3))
        richTextBox.Paste()
    End Sub

    Private Sub ProvinceStateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceStateToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(4))
        richTextBox.Paste()
    End Sub

    Private Sub CountryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(5))
        richTextBox.Paste()
    End Sub

    Private Sub PostCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostCodeToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(6))
        richTextBox.Paste()
    End Sub

    Private Sub TelephoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(7))
        richTextBox.Paste()
    End Sub

    Private Sub FaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaxToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(8))
        richTextBox.Paste()
    End Sub

    Private Sub CellularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellularToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(9))
        richTextBox.Paste()
    End Sub

    ''' <summary>
    ''' Toggles on the current Bold state by building a new Font from the selection's font with just
    ''' one style. SelectionFont is Nothing when the selection mixes fonts, and the handler then
    ''' does nothing.
    ''' </summary>
    Private Sub toolBold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolBold.Click
        If richTextBox.SelectionFont Is Nothing Then
            Exit Sub

        End If
        If richTextBox.SelectionFont.Bold Then
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Regular)

        Else
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Bold)
        End If

    End Sub

    ''' <summary>
    ''' Only drops carrying text are accepted, and only as a copy; everything else shows the no-drop
    ''' cursor.
    ''' </summary>
    Private Sub richTextBox_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles richTextBox.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If

    End Sub

    ''' <summary>
    ''' Keeps the checked states of the Bold, Underline and Italic buttons in step with the font at
    ''' the caret. A mixed-font selection has no SelectionFont, so the buttons keep their last
    ''' states.
    ''' </summary>
    Private Sub richTextBox_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles richTextBox.SelectionChanged
        If richTextBox.SelectionFont Is Nothing Then
            Exit Sub
        End If

        If richTextBox.SelectionFont.Bold Then
            toolBold.Checked = True
        Else
            toolBold.Checked = False
        End If

        If richTextBox.SelectionFont.Underline Then
            toolUnderline.Checked = True
        Else
            toolUnderline.Checked = False
        End If

        If richTextBox.SelectionFont.Italic Then
            toolItalics.Checked = True
        Else
            toolItalics.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the bold toggle, keyed on the Underline state.
    ''' </summary>
    Private Sub toolUnderline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolUnderline.Click

        If richTextBox.SelectionFont Is Nothing Then
            Exit Sub

        End If
        If richTextBox.SelectionFont.Underline Then
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Regular)
        Else
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Underline)
        End If
    End Sub

    ''' <summary>
    ''' Works the same way as the bold toggle, keyed on the Italic state.
    ''' </summary>
    Private Sub toolItalics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolItalics.Click
        If richTextBox.SelectionFont Is Nothing Then
            Exit Sub
        End If
        If richTextBox.SelectionFont.Italic Then
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Regular)
        Else
            richTextBox.SelectionFont = New Font(richTextBox.SelectionFont, FontStyle.Italic)
        End If
    End Sub

    ''' <summary>
    ''' The dialog's font replaces the selection's whole font, including its size and style, and is
    ''' applied only when the user confirms with OK.
    ''' </summary>
    Private Sub toolFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolFont.Click
        'Select a font for the label text using the standard font dialog box 
        If FontDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            richTextBox.SelectionFont = FontDialog1.Font


        End If

    End Sub

    ''' <summary>
    ''' Alignment applies to every paragraph the selection touches.
    ''' </summary>
    Private Sub toolAlignLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolAlignLeft.Click
        richTextBox.SelectionAlignment = HorizontalAlignment.Left
    End Sub

    Private Sub toolAlignmentCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolAlignmentCenter.Click
        richTextBox.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub toolAlignRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolAlignRight.Click
        richTextBox.SelectionAlignment = HorizontalAlignment.Right
    End Sub

    ''' <summary>
    ''' Undo and Redo use the rich text box's own history, which includes placeholders pasted by the
    ''' insert handlers.
    ''' </summary>
    Private Sub UndoTypingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoTypingToolStripMenuItem.Click
        richTextBox.Undo()
    End Sub

    Private Sub RedoTypingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoTypingToolStripMenuItem.Click
        richTextBox.Redo()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        richTextBox.Cut()
    End Sub

    Private Sub CopuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopuToolStripMenuItem.Click
        richTextBox.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        richTextBox.Paste()
    End Sub

    Private Sub UnselectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        richTextBox.DeselectAll()
    End Sub

    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        richTextBox.SelectAll()
    End Sub

    ''' <summary>
    ''' The long date uses OtherDataFields index 1, and the short date uses index 0.
    ''' </summary>
    Private Sub toolCurrentDateLong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCurrentDateLong.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.OtherDataFields(1))
        richTextBox.Paste()
    End Sub

    Private Sub toolCurrentDateShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCurrentDateShort.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.OtherDataFields(0))
        richTextBox.Paste()
    End Sub

    ''' <summary>
    ''' The index order matches the captions from SetupCustomFieldsMenus: Text1 to Text5 use
    ''' CustomFields indexes 0 to 4.
    ''' </summary>
    Private Sub Text1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(0))
        richTextBox.Paste()
    End Sub

    Private Sub Text2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(1))
        richTextBox.Paste()
    End Sub

    Private Sub Text3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text3ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(2))
        richTextBox.Paste()
    End Sub

    Private Sub Text4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text4ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(3))
        richTextBox.Paste()
    End Sub

    Private Sub Text5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text5ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(4))
        richTextBox.Paste()
    End Sub

    ''' <summary>
    ''' Date1 to Date3 use CustomFields indexes 5 to 7, after the five text fields.
    ''' </summary>
    Private Sub Date1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date1ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(5))
        richTextBox.Paste()
    End Sub

    Private Sub Date2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(6))
        richTextBox.Paste()
    End Sub

    Private Sub Date3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date3ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(7))
        richTextBox.Paste()
    End Sub

    ''' <summary>
    ''' The employer/company item uses ClientDataFields index 12, the one index not used by the
    ''' client menu items above.
    ''' </summary>
    Private Sub EmployerCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployerCompanyToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(12))
        richTextBox.Paste()
    End Sub
End Class
