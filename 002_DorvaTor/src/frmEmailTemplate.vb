' Declares the controls and fields of a dialog for editing an email template, built on
' dlgBaseDialog. The controls include a toolbar, menus, a status strip, text boxes, a group combo
' box, two radio buttons and an HTML editor control. Declaring each control WithEvents lets its
' events be handled through Handles clauses that bind when the field is assigned. The form also
' holds an IRefreshable reference and a fixed preview file name. Dispose frees the designer's
' component container before passing control to the base dialog's cleanup.
Imports DorvaTor.Business
Imports DorvaTor.Classes
Imports DorvaTor.Business.Email


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEmailTemplate
    Inherits dlgBaseDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each WithEvents field rewires its Handles-clause handlers whenever it is assigned, so
    ''' replacing a control at run time moves the handlers to the new instance. Setting a field to
    ''' Nothing detaches them.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents btnSendTestEmail As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblStatusDescr As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescr As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnDynamicField As System.Windows.Forms.ToolStripButton
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InWebBrowserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SendTestEmailToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InsertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClientToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirstNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LastNameFirstNameToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddressToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackgroundColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ForegroundColorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' WinForms makes RadioButtons that share a parent container mutually exclusive, so when these
    ''' two sit together, at most one of them is checked at any time.
    ''' </summary>
    Friend WithEvents optUseHTML As System.Windows.Forms.RadioButton
    Friend WithEvents optUsePlainText As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UndoTypingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoTypingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindReplaceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents UnselectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SelectAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is the only rich-editing control among the fields and comes from an external HtmlEditor
    ''' library rather than System.Windows.Forms. Anything that depends on its behaviour must follow
    ''' that library's API.
    ''' </summary>
    Friend WithEvents htmlEditor As Microsoft.ConsultingServices.HtmlEditor.HtmlEditorControl
    Friend WithEvents CurrentDateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCurrentDateLong As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolCurrentDateShort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text4ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Text5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Date3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Address2ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A single OpenFileDialog instance held on the form can be reused across openings. It keeps
    ''' properties such as the last file name between uses unless they are reset.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents txtEmailSubject As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblTemplateGroup As System.Windows.Forms.Label
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' One ToolTip component can supply tips for many controls on the form. It is normally placed
    ''' in the components container so that Dispose releases it.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnNewTemplateGroup As System.Windows.Forms.Button
    Friend WithEvents EmployerCompanyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

	' object used to save in case we're editing an existing template

	Private mobjRefreshableObject As IRefreshable

	''' <summary>
	''' This is a bare file name with no folder part. Being a Const, it is fixed at compile time and
	''' shared by every instance of the form.
	''' </summary>
	Private Const TEMPFILENAME As String = "preview.html"

    ''' <summary>
    ''' With Just My Code enabled, the debugger steps over this method by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is True only on an explicit Dispose call, not during finalization, so
        ' managed components are released only in that case. components stays Nothing when the
        ' designer added nothing that needs a container, which is why it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs after the form's own components are released and must not be skipped,
        ' or the dialog's window handle and inherited resources would not be freed.
        MyBase.Dispose(disposing)
    End Sub

End Class
