' Declares one part of the designer-generated partial class for a listing form derived from
' dlgBaseDialog: the fee-tab controls, the form's private state fields and its disposal logic. The
' controls are Friend WithEvents fields, so handlers written with Handles clauses elsewhere in the
' class attach to them automatically. The state fields are private, so only frmListing's own
' members can read or change them. Dispose frees the designer's component container before the
' base dialog's cleanup runs.
Imports System.Windows.Forms
Imports nl.imvi

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmListing
    Inherits dlgBaseDialog

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches Handles-based handlers from the old
    ''' instance and attaches them to the new one.
    ''' </summary>
    Friend WithEvents tabFees As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblFeesDisabled As System.Windows.Forms.LinkLabel
    Friend WithEvents optOverrideStdFees As System.Windows.Forms.RadioButton
    Friend WithEvents optUseStandardFees As System.Windows.Forms.RadioButton
    Friend WithEvents btnNewFee As System.Windows.Forms.Button
    Friend WithEvents btnDeleteFee As System.Windows.Forms.Button
    Friend WithEvents btnEditFee As System.Windows.Forms.Button
    Friend WithEvents btnDuplicateStdFees As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents gridFees As Janus.Windows.GridEX.GridEX
    Friend WithEvents picMainImage As PictureBox

#Region "Private variables declarations"

    Private mobjObjectID As String
    Private mblnUseCustomCommission As Boolean
    Private mblnCommissionReadyToCalculate As Boolean
    Private mblnDirty As Boolean
    Private mblnDoneLoading As Boolean

    ''' <summary>
    ''' ArrayList stores items as Object, so values read from these lists need a cast or conversion
    ''' before use.
    ''' </summary>
    Private mobjPropertyTypeIDs As ArrayList
    Private mobjHomeStyleTypeIDs As ArrayList

    Private mobjRegionIDs As ArrayList
    Private mobjNeighbourhoodIDs As ArrayList

    Private mobjHeatTypeIDs As ArrayList
    Private mobjAirCondTypeIDs As ArrayList
    Private mobjBasementTypeIDs As ArrayList

    Private mobjParkingTypeIDs As ArrayList
    Private mobjLegalRelationshipIDs As ArrayList

    Private mobjDoubleEndedClientIDs As ArrayList

    Private mobjClientIDs As ArrayList

    Private mobjCountryIDs As ArrayList
    Private mobjProvinceIDs As ArrayList

    Private mdblTotalGrossCommission As Double
    Private mblnCommissionResultsChanged As Boolean
    Private mblnListingCommissionValueResultsChanged As Boolean

    ''' <summary>
    ''' These three groups (plain, TMP and NeedsRefresh) each hold one flag per date (listing, sale
    ''' and possession), so adding a date means adding a flag to every group.
    ''' </summary>
    Private mblnRealRemind_ListingDateEnabled As Boolean
    Private mblnRealRemind_SaleDateEnabled As Boolean
    Private mblnRealRemind_PossessionDateEnabled As Boolean

    Private mblnTMPRealRemind_ListingDateEnabled As Boolean
    Private mblnTMPRealRemind_SaleDateEnabled As Boolean
    Private mblnTMPRealRemind_PossessionDateEnabled As Boolean

    Private mblnRealRemind_ListingDateNeedsRefresh As Boolean
    Private mblnRealRemind_SaleDateNeedsRefresh As Boolean
    Private mblnRealRemind_PossessionDateNeedsRefresh As Boolean

    Private mSuppressMasterTasksWarning As Boolean

    Private mobjClientID As String
    Private mblnShowClientUI As Boolean

    Private mstrNextOpenHouseTaskID As String
    Private mstrNextShowingTaskID As String
    ''' <summary>
    ''' Each title has a matching header prefix, and each header ends in a colon and space so that
    ''' any text appended to it stays separated.
    ''' </summary>
    Private Const OPENHOUSETITLE As String = "Open House"
    Private Const SHOWINGTITLE As String = "Property Showing"
    Private Const OPENHOUSEHEADER As String = "Open House for listing: "
    Private Const SHOWINGHEADER As String = "Showing for listing: "

    'Storage for derermining if this record has been shared
    Private mSharingStatus As Enumerations.ClientSharingStatus
    Private mSharedRecordIsNewer As Boolean

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes MyBase.Dispose run even if disposing the components throws.
        Try
            ' When disposing is False the call comes from the finalizer, so managed components are
            ' left alone; the Nothing check covers a container that was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
