Imports Microsoft.ConsultingServices.HtmlEditor
Imports System.Web
Imports System.Windows.Forms
Imports System.Web.Mail
Imports Microsoft.Office.Interop
Imports System.ComponentModel

Partial Public Class frmEmailTemplate
    Inherits DorvaTor.dlgBaseDialog

#Region "Member Variables"
#End Region
#Region "Overriden Methods"
    ''' <summary>
    ''' Validates the name and subject, normalises quote characters, then either rewrites the record
    ''' being edited or builds and stores a new one, choosing email template or newsletter by the
    ''' MODEEMAILTEMPLATE and MODENEWSLETTER flags. The result is whatever ReSave or Save returns.
    ''' Every path that ends without a Return, such as a failed check or neither mode flag being
    ''' set, yields the Boolean default False, which Form_Closing treats as a failed save.
    ''' </summary>
    Protected Overrides Function Save() As Boolean

        ' The name is checked before the subject, so when both are empty only the name message
        ' appears and the user fixes one field per attempt. Only a length of zero fails, so a name
        ' made only of spaces passes this check.
        If txtName.Text.Length = 0 Then
            ' The wording of the message follows the mode flag. If neither flag is set, no message
            ' is shown, but the method still returns False.
            If MODEEMAILTEMPLATE Then
                MessageBox.Show("You must type a Name for an Email Template", "Name Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf MODENEWSLETTER = True Then
                MessageBox.Show("You must type a Name for a Newsletter", "Name Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            '------------------------------------------
            ' Make sure that there is a Subject
            '------------------------------------------
        ElseIf txtEmailSubject.Text.Length = 0 Then
            ' This is the same mode-dependent message as for the name. It is reached only when a
            ' name is present.
            If MODEEMAILTEMPLATE = True Then
                MessageBox.Show("You must type a Subject for an Email Template", "Subject Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ElseIf MODENEWSLETTER = True Then
                MessageBox.Show("You must type a Subject for a Newsletter", "Subject Required", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            '------------------------------------------
            ' Replace " characters with ' characters for all text boxes
            '------------------------------------------
            txtEmailSubject.Text = txtEmailSubject.Text.Replace(Chr(34).ToString, "'")
         ' Each value is later wrapped in double quotes inside the text passed to ReSave or Save,
         ' so a literal double quote would end that value early. Swapping it for an apostrophe
         ' keeps the field whole; for example, a description of Spring "sale" is stored as Spring
         ' 'sale'. The subject, description and name text boxes are all rewritten, so the user
         ' also sees the change.
         txtDescription.Text = txtDescription.Text.Replace(Chr(34).ToString, "'")
            txtName.Text = txtName.Text.Replace(Chr(34).ToString, "'")
            '------------------------------------------
            ' Save the template
            '------------------------------------------
            If Mode = Enumerations.DialogMode.EditRecord Then
                ' In edit mode the encoded editor HTML is first stored on the item, so the SET
                ' text below reads it back from DocumentHTML. HtmlEncode turns angle brackets,
                ' ampersands and double quotes into entities, so the markup cannot end the quoted
                ' value; for example <b>"Hi"</b> becomes &lt;b&gt;&quot;Hi&quot;&lt;/b&gt;.
                If MODEEMAILTEMPLATE Then
                    m_objEditingEmailItem.DocumentHTML = HttpUtility.HtmlEncode(htmlEditor.InnerHtml)
                    ' The clause assigns each column from the form and limits the change to the
                    ' row whose ID equals the item's ObjectID. The group ID is taken from
                    ' mobjTemplateGroups at the combobox's SelectedIndex, so that list and the
                    ' combobox items must stay in the same order, and a group must be selected
                    ' (SelectedIndex is -1 when none is). UseHTML is concatenated unquoted, so a
                    ' checked option contributes UseHTML=True.
                    Return m_objEditingEmailItem.ReSave("SET TemplateName = """ & txtName.Text & """, " & _
                                            "TemplateTypeID = """ & mobjTemplateGroups(cboGroup.SelectedIndex).ToString & """, " & _
                                         "TemplateDescr = """ & txtDescription.Text & """, " & _
                                         "DocumentHTML = """ & m_objEditingEmailItem.DocumentHTML & """, " & _
                                         "UseHTML=" & optUseHTML.Checked & _
              ", Subject=""" & txtEmailSubject.Text & """ WHERE ID = """ & m_objEditingEmailItem.ObjectID & """")
                ElseIf MODENEWSLETTER = True Then
                    m_objEditingNewsletterItem.DocumentHTML = HttpUtility.HtmlEncode(htmlEditor.InnerHtml)
                    ' Newsletter edits write the same columns as email templates except
                    ' TemplateTypeID; no group value is written for newsletters.
                    Return m_objEditingNewsletterItem.ReSave("SET TemplateName = """ & txtName.Text & """, " & _
                                                               "TemplateDescr = """ & txtDescription.Text & """, " & _
                                                               "DocumentHTML = """ & m_objEditingNewsletterItem.DocumentHTML & """, " & _
                                                               "UseHTML=" & optUseHTML.Checked & _
              ", Subject=""" & txtEmailSubject.Text & """ WHERE ID = """ & m_objEditingNewsletterItem.ObjectID & """")
                End If
            Else
                ' For a new record, NewTemplate first snapshots the form into an object. The value
                ' list mixes that object (DocumentHTML, UseHTML, StyleID, Subject) with the text
                ' boxes (name, description). The order is positional: name, description, group,
                ' HTML, UseHTML, style, subject. StyleID is always empty from NewTemplate, giving
                ' a pair of empty quotes in that slot.
                If MODEEMAILTEMPLATE Then
                    Dim objTemplate As EmailTemplate = NewTemplate()
                    If objTemplate Is Nothing = False Then
                        Return objTemplate.Save("""" & txtName.Text & """, """ & txtDescription.Text & """, """ & mobjTemplateGroups(cboGroup.SelectedIndex).ToString & """, """ & objTemplate.DocumentHTML & """, " & objTemplate.UseHTML & ", """ & objTemplate.StyleID & """, """ & objTemplate.Subject & """")
                    End If
                ElseIf MODENEWSLETTER Then
                    ' The newsletter value list is the email one minus the group slot: name,
                    ' description, HTML, UseHTML, style, subject.
                    Dim objTemplate As NewsletterTemplate = NewNewsletterTemplate()
                    If objTemplate Is Nothing = False Then
                        Return objTemplate.Save("""" & txtName.Text & """, """ & txtDescription.Text & """, """ & objTemplate.DocumentHTML & """, " & objTemplate.UseHTML & ", """ & objTemplate.StyleID & """, """ & objTemplate.Subject & """")
                    End If
                End If
            End If

        End If

    End Function

#End Region
#Region "Controlling the Editing of an Existing Template"
#Region "New Template Classes"
    ''' <summary>
    ''' Copies the current form state into a fresh EmailTemplate built with the shared culture
    ''' settings from frmMain. Save calls this only after the quote replacement, so the name,
    ''' description and subject it copies already contain apostrophes in place of double quotes.
    ''' Every template made here gets the UserDefined type and an empty StyleID.
    ''' </summary>
    Private Function NewTemplate() As EmailTemplate
        Dim objTemplate As EmailTemplate = New EmailTemplate(frmMain.objCulture)
        objTemplate.DocumentHTML = HttpUtility.HtmlEncode(htmlEditor.InnerHtml)
        objTemplate.Description = txtDescription.Text
        objTemplate.UseHTML = optUseHTML.Checked
        objTemplate.Type = EmailTemplateType.UserDefined

        objTemplate.Name = txtName.Text
        objTemplate.Subject = txtEmailSubject.Text
        objTemplate.StyleID = ""
        Return objTemplate
    End Function
    ''' <summary>
    ''' Builds the same snapshot as NewTemplate, but for a newsletter. A NewsletterTemplate gets no
    ''' Type or group, which matches the shorter value list Save builds for it.
    ''' </summary>
    Private Function NewNewsletterTemplate() As NewsletterTemplate
        Dim objTemplate As NewsletterTemplate = New NewsletterTemplate(frmMain.objCulture)
        objTemplate.DocumentHTML = HttpUtility.HtmlEncode(htmlEditor.InnerHtml)
        objTemplate.Description = txtDescription.Text
        objTemplate.UseHTML = optUseHTML.Checked
        objTemplate.Name = txtName.Text
        objTemplate.Subject = txtEmailSubject.Text
        objTemplate.StyleID = ""
        Return objTemplate
    End Function
#End Region

#End Region
#Region "Prompting to Save Changes to an Existing Template when Closing"
    ''' <summary>
    ''' Runs whenever the form is about to close, including through btnCancel_Click. The prompt
    ''' appears only when Dirty is set and the culture settings do not suppress save warnings;
    ''' otherwise the form closes without saving.
    ''' </summary>
    Private Sub Form_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        If Dirty And (frmMain.objCulture.SuppressSaveWarnings = False) Then
            Select Case MessageBox.Show("Changes to this Template have not been saved.  Do you wish to save your changes?", "Save Template", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Case DialogResult.Yes
                    ' A failed Save, for example because the name is empty, cancels the close. The
                    ' user can then correct the field named in the validation message instead of
                    ' losing the edit.
                    If Not Save() Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' After a successful save, the object this dialog refreshes is told to reload,
                    ' and the dialog result is set to OK so the caller can tell that a record was
                    ' written.
                    mobjRefreshableObject.RefreshMe()
                    DialogResult = Windows.Forms.DialogResult.OK
                Case DialogResult.No
                    'Do Nothing
                Case DialogResult.Cancel
                    ' Cancel keeps the form open with the edits untouched and Dirty still set.
                    e.Cancel = True
            End Select
        End If

    End Sub
#End Region

#Region "htmlEditor Events"
#Region "Menus and ToolBars"

#Region "Dynamic Fields"
    ''' <summary>
    ''' Opens the dynamic field picker with this form as its constructor argument. Show, rather than
    ''' ShowDialog, leaves this form usable while the picker is open.
    ''' </summary>
    Private Sub btnDynamicField_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDynamicField.Click
        Dim frmDynamicFieldPicker As New frmDynamicFields(Me)
        frmDynamicFieldPicker.Show()
    End Sub
#End Region
#Region "Drag and Drop"
    ''' <summary>
    ''' Only drags carrying text are accepted, shown as a copy. Any other data gets the no-drop
    ''' effect, so it cannot be dropped into the template.
    ''' </summary>
    Private Sub htmlEditor_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles htmlEditor.DragEnter
        If e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
#End Region
#Region "Template Properties"
    ''' <summary>
    ''' Lets the user pick the body background colour; nothing changes if the dialog is cancelled.
    ''' Focus goes back to the editor either way, so typing can continue at once.
    ''' </summary>
    Private Sub TemplatePropertiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim colorPicker As New ColorDialog
        If colorPicker.ShowDialog() = DialogResult.OK Then
            htmlEditor.BodyBackColor = colorPicker.Color
        End If
        htmlEditor.Focus()
    End Sub
    ''' <summary>
    ''' Uses the same pattern as the background colour handler, but sets the body text colour
    ''' instead.
    ''' </summary>
    Private Sub ForegroundColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ForegroundColorToolStripMenuItem.Click
        Dim colorPicker As New ColorDialog
        If colorPicker.ShowDialog() = DialogResult.OK Then
            htmlEditor.BodyForeColor = colorPicker.Color
        End If
        htmlEditor.Focus()
    End Sub
    ''' <summary>
    ''' Opens the same modeless picker as btnDynamicField_Click.
    ''' </summary>
    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        Dim frmDynamicFieldPicker As New frmDynamicFields(Me)
        frmDynamicFieldPicker.Show()
    End Sub
#End Region
#Region "File Menu"
    ''' <summary>
    ''' Uses the editor's own file prompt to load HTML, then returns focus to the editor.
    ''' </summary>
    Private Sub OpenHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenHTMLToolStripMenuItem.Click
        htmlEditor.OpenFilePrompt()
        htmlEditor.Focus()
    End Sub
    ''' <summary>
    ''' Uses the editor's own prompt to write the current document out to a file.
    ''' </summary>
    Private Sub SaveAsHTMLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsHTMLToolStripMenuItem.Click
        htmlEditor.SaveFilePrompt()
        htmlEditor.Focus()
    End Sub
    ''' <summary>
    ''' Close raises Form_Closing, so unsaved changes still go through the save prompt.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
#End Region
#Region "Preview by File"
    Private Sub InWebBrowserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InWebBrowserToolStripMenuItem.Click
        ' The temp folder from the culture settings is created on first use. WriteAllText with
        ' append False overwrites any earlier preview.html, so each preview holds the current
        ' document. The full DocumentHtml, not the encoded form used by Save, is written and then
        ' passed to FileIO.OpenWithDesktop.
        If My.Computer.FileSystem.DirectoryExists(frmMain.objCulture.TempFileLocation) = False Then My.Computer.FileSystem.CreateDirectory(frmMain.objCulture.TempFileLocation)
        My.Computer.FileSystem.WriteAllText(frmMain.objCulture.TempFileLocation & "\preview.html", htmlEditor.DocumentHtml, False)
        FileIO.OpenWithDesktop(frmMain.objCulture.TempFileLocation & "\preview.html")
    End Sub
#End Region

#Region "Send Test Email"
    Private Sub SendTestEmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SendTestEmailToolStripMenuItem.Click
        ' The menu path always uses the culture's default subject. btnSendTestEmail_Click, by
        ' contrast, uses the item's own subject when one is set.
        SendTestEmail(frmMain.objCulture.EmailSubjectDefault)
    End Sub
#End Region
#Region "Colors"
#Region "Background Color"
    ''' <summary>
    ''' Sets the body background colour just as TemplatePropertiesToolStripMenuItem_Click does; a
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Private Sub BackgroundColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BackgroundColorToolStripMenuItem.Click
        Dim colorPicker As New ColorDialog
        If colorPicker.ShowDialog() = DialogResult.OK Then
            htmlEditor.BodyBackColor = colorPicker.Color
        End If
        htmlEditor.Focus()
    End Sub
#End Region
#End Region
#End Region
#Region "Custom Functions"
#Region "Email Templates: Sending a Test Email"
    Private Sub btnSendTestEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendTestEmail.Click
        If MODEEMAILTEMPLATE Then
            ' IIf falls back to the default subject when the stored Subject is empty. The subject
            ' is read from the item being edited, not from txtEmailSubject, so the value used is
            ' whatever the item currently holds.
            SendTestEmail(IIf(m_objEditingEmailItem.Subject = "", frmMain.objCulture.EmailSubjectDefault, m_objEditingEmailItem.Subject))
        ElseIf MODENEWSLETTER Then
            SendTestEmail(IIf(m_objEditingNewsletterItem.Subject = "", frmMain.objCulture.EmailSubjectDefault, m_objEditingNewsletterItem.Subject))
        End If


    End Sub
    ''' <summary>
    ''' Builds a test message whose body depends on the item's UseHTML flag, which
    ''' optUsePlainText_CheckedChanged keeps in step with the radio buttons. The message goes to a
    ''' fixed recipient with the user's own address as sender, then is handed to the send route
    ''' chosen in the culture settings.
    ''' </summary>
    Private Sub SendTestEmail(ByVal arg_Subject As String)
        Dim objEmail As EmailMessage
        objEmail = Nothing
        If MODEEMAILTEMPLATE Then
            ' HTML mode sends the full document markup and marks the message as HTML. Plain mode
            ' sends InnerText, which keeps only the visible text; for example <p>Hello
            ' <b>World</b></p> becomes Hello World.
            If m_objEditingEmailItem.UseHTML Then
                objEmail = New EmailMessage(arg_Subject, "yourcustomerhere@emailaddress.com", frmMain.objCulture.UserEmail, htmlEditor.DocumentHtml, True)
                objEmail.IsHTMLEmail = True
            Else
                objEmail = New EmailMessage(arg_Subject, "yourcustomerhere@emailaddress.com", frmMain.objCulture.UserEmail, htmlEditor.InnerText, False)
                objEmail.IsHTMLEmail = False
            End If
        ElseIf MODENEWSLETTER Then
            ' Newsletters use the same body choice as email templates, driven by the newsletter
            ' item's UseHTML flag.
            If m_objEditingNewsletterItem.UseHTML Then
                objEmail = New EmailMessage(arg_Subject, "yourcustomerhere@emailaddress.com", frmMain.objCulture.UserEmail, htmlEditor.DocumentHtml, True)
                objEmail.IsHTMLEmail = True
            Else
                objEmail = New EmailMessage(arg_Subject, "yourcustomerhere@emailaddress.com", frmMain.objCulture.UserEmail, htmlEditor.InnerText, False)
                objEmail.IsHTMLEmail = False
            End If
        End If
        ' Each send route is called with fixed arguments. The Other route has no action, so the
        ' message is built but nothing is opened.
        Select Case frmMain.objCulture.MailSendMethod
            Case Enumerations.MailSendMethod.Outlook
                objEmail.OpenInOutlook(False)
            Case Enumerations.MailSendMethod.SMTP
                objEmail.OpenNewWebMessage("", "")
            Case Enumerations.MailSendMethod.Other

        End Select

    End Sub
#End Region
#End Region
#Region "Menus and Toolbars"
#Region "Edit Menu"
    ''' <summary>
    ''' Each edit menu item maps one to one onto an editor command acting on the current selection
    ''' or caret.
    ''' </summary>
    Private Sub UndoTypingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoTypingToolStripMenuItem.Click
        htmlEditor.EditUndo()
    End Sub
    Private Sub RedoTypingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoTypingToolStripMenuItem.Click
        htmlEditor.EditRedo()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        htmlEditor.TextCut()
    End Sub
    Private Sub CopuToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopuToolStripMenuItem.Click
        htmlEditor.TextCopy()
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        htmlEditor.TextPaste()
    End Sub
    Private Sub FindReplaceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindReplaceToolStripMenuItem.Click
        htmlEditor.FindReplacePrompt()
    End Sub
    Private Sub UnselectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnselectToolStripMenuItem.Click
        htmlEditor.TextClearSelect()
    End Sub
    Private Sub SelectAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectAllToolStripMenuItem.Click
        htmlEditor.TextSelectAll()
    End Sub
    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        htmlEditor.TextDelete()
    End Sub
#End Region
#Region "Insert Menu"
    Private Sub LineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LineToolStripMenuItem.Click
        htmlEditor.InsertLine()
    End Sub
    Private Sub TableToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TableToolStripMenuItem.Click
        htmlEditor.TableInsertPrompt()
    End Sub
    Private Sub WebLinkToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebLinkToolStripMenuItem.Click
        ' The link prompt opens only when text is selected; with no selection this item does
        ' nothing.
        If htmlEditor.SelectedText.Length = 0 Then Exit Sub
        htmlEditor.InsertLinkPrompt()
    End Sub
    Private Sub ImageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImageToolStripMenuItem.Click
        htmlEditor.InsertImagePrompt()
    End Sub
#End Region
#Region "Font Menu"
    Private Sub FontDialogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontDialogToolStripMenuItem.Click

        ' Opens the editor's font attribute prompt for the current selection.
        htmlEditor.FormatFontAttributesPrompt()
    End Sub
    Private Sub FontColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontColorToolStripMenuItem.Click
        htmlEditor.FormatFontColorPrompt()
    End Sub
    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        ' FormatRemove strips the formatting from the selection, which is what the Normal item
        ' stands for.
        htmlEditor.FormatRemove()
    End Sub
    Private Sub BoldToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoldToolStripMenuItem.Click
        htmlEditor.FormatBold()
    End Sub
    Private Sub ItalicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalicToolStripMenuItem.Click
        htmlEditor.FormatItalic()
    End Sub
    Private Sub UnderlineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnderlineToolStripMenuItem.Click
        htmlEditor.FormatUnderline()
    End Sub
    Private Sub SuperscriptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuperscriptToolStripMenuItem.Click
        htmlEditor.FormatSuperscript()
    End Sub
    Private Sub SubscruptToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SubscruptToolStripMenuItem.Click
        htmlEditor.FormatSubscript()
    End Sub
    Private Sub StrikeoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StrikeoutToolStripMenuItem.Click
        htmlEditor.FormatStrikeout()
    End Sub
    ''' <summary>
    ''' Increases the font size of the selection by the editor's own step; the decrease item below
    ''' reverses it.
    ''' </summary>
    Private Sub FontIncreaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontIncreaseToolStripMenuItem.Click
        htmlEditor.FormatFontIncrease()
    End Sub
    Private Sub FontDecreaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontDecreaseToolStripMenuItem.Click
        htmlEditor.FormatFontDecrease()
    End Sub
    ''' <summary>
    ''' The indent items map onto the editor's tab commands: insert calls FormatTabRight and remove
    ''' calls FormatTabLeft.
    ''' </summary>
    Private Sub InsertIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertIndentToolStripMenuItem.Click
        htmlEditor.FormatTabRight()
    End Sub
    Private Sub RemoveIndentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemoveIndentToolStripMenuItem.Click
        htmlEditor.FormatTabLeft()
    End Sub
    ''' <summary>
    ''' Both list items call FormatList and differ only in the list type passed.
    ''' </summary>
    Private Sub OrderedListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrderedListToolStripMenuItem.Click
        htmlEditor.FormatList(HtmlListType.OrderedList)
    End Sub
    Private Sub UnorderedListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnorderedListToolStripMenuItem.Click
        htmlEditor.FormatList(HtmlListType.UnorderedList)
    End Sub
    ''' <summary>
    ''' Handles both radio buttons. Switching from plain text to HTML raises CheckedChanged twice,
    ''' once for each button, and both calls write optUseHTML.Checked, so the item ends with UseHTML
    ''' True whichever event runs last. SendTestEmail reads this flag, while Save reads optUseHTML
    ''' directly.
    ''' </summary>
    Private Sub optUsePlainText_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optUseHTML.CheckedChanged, optUsePlainText.CheckedChanged
        If MODEEMAILTEMPLATE Then
            m_objEditingEmailItem.UseHTML = optUseHTML.Checked
        ElseIf MODENEWSLETTER Then
            m_objEditingNewsletterItem.UseHTML = optUseHTML.Checked
        End If

    End Sub
#End Region
#End Region
#Region "ClientDataFields"
#Region "Name Fields"
    ''' <summary>
    ''' Puts the field's placeholder text from ClientDataFields on the clipboard and pastes it at
    ''' the caret, replacing whatever the user had on the clipboard. Every field item below follows
    ''' this pattern and differs only in the array and index, so each index must match the order of
    ''' its array.
    ''' </summary>
    Private Sub FirstNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FirstNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(0))
        htmlEditor.TextPaste()
    End Sub

    Private Sub LastNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(1))
        htmlEditor.TextPaste()
    End Sub

    Private Sub LastNameFirstNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastNameFirstNameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(2))
        htmlEditor.TextPaste()
    End Sub
