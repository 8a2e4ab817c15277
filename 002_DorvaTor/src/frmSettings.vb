' Designer half of a settings form. It declares the child controls and the form's private state,
' and it releases the form's components when the form is disposed. The controls cover several
' areas: combo boxes for property attributes, two country and province/state picker pairs, contact
' and address text boxes, calendar-view radio buttons, outgoing mail server and port fields,
' custom field captions, logo and agent photo galleries with add, delete and zoom buttons,
' commission tax settings, and a choice between a local and a networked database file. Every
' control is declared Friend WithEvents, so the other half of this partial class can attach
' handlers with Handles clauses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The disposing flag is False when the call comes from the finalizer, and then managed
        ' objects must not be touched. The container may also be Nothing if the designer never
        ' created one, so both conditions are checked before calling Dispose on it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs in every case, whether or not the container existed. It releases the
        ' window handle and the controls parented to the form.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new object to a WithEvents field at run time unhooks its Handles-based handlers
    ''' from the old object and hooks them to the new one. Controls should therefore be replaced
    ''' through these fields, never re-created beside them.
    ''' </summary>
    Friend WithEvents cboHomeStyle As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cboHeatType As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cboACType As System.Windows.Forms.ComboBox
    Friend WithEvents cboBasementType As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboGeneralCondition As System.Windows.Forms.ComboBox
    Friend WithEvents cboLegalRelationship As System.Windows.Forms.ComboBox
    Friend WithEvents cboParking As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This Janus pair is separate from the pair declared further down for the user's address. Each
    ''' pair can hold its own country and province/state selection.
    ''' </summary>
    Friend WithEvents cboCountry As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboProvState As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cboCountryUser As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents cboProvStateUser As Janus.Windows.EditControls.UIComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtCellular As System.Windows.Forms.TextBox
    Friend WithEvents txtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtTelephone As System.Windows.Forms.TextBox
    Friend WithEvents txtPostCode As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These four radio buttons are grouped with GroupBox10 in the declarations. Which one is
    ''' checked has to be read from each button's Checked property, because no field here stores the
    ''' choice.
    ''' </summary>
    Friend WithEvents optDay As System.Windows.Forms.RadioButton
    Friend WithEvents optMonth As System.Windows.Forms.RadioButton
    Friend WithEvents optWeek As System.Windows.Forms.RadioButton
    Friend WithEvents optWorkWeek As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The port arrives as free text in a TextBox. It must be converted to a number before any use,
    ''' and blank or non-numeric input has to be allowed for.
    ''' </summary>
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPOutServer As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDefaultCity As System.Windows.Forms.TextBox
    Friend WithEvents tabCustomFields As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtText1 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtDate3 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtDate2 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents txtDate1 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtText5 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtText4 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtText3 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtText2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This dialog and dlgOpenNetworkedDBFile are separate instances, so each keeps its own filter
    ''' and last-used folder.
    ''' </summary>
    Friend WithEvents openImageFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents grpImages As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each ImageGallery is declared next to its own add, delete and zoom buttons, one set for the
    ''' logo and one for the agent photo.
    ''' </summary>
    Friend WithEvents imgCompanyLogo As DorvaTor.ImageGallery
    Friend WithEvents btnZoomLogo As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLogo As System.Windows.Forms.Button
    Friend WithEvents btnAddLogo As System.Windows.Forms.Button
    Friend WithEvents imgAgentPhoto As DorvaTor.ImageGallery
    Friend WithEvents btnZoomAgentPhoto As System.Windows.Forms.Button
    Friend WithEvents btnDeleteAgentPhoto As System.Windows.Forms.Button
    Friend WithEvents btnAddAgentPhoto As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblProvStatePercent As System.Windows.Forms.Label
    Friend WithEvents lblCommissionIncludesProvStateTax As System.Windows.Forms.Label
    ''' <summary>
    ''' Each rate is a plain TextBox paired with a CheckBox. The rate therefore comes in as a string
    ''' that needs parsing, and the check state is held independently of it.
    ''' </summary>
    Friend WithEvents txtCommissionProvStateTaxRate As System.Windows.Forms.TextBox
    Friend WithEvents chkCommissionIncludesProvStateTax As System.Windows.Forms.CheckBox
    Friend WithEvents lblGSTPercent As System.Windows.Forms.Label
    Friend WithEvents lblCommissionIncludesGST As System.Windows.Forms.Label
    Friend WithEvents txtCommissionGSTRate As System.Windows.Forms.TextBox
    Friend WithEvents chkCommissionIncludeGST As System.Windows.Forms.CheckBox
    Friend WithEvents UiTabPage2 As Janus.Windows.UI.Tab.UITabPage
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' The local and network database options are two buttons with no stored selection of their
    ''' own. The matching flag in mblnIsNetworkDB has to be kept in step with them.
    ''' </summary>
    Friend WithEvents optUseNetworkDatabase As System.Windows.Forms.RadioButton
    Friend WithEvents optUseLocalDatabase As System.Windows.Forms.RadioButton
    Friend WithEvents lblNetworkDBPath As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnNewNetworkDBFile As System.Windows.Forms.Button
    Friend WithEvents btnSelectExistingNetworkDBFile As System.Windows.Forms.Button
    Friend WithEvents dlgOpenNetworkedDBFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents chkIncludeStandardFees As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' The fields below are not created by the designer, so each starts as Nothing or False until
    ''' the form's own code assigns it.
    ''' </summary>
    Private mobjCulture As DorvaTor.Culture
    Private m_tabCollection As Janus.Windows.UI.Tab.UITabPageCollection
    ''' <summary>
    ''' The dictionary is keyed by String with the default comparer, so lookups are case-sensitive.
    ''' Adding a key that is already present throws an exception.
    ''' </summary>
    Private m_tabBaseCollection As Dictionary(Of String, tabTabBase)

    'User province/state and country

    Private mstrNetworkDatabasePath As String
    ''' <summary>
    ''' Both path fields start as Nothing. The VB = operator treats Nothing as an empty string, so
    ''' comparing the two before either is set reports them equal.
    ''' </summary>
    Private mstrOldNetworkDatabasePath As String
    Private mblnIsNetworkDB As Boolean

    ''' <summary>
    ''' The network manager reference stays Nothing until it is assigned, so any member call made on
    ''' it earlier fails with a null reference exception.
    ''' </summary>
    Private mobjNetworkMgr As NetworkDatabase

End Class
