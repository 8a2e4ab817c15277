' Builds the settings dialog and loads its current values from the supplied Culture object. Each
' of the three constructors runs the same sequence: designer components, culture, an optional tab
' collection, image gallery sizing, then InitializeSettings, which fills every tab in a fixed
' order. The per-tab dirty flags and the done-loading flag are shared form state, and the
' done-loading flag is raised only after all initialization has finished.
Option Strict On
Option Explicit On

Imports System.Collections.Generic
Imports DorvaTor.Support.Logic
Imports DorvaTor.Ui
Imports DorvaTor.AppConstants
Imports DorvaTor.PropertyClass
Imports DorvaTor.ContactClass
Imports DorvaTor.PropertyListClass
Imports DorvaTor.SaleInfoClass
Imports DorvaTor.LawyerInfoClass
Imports DorvaTor.clsMerge
Imports DorvaTor.Resources
Imports DorvaTor.NewsClass
Imports DorvaTor.TaskClass
Imports DorvaTor.LoanClass
Imports DorvaTor.scheduleOpenHouseClass
Imports FormsContracts.Support.Ui

Partial Public Class frmSettings
    Inherits System.Windows.Forms.Form

#Region "Member Variables"
    ''' <summary>
    ''' One dirty flag per tab, each starting False; none of the code here sets them.
    ''' </summary>
    Private mblnScheduleTabIsDirty As Boolean = False
    Private mblnLocalSettingsTabIsDirty As Boolean = False
    Private mblnGeneralSettingsTabIsDirty As Boolean = False
    Private mblnEmailTabIsDirty As Boolean = False
    Private mblnCommissionTabIsDirty As Boolean = False
    Private mblnClientsPropertyDefaultsIsDirty As Boolean = False
    Private mblnCustomFieldsTabIsDirty As Boolean = False
    ''' <summary>
    ''' Stays False through every Init call and becomes True only as each constructor's last step,
    ''' which separates setup from later use.
    ''' </summary>
    Private mblnFormDoneLoading As Boolean = False
    Private mobjClientTypes As New ArrayList
    Private mobjPayFreqs As New ArrayList
    Private mobjPropertyTypeIDs As New ArrayList
    Private mobjHomeStyleTypeIDs As New ArrayList
    Private mobjHeatTypeIDs As New ArrayList
    Private mobjAirCondTypeIDs As New ArrayList
    Private mobjBasementTypeIDs As New ArrayList
    Private mobjParkingTypeIDs As New ArrayList
    Private mobjLegalRelationshipIDs As New ArrayList
    Private mobjCountryIDs As New ArrayList
    Private mobjProvinceIDs As New ArrayList
    Private mobjUserProvinceIDs As New ArrayList
    Private mobjUserCountryIDs As New ArrayList
    Private mblnSaveLogosAndPhotos As Boolean = False
    Private mblnIsNewNetworkDBFile As Boolean = False

#End Region

    ''' <summary>
    ''' This overload stores its collection in m_tabBaseCollection, while the other two use
    ''' m_tabCollection.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture, ByRef tabBaseCollection As Dictionary(Of String, tabTabBase))

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mobjCulture = argCulture
        Me.m_tabBaseCollection = tabBaseCollection
        SetupImageGalleries()
        InitializeSettings()
        mblnFormDoneLoading = True

    End Sub

    Public Sub New(ByRef argCulture As Culture, ByRef tabCollection As Janus.Windows.UI.Tab.UITabPageCollection)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mobjCulture = argCulture
        Me.m_tabCollection = tabCollection
        SetupImageGalleries()
        InitializeSettings()
        mblnFormDoneLoading = True

    End Sub

    ''' <summary>
    ''' This overload sets m_tabCollection to Nothing and leaves m_tabBaseCollection unassigned.
    ''' </summary>
    Public Sub New(ByRef argCulture As Culture)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mobjCulture = argCulture
        Me.m_tabCollection = Nothing
        SetupImageGalleries()
        InitializeSettings()
        mblnFormDoneLoading = True

    End Sub

    ''' <summary>
    ''' Zoom scales images to fit without changing their aspect ratio, so photos fit in 95x125 and
    ''' logos in 175x70.
    ''' </summary>
    Private Sub SetupImageGalleries()
        imgAgentPhoto.ImageHeight = 125
        imgAgentPhoto.ImageWidth = 95

        imgAgentPhoto.ImageSizeMode = PictureBoxSizeMode.Zoom

        imgCompanyLogo.ImageHeight = 70
        imgCompanyLogo.ImageWidth = 175

        imgCompanyLogo.ImageSizeMode = PictureBoxSizeMode.Zoom
    End Sub

    Private Sub InitializeSettings()

        InitGeneralTab()
        InitScheduleTab()
        InitLocalSettingsTab()
        InitEmailTab()
        InitCommissionTab()
        ' Commission defaults are filled right after InitCommissionTab, before the client defaults
        ' tab is set up.
        CommissionRatesCtl.PopulateDefaults()
        InitClientDefaultsTab()
        InitCustomFieldsTab()
        InitLogosAndPhotos()
        InitNetworkTab()

    End Sub

    ''' <summary>
    ''' The two option buttons always get opposite values, and the path label is shown only in
    ''' network mode. mstrOldNetworkDatabasePath and mblnIsNetworkDB keep the path and mode as they
    ''' were when the form loaded.
    ''' </summary>
    Private Sub InitNetworkTab()
        mstrNetworkDatabasePath = mobjCulture.NetworkDBPath
        optUseLocalDatabase.Checked = Not mobjCulture.UseNetworkDB
        optUseNetworkDatabase.Checked = mobjCulture.UseNetworkDB
        lblNetworkDBPath.Text = mstrNetworkDatabasePath
        ToolTip1.SetToolTip(lblNetworkDBPath, mstrNetworkDatabasePath)
        lblNetworkDBPath.Visible = mobjCulture.UseNetworkDB
        mstrOldNetworkDatabasePath = mstrNetworkDatabasePath
        mblnIsNetworkDB = mobjCulture.UseNetworkDB
    End Sub
End Class