#End Region
#Region "Address Fields"
    ''' <summary>
    ''' Address and contact items continue ClientDataFields from index 3 up to index 11 for the
    ''' city. Index 12 is used by the employer company item at the end of the class.
    ''' </summary>
    Private Sub AddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(3))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Address2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(4))
        htmlEditor.TextPaste()
    End Sub

    Private Sub EmailAddressToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAddressToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(5))
        htmlEditor.TextPaste()
    End Sub

    Private Sub TelephoneToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(6))
        htmlEditor.TextPaste()
    End Sub

    Private Sub CellularToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellularToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(7))
        htmlEditor.TextPaste()
    End Sub

    Private Sub ProvinceStateToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceStateToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(8))
        htmlEditor.TextPaste()
    End Sub

    Private Sub CountryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(9))
        htmlEditor.TextPaste()
    End Sub

    Private Sub PostCodeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostCodeToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(10))
        htmlEditor.TextPaste()
    End Sub

    Private Sub CityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CityToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(11))
        htmlEditor.TextPaste()
    End Sub
#End Region

#End Region
#Region "App Settings Fields"
#Region "Name Fields"
    ''' <summary>
    ''' App settings fields use a separate array, AppSettingsFields, with indexes 0 to 9 across the
    ''' name, address and contact groups.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(0))
        htmlEditor.TextPaste()
    End Sub
    Private Sub EmailToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(1))
        htmlEditor.TextPaste()
    End Sub
#End Region
#Region "Address Fields"
    Private Sub AddressToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddressToolStripMenuItem1.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(2))
        htmlEditor.TextPaste()
    End Sub
    Private Sub CcityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CcityToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(3))
        htmlEditor.TextPaste()
    End Sub

    Private Sub ProvinceStateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProvinceStateToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(4))
        htmlEditor.TextPaste()
    End Sub

    Private Sub CountryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CountryToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(5))
        htmlEditor.TextPaste()
    End Sub

    Private Sub PostCodeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostCodeToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(6))
        htmlEditor.TextPaste()
    End Sub
#End Region
#Region "Contact Fields"
    ''' <summary>
    ''' Contact items take AppSettingsFields indexes 7 to 9 for telephone, fax and cellular.
    ''' </summary>
    Private Sub TelephoneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TelephoneToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(7))
        htmlEditor.TextPaste()
    End Sub
    Private Sub FaxToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FaxToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(8))
        htmlEditor.TextPaste()
    End Sub
    Private Sub CellularToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CellularToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.AppSettingsFields(9))
        htmlEditor.TextPaste()
    End Sub
