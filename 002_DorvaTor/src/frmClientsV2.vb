' Declares part of a dialog form that derives from a base dialog and implements IRefreshable. It
' covers the form's disposal, the WithEvents controls on the notes, contact history and fees tabs,
' and the private state fields. Dispose frees the designer's component container before passing
' control to the base class. The fields hold commission-calculation flags, four groups of per-date
' Boolean flags, a dictionary of tab objects keyed by string, and the sharing status.
#Region "imports"
Imports System.ComponentModel
Imports Janus.Windows.GridEX
Imports Syncfusion.Pdf.Graphics
Imports System.Web.UI.WebControls
Imports Janus.Windows.UI.CommandBars
Imports System.Drawing.Printing
Imports DorvaTor.Enumerations.FeeConstants
Imports DorvaTor.Enumerations.PropertyConstants

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClientsV2
    Inherits DorvaTor.dlgBaseDialog
    Implements IRefreshable

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer adds no components, so this check prevents a
        ' null reference. The container is released only on an explicit Dispose (disposing True),
        ' not from the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs whether disposing is True or False, so the base dialog always gets to release its
        ' own resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in other parts of this partial class attach to these
    ''' controls' events.
    ''' </summary>
    Friend WithEvents btnDeleteNote As System.Windows.Forms.Button
    Friend WithEvents btnEditNote As System.Windows.Forms.Button
    Friend WithEvents gridNotes As Janus.Windows.GridEX.GridEX
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents tabHistory As System.Windows.Forms.TabPage
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents btnNewContactHist As System.Windows.Forms.Button
    Friend WithEvents btnDeleteContactHist As System.Windows.Forms.Button
    Friend WithEvents btnEditContactHist As System.Windows.Forms.Button
    Friend WithEvents btnClearClientHistory As System.Windows.Forms.Button
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents gridMain As Janus.Windows.GridEX.GridEX
    Friend WithEvents tabFees As System.Windows.Forms.TabPage
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnNewFee As System.Windows.Forms.Button
    Friend WithEvents btnDeleteFee As System.Windows.Forms.Button
    Friend WithEvents btnEditFee As System.Windows.Forms.Button
    Friend WithEvents btnDuplicateStdFees As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents gridFees As Janus.Windows.GridEX.GridEX
    Friend WithEvents optOverrideStdFees As System.Windows.Forms.RadioButton
    Friend WithEvents optUseStandardFees As System.Windows.Forms.RadioButton
    Friend WithEvents lblFeesDisabled As System.Windows.Forms.LinkLabel

#Region " Private Members"

    ''' <summary>
    ''' A separate IRefreshable reference, distinct from the form's own implementation of that
    ''' interface.
    ''' </summary>
    Private mobjRefreshable As IRefreshable

    ''' <summary>
    ''' Starts at 0 until assigned.
    ''' </summary>
    Private mdblTotalGrossCommission As Double

    Private mblnUseCustomCommission As Boolean
    Private mblnUseCustomCommissionPurchase As Boolean

    ''' <summary>
    ''' Indexing with a key that is not present throws KeyNotFoundException, so lookups need
    ''' ContainsKey or TryGetValue.
    ''' </summary>
    Private m_tabBaseCollection As System.Collections.Generic.Dictionary(Of String, tabTabBase)

    ' true means calculations were done within Commission tab and now results are ready to save
    Private mblnCommissionResultsChanged As Boolean
    Private mblnListingCommissionValueResultsChanged As Boolean


    Private mblnRealRemind_ListingDateEnabled As Boolean
    Private mblnRealRemind_SaleDateEnabled As Boolean
    Private mblnRealRemind_PossessionDateEnabled As Boolean
    Private mblnRealRemind_PurchaseDateEnabled As Boolean
    ''' <summary>
    ''' The TMP set mirrors the four flags above one for one: listing, sale, possession and purchase
    ''' dates.
    ''' </summary>
    Private mblnTMPRealRemind_ListingDateEnabled As Boolean
    Private mblnTMPRealRemind_SaleDateEnabled As Boolean
    Private mblnTMPRealRemind_PossessionDateEnabled As Boolean
    Private mblnTMPRealRemind_PurchaseDateEnabled As Boolean
    ''' <summary>
    ''' A third parallel set for the same four dates. All these Booleans start False.
    ''' </summary>
    Private mblnRealRemind_ListingDateNeedsRefresh As Boolean
    Private mblnRealRemind_SaleDateNeedsRefresh As Boolean
    Private mblnRealRemind_PossessionDateNeedsRefresh As Boolean
    Private mblnRealRemind_PurchaseDateNeedsRefresh As Boolean

    Private mSuppressMasterTasksWarning As Boolean

    Private mblnCommissionReadyToCalculate As Boolean

    ''' <summary>
    ''' Holds the enum's zero value until it is assigned.
    ''' </summary>
    Private mSharingStatus As Enumerations.ClientSharingStatus

    Private mSharedRecordIsNewer As Boolean

#End Region

End Class
