' Edits either an email template or a newsletter template in one dialog, and the constructor
' overload that is called decides which. Each constructor builds the form, fills the controls from
' an existing item in edit mode or sets defaults for a new one, and only then sets the mode flags,
' sets mblnDoneLoading and clears Dirty. Because of that order, the text-changed handlers ignore
' the values written during construction. OK runs Save, closes the dialog and then asks the
' IRefreshable supplied at construction to refresh. Email mode also shows a template-group
' combobox filled from the EMAILTEMPLATE_TYPE table, and newsletter mode hides it.
Partial Public Class frmEmailTemplate
    Inherits dlgBaseDialog
   
    ''' <summary>
    ''' Both template fields are created with the culture from frmMain whichever mode is used. In
    ''' edit mode the one in use is replaced by the passed item, and in new mode the fresh object is
    ''' kept and given UseHTML = True.
    ''' </summary>
    Dim m_objEditingEmailItem As New DorvaTor.EmailTemplate(My.Forms.frmMain.objCulture)

    Dim m_objEditingNewsletterItem As New NewsletterTemplate(My.Forms.frmMain.objCulture)
    ''' <summary>
    ''' Stays False while the constructor fills the controls, so the TextChanged handlers do not set
    ''' Dirty during loading.
    ''' </summary>
    Dim mblnDoneLoading As Boolean = False
    Dim Dirty As Boolean = False

    ''' <summary>
    ''' These two flags stay False until the end of a constructor, so txtName_TextChanged leaves the
    ''' window title alone while txtName is being filled.
    ''' </summary>
    Dim MODENEWSLETTER As Boolean = False
    Dim MODEEMAILTEMPLATE As Boolean = False

    ' an ARRAY LIST of groups
    Private mobjTemplateGroups As New ArrayList

    ''' <summary>
    ''' Email-template mode. The labels of the custom-field menu and the group list are set up
    ''' before any data is loaded, so PopulateData can select the item's group in an already filled
    ''' cboGroup.
    ''' </summary>
    Public Sub New(ByRef RefreshableItem As IRefreshable, ByVal argMode As Enumerations.DialogMode, Optional ByRef argEditingItem As DorvaTor.EmailTemplate = Nothing)
        MyBase.New(argMode, "Email Template")
        InitializeComponent()

        mobjRefreshableObject = RefreshableItem

        SetupCustomFieldsMenus()
        cboGroup.Visible = True
        btnNewTemplateGroup.Visible = True
        lblTemplateGroup.Visible = True
        PopulateTemplateGroupsCombobox()

        ' If edit mode is given without an item, the controls keep their designer values and the
        ' title is built from whatever txtName holds.
        If argMode = Enumerations.DialogMode.EditRecord Then
            If argEditingItem IsNot Nothing Then
                PopulateData(argEditingItem)
                ' The field is replaced only after the controls are filled. Until then it holds
                ' the default object.
                m_objEditingEmailItem = argEditingItem
            End If
            Me.Text = "Template Editor - " & txtName.Text
            lblStatusDescr.Text = "Make changes to this Email Template and click OK to save."

        ElseIf argMode = Enumerations.DialogMode.NewRecord Then
            lblStatusDescr.Text = "Enter the text for this new Email Template and click OK to save."
            txtName.Text = "New Email Template"
            m_objEditingEmailItem.UseHTML = True
            htmlEditor.Select()
        End If

        MODENEWSLETTER = False
        MODEEMAILTEMPLATE = True

        mblnDoneLoading = True
        Me.Dirty = False

    End Sub
    ''' <summary>
    ''' Each custom-field menu item takes its caption from the culture's custom field names, and an
    ''' empty name hides the item. For example, if Text3 is empty, Text3ToolStripMenuItem is not
    ''' shown. This is called only from the email constructor.
    ''' </summary>
    Private Sub SetupCustomFieldsMenus()
        Text1ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Text1
        Text2ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Text2
        Text3ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Text3
        Text4ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Text4
        Text5ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Text5
        Date1ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Date1
        Date2ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Date2
        Date3ToolStripMenuItem.Text = My.Forms.frmMain.objCulture.CustomFields.Date3
        If Text1ToolStripMenuItem.Text.Length = 0 Then Text1ToolStripMenuItem.Visible = False
        If Text2ToolStripMenuItem.Text.Length = 0 Then Text2ToolStripMenuItem.Visible = False
        If Text3ToolStripMenuItem.Text.Length = 0 Then Text3ToolStripMenuItem.Visible = False
        If Text4ToolStripMenuItem.Text.Length = 0 Then Text4ToolStripMenuItem.Visible = False
        If Text5ToolStripMenuItem.Text.Length = 0 Then Text5ToolStripMenuItem.Visible = False

        If Date1ToolStripMenuItem.Text.Length = 0 Then Date1ToolStripMenuItem.Visible = False
        If Date2ToolStripMenuItem.Text.Length = 0 Then Date2ToolStripMenuItem.Visible = False
        If Date3ToolStripMenuItem.Text.Length = 0 Then Date3ToolStripMenuItem.Visible = False

    End Sub
    ''' <summary>
    ''' Calling this overload puts the dialog in newsletter mode. The group controls are hidden,
    ''' cboGroup is never filled, and the custom-field captions are not set here.
    ''' </summary>
    Public Sub New(ByVal NewsletterMode As Boolean, ByRef RefreshableItem As IRefreshable, ByVal argMode As Enumerations.DialogMode, Optional ByRef argEditingItem As DorvaTor.NewsletterTemplate = Nothing)
        MyBase.New(argMode, "Newsletter")
        InitializeComponent()

        cboGroup.Visible = False
        btnNewTemplateGroup.Visible = False
        lblTemplateGroup.Visible = False
        mobjRefreshableObject = RefreshableItem

        If argMode = Enumerations.DialogMode.EditRecord Then
            If argEditingItem IsNot Nothing Then
                PopulateData(argEditingItem)
                m_objEditingNewsletterItem = argEditingItem
            End If
            Me.Text = "Newsletter Editor - " & txtName.Text
            lblStatusDescr.Text = "Make changes to this Newsletter Template and click OK to save."

        ElseIf argMode = Enumerations.DialogMode.NewRecord Then
            lblStatusDescr.Text = "Create your new Newsletter and click OK to save."
            txtName.Text = "New Newsletter"
            m_objEditingNewsletterItem.UseHTML = True
            htmlEditor.Select()
        End If

        MODENEWSLETTER = True
        MODEEMAILTEMPLATE = False

        mblnDoneLoading = True
        Me.Dirty = False

End Sub
    ''' <summary>
    ''' Populates the list of existing Template Groups
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub PopulateTemplateGroupsCombobox()
        ' InitListUI runs the query and fills both cboGroup and mobjTemplateGroups, with the
        ' groups in TemplateType order.
        Dim objBO As New BusinessObject(My.Forms.frmMain.objCulture, "EMAILTEMPLATE_TYPE", My.Forms.frmMain.objCulture.DatabaseConnString)
        objBO.InitListUI("SELECT ID, TemplateType as [Group] FROM EMAILTEMPLATE_TYPE ORDER BY EMAILTEMPLATE_TYPE.TemplateType;", _
            "Group", cboGroup, mobjTemplateGroups, My.Forms.frmMain.objCulture.DatabaseConnString, True)
        '  set the default to index 0
        Try
            ' The list starts with a blank row, so index 0, preselected once there is a group, leaves
            ' a new template with no group.
            If cboGroup.Items.Count > 1 Then cboGroup.SelectedIndex = 0
        Catch ex As Exception
            ' If setting the index throws, index 0 is tried when there is any item at all, and
            ' otherwise the selection is cleared.
            If cboGroup.Items.Count > 0 Then
                cboGroup.SelectedIndex = 0
            Else
                cboGroup.SelectedIndex = -1
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The editor navigates only when the file exists. A missing path leaves the current content
    ''' unchanged and raises no error.
    ''' </summary>
    Private Sub OpenNewsletter(ByVal argNewsletterFilename As String)
        If IO.File.Exists(argNewsletterFilename) Then
            htmlEditor.NavigateToUrl(argNewsletterFilename)
        End If

    End Sub


    ''' <summary>
    ''' Copies an email template into the controls, and is called only from the email constructor
    ''' before the editing field is replaced.
    ''' </summary>
    Private Sub PopulateData(ByRef argEmailTemplate As DorvaTor.EmailTemplate)

        ' The stored HTML is entity-encoded. It is decoded before editing, for example
        ' "&lt;p&gt;Hi&lt;/p&gt;" becomes "<p>Hi</p>".
        htmlEditor.InnerHtml = System.Web.HttpUtility.HtmlDecode(argEmailTemplate.DocumentHTML)

        txtDescription.Text = argEmailTemplate.Description
        txtName.Text = argEmailTemplate.Name
        txtEmailSubject.Text = argEmailTemplate.Subject
        'Allow the full text of the description field to be made visible.
        ToolTip1.SetToolTip(Me.txtDescription, Me.txtDescription.Text)

        ' Both option buttons are set explicitly, so the other button's state is correct whether
        ' or not they are grouped.
        Select Case argEmailTemplate.UseHTML
            Case False
                Me.optUseHTML.Checked = False
                Me.optUsePlainText.Checked = True
            Case True
                Me.optUseHTML.Checked = True
                Me.optUsePlainText.Checked = False
        End Select

        ' The group's display text is looked up by the template's TypeID and then selected by
        ' matching that text against the combobox items.
        Me.cboGroup.SelectedItem = Culture.GetTextField("EMAILTEMPLATE_TYPE", "TemplateType", "ID=""" & argEmailTemplate.TypeID & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")


    End Sub
    ''' <summary>
    ''' This matches the email overload, but it sets no group because newsletters have no group
    ''' list.
    ''' </summary>
    Private Sub PopulateData(ByRef argNewsletterTemplate As DorvaTor.NewsletterTemplate)
        htmlEditor.InnerHtml = System.Web.HttpUtility.HtmlDecode(argNewsletterTemplate.DocumentHTML)

        txtDescription.Text = argNewsletterTemplate.Description
        txtName.Text = argNewsletterTemplate.Name
        txtEmailSubject.Text = argNewsletterTemplate.Subject

        'Allow the full text of the description field to be made visible.
        ToolTip1.SetToolTip(Me.txtDescription, Me.txtDescription.Text)

        Select Case argNewsletterTemplate.UseHTML
            Case False
                Me.optUseHTML.Checked = False
                Me.optUsePlainText.Checked = True
            Case True
                Me.optUseHTML.Checked = True
                Me.optUsePlainText.Checked = False
        End Select
    End Sub


#Region "Form events"
   
  
    ''' <summary>
    ''' If Save does not return True, the dialog stays open and nothing is refreshed. Dirty is
    ''' cleared before Close so the form is closed with no unsaved edits flagged, and RefreshMe runs
    ''' only after the dialog has closed.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Save() = True Then
            Me.Dirty = False
            Me.Close()

            'Covers New and majority of Edit actions.
            mobjRefreshableObject.RefreshMe()
        End If
    End Sub

    ''' <summary>
    ''' `And` combines two Booleans here because `=` binds tighter. Each shortcut acts when the key
    ''' is released while Ctrl is held.
    ''' </summary>
    Private Sub txtName_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtName.KeyUp
        If e.Control And e.KeyValue = Keys.C Then
            Me.txtName.Copy()
        End If
        If e.Control And e.KeyValue = Keys.V Then
            Me.txtName.Paste()
        End If
        If e.Control And e.KeyValue = Keys.X Then
            Me.txtName.Cut()
        End If

    End Sub

    ''' <summary>
    ''' The title follows the name as it is typed, and the prefix depends on which mode flag is set.
    ''' </summary>
    Private Sub txtName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        If mblnDoneLoading = True Then
            Me.Dirty = True
        End If
        If MODEEMAILTEMPLATE = True Then
            Me.Text = "Template Editor - " & txtName.Text
        ElseIf MODENEWSLETTER = True Then
            Me.Text = "Newsletter Editor - " & txtName.Text
        End If

    End Sub

    Private Sub txtDescription_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDescription.KeyUp
        If e.Control And e.KeyValue = Keys.C Then
            Me.txtDescription.Copy()
        End If
        If e.Control And e.KeyValue = Keys.V Then
            Me.txtDescription.Paste()
        End If
        If e.Control And e.KeyValue = Keys.X Then
            Me.txtDescription.Cut()
        End If
    End Sub

    ''' <summary>
    ''' Like the name and subject fields, this marks the form dirty only after loading has finished.
    ''' </summary>
    Private Sub txtDescription_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        If mblnDoneLoading = True Then
            Me.Dirty = True
        End If
    End Sub

    Private Sub txtEmailSubject_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmailSubject.KeyUp
        If e.Control And e.KeyValue = Keys.C Then
            Me.txtEmailSubject.Copy()
        End If
        If e.Control And e.KeyValue = Keys.V Then
            Me.txtEmailSubject.Paste()
        End If
        If e.Control And e.KeyValue = Keys.X Then
            Me.txtEmailSubject.Cut()
        End If
    End Sub

    Private Sub txtEmailSubject_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEmailSubject.TextChanged
        If mblnDoneLoading = True Then
            Me.Dirty = True
        End If
    End Sub

#End Region

End Class