#End Region
#End Region
#Region "Other Date Fields"
    ''' <summary>
    ''' The long date item takes index 1 and the short date item index 0 of OtherDataFields, the
    ''' reverse of their order in this class.
    ''' </summary>
    Private Sub toolCurrentDateLong_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCurrentDateLong.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.OtherDataFields(1))
        htmlEditor.TextPaste()
    End Sub
    Private Sub toolCurrentDateShort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolCurrentDateShort.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.OtherDataFields(0))
        htmlEditor.TextPaste()
    End Sub
#End Region
#Region "Custom Fields"
    ''' <summary>
    ''' Custom fields share one array: indexes 0 to 4 back the five text items, and indexes 5 to 7
    ''' back the three date items.
    ''' </summary>
    Private Sub Text1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(0))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Text2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(1))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Text3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text3ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(2))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Text4ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text4ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(3))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Text5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text5ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(4))
        htmlEditor.TextPaste()
    End Sub

    ''' <summary>
    ''' The date custom fields start at index 5, directly after the five text slots.
    ''' </summary>
    Private Sub Date1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date1ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(5))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Date2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date2ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(6))
        htmlEditor.TextPaste()
    End Sub

    Private Sub Date3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date3ToolStripMenuItem.Click
        My.Computer.Clipboard.SetText(EmailTemplate_DataFields.CustomFields(7))
        htmlEditor.TextPaste()
    End Sub


#End Region
#End Region
#Region "Custom Pictures"

    ''' <summary>
    ''' Lets the user choose an image file and inserts it at the caret. FileName is cleared so no
    ''' earlier choice is prefilled, and RestoreDirectory puts the process's current directory back
    ''' after the dialog closes. CheckFileExists refuses names of files that do not exist. A
    ''' cancelled dialog inserts nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        Dim outPutFilePath As String = ""
        Dim outPutFileNameString As String = ""
        With OpenFileDialog1
            .Title = "Select Image"
            .Filter = "Image Files(*.BMP;*.JPG;*.GIF)|*.BMP;*.JPG;*.GIF|All files (*.*)|*.*"
            .FileName = ""
            .RestoreDirectory = True
            .CheckFileExists = True
            If .ShowDialog() = DialogResult.OK Then
                outPutFileNameString = System.IO.Path.GetFileName(.FileName)
                ' GetFullPath turns the chosen name into an absolute path, and that full path is
                ' the string passed to InsertImage. The file name taken just above is used only
                ' for the non-empty check.
                outPutFilePath = System.IO.Path.GetFullPath(.FileName)
                If outPutFileNameString <> "" Then
                    htmlEditor.InsertImage(outPutFilePath)
                End If
            End If
        End With
    End Sub

#End Region

#Region "Controls"
#Region "cboGroup"

    ''' <summary>
    ''' Marks the form dirty only after loading is done, so filling and selecting the combobox
    ''' during load does not trigger the save prompt in Form_Closing.
    ''' </summary>
    Private Sub cboGroup_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboGroup.SelectedValueChanged
        If mblnDoneLoading Then Dirty = True
    End Sub
#End Region
#Region "htmlEditor"
    ''' <summary>
    ''' Sets Dirty as soon as the editor gains focus after loading, whether or not anything is
    ''' typed. Merely clicking into the editor is therefore enough to bring up the close prompt.
    ''' </summary>
    Private Sub htmlEditor_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles htmlEditor.Enter
        If mblnDoneLoading Then Dirty = True
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Opens the template type dialog modally to create a group, then reloads the combobox so the
    ''' new group can be chosen. The reload runs even if that dialog was cancelled. Once loading is
    ''' done, any resulting change of selected value can set Dirty through
    ''' cboGroup_SelectedValueChanged.
    ''' </summary>
    Private Sub btnNewGroup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewTemplateGroup.Click
        Dim objTemplateTypeFrom As New frmTemplateType(Enumerations.DialogMode.NewRecord, Nothing)
        objTemplateTypeFrom.ShowDialog()
        PopulateTemplateGroupsCombobox()
    End Sub

   ''' <summary>
   ''' Uses the same clipboard-and-paste pattern as the other client fields, with ClientDataFields
   ''' index 12.
   ''' </summary>
   Private Sub EmployerCompanyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployerCompanyToolStripMenuItem.Click
      My.Computer.Clipboard.SetText(EmailTemplate_DataFields.ClientDataFields(12))
      htmlEditor.TextPaste()
   End Sub

   ''' <summary>
   ''' Opens the editor's raw HTML editing, then returns focus to the editor.
   ''' </summary>
   Private Sub HTMLToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HTMLToolStripMenuItem.Click
      htmlEditor.HtmlContentsEdit()
      htmlEditor.Focus()
   End Sub
End Class
