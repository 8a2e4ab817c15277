Option Explicit On 

Imports VB = Microsoft.VisualBasic
Imports System.Text.StringBuilder
Imports System.Data.OleDb
Imports System.Drawing
Imports System.Drawing.Printing

Imports MSOUTLOOKLib

Partial Public Class frmClientsV2
    Inherits dlgBaseDialog
    Implements IRefreshable

    ' Maintain a collection of all tabs and their dependencies
    Private mobjCountryIDs As New ArrayList
    Private mobjProvinceIDs As New ArrayList
    Private mobjClientTypes As New ArrayList
    Private mobjPayFreqs As New ArrayList
    Private mobjProvincePrimaryIDs As New ArrayList
    Private mobjProvinceSecondaryIDs As New ArrayList
    Private mobjParkingTypeBuyerIDs As New ArrayList
    Private mobjPropertyTypeBuyerIDs As New ArrayList
    Private mobjHomeStyleTypeBuyerIDs As New ArrayList
    Private mobjClientGroups As New ArrayList
    Private mblnDoneLoading As Boolean = False

    Private mobjObjectID As String = ""
    Public Property ObjectID() As String
        Get
            Return Me.mobjObjectID
        End Get
        Set(ByVal Value As String)
            Me.mobjObjectID = Value
        End Set
    End Property

    Private mblnDirty As Boolean = False

    'Dirty flag used for grids
    Friend Property Dirty() As Boolean
        Get
            Return Me.mblnDirty
        End Get
        Set(ByVal Value As Boolean)
            Me.mblnDirty = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the dialog in a fixed order: combo lists first, then the record or the new-record
    ''' defaults, and only then the loading flag and the reminder copies.
    ''' </summary>
    Public Sub New(ByRef argRefreshableObject As IRefreshable, _
                   ByVal argMode As Enumerations.DialogMode, _
                   ByRef tabBaseCollection As System.Collections.Generic.Dictionary(Of String, tabTabBase), _
                   Optional ByVal ObjectId As String = Nothing, _
                   Optional ByVal SuppressOLEOperations_ForMultiThreading As Boolean = False)
        MyBase.New(argMode, "Client")

        'Start an hour glass for wait.
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.

        If SuppressOLEOperations_ForMultiThreading = False Then

            ' For some reason the auto-complete drop down, defined by control
            ' properties at design time, stopped working around Jan-Mar 2007.
            ' While debugging this, it was found that adding the code below
            ' makes the auto-complete work again. This code isn't the greatest,
            ' but it's better than nothing.
            ' When problems with other combo-boxes (other than frmClients) were
            ' reported, similar code was added.
            Me.cboType.AutoCompleteSource = AutoCompleteSource.ListItems
            ' Setting AutoCompleteMode needs an STA thread, so this whole block is skipped when
            ' SuppressOLEOperations_ForMultiThreading is True.
            Me.cboType.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboPayFreq.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboPayFreq.AutoCompleteMode = AutoCompleteMode.Append

            Me.cboPlanningToBuy.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboPlanningToBuy.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboProvStateSecondary.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboProvStateSecondary.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboRentOrOwnBuyer.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboRentOrOwnBuyer.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboParkingBuyer.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboParkingBuyer.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboPropTypeBuyer.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboPropTypeBuyer.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboHomeStyleBuyer.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboHomeStyleBuyer.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboProvStatePrimary.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboProvStatePrimary.AutoCompleteMode = AutoCompleteMode.Append
            Me.cboPrequalified.AutoCompleteSource = AutoCompleteSource.ListItems
            Me.cboPrequalified.AutoCompleteMode = AutoCompleteMode.Append

        End If

        m_tabBaseCollection = tabBaseCollection

        ' Assigned the argument object to the object private/global variable
        Me.mobjRefreshable = argRefreshableObject

        ' Populates comboboxes on tab general
        PopulateGeneralTabComboBoxes()


        ' Both combo groups must be filled before Initialize, because it sets SelectedIndex, which
        ' throws if the index is beyond the list's items.
        PopulateBuyerInformationComboboxes()

        'Creates and scripts view for autosearch
        Initialize(argMode, ObjectId)

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default


        ' Set only after Initialize has finished, so anything that happened while this was False
        ' happened during loading.
        mblnDoneLoading = True

        ' Initialize Real Remind Changes
        mblnTMPRealRemind_ListingDateEnabled = mblnRealRemind_ListingDateEnabled
        mblnTMPRealRemind_SaleDateEnabled = mblnRealRemind_SaleDateEnabled
        mblnTMPRealRemind_PossessionDateEnabled = mblnRealRemind_PossessionDateEnabled
        mblnTMPRealRemind_PurchaseDateEnabled = mblnRealRemind_PurchaseDateEnabled


    End Sub


    Public Sub Initialize(ByVal argMode As Enumerations.DialogMode, Optional ByVal ObjectId As String = Nothing)

        ' An edit with no ObjectId loads nothing and still builds the title from the empty name
        ' boxes.
        If argMode = Enumerations.DialogMode.EditRecord Then
            If ObjectId IsNot Nothing Then

                ' This is an edit record so repopulate the data from the database
                Me.mobjObjectID = ObjectId
                Me.PopulateData(ObjectId)
                Me.RefreshContactHistoryGrid(True)
                Me.RefreshListingsGrid(True)
                Me.RefreshFeesGrid(True)

            End If

            ' Set this form's title
            Me.Text = "Edit Client - " & Me.txtFirstName.Text & " " & Me.txtLastName.Text

        End If


        If argMode = Enumerations.DialogMode.NewRecord Then
            ' Set the masks
            Me.txtTelephone.Mask = frmMain.objCulture.TelephoneMask
            Me.txtCell.Mask = frmMain.objCulture.TelephoneMask
            Me.txtFax.Mask = frmMain.objCulture.TelephoneMask
            Me.txtPostCode.Mask = frmMain.objCulture.PostCodeMask

            ' Set default city
            Me.txtCity.Text = frmMain.objCulture.DefaultCity

            ' Disable the view menu when creating a new client
            Me.ViewToolStripMenuItem.Enabled = False

            ' Set default client type and payment freq creating a new record.
            Me.cboType.SelectedIndex = frmMain.objCulture.DefaultClientType
            ' Both culture defaults must be valid indexes into lists already filled by
            ' PopulateGeneralTabComboBoxes.
            Me.cboPayFreq.SelectedIndex = frmMain.objCulture.DefaultPayFrequency

            ' Set the date of birth and purchase default to today's date 
            Me.cboDateOfBirth.Value = Today.Date
            Me.cboPurchaseDate.Value = Today.Date

            ' Set active status to checked ( set to true )
            Me.chkActiveStatus.Checked = True

            ' Set the cursor to the first text field on a new record
            Me.txtFirstName.Select()


            ' Add the grids to initial state
            Me.RefreshContactHistoryGrid(True)
            ' The first refresh of each grid passes True, because a False refresh reads column
            ' widths that only exist after an earlier refresh.
            Me.RefreshListingsGrid(True)
            Me.RefreshFeesGrid(True)
            Me.RefreshNotesGrid(True)
            mblnCommissionReadyToCalculate = True

            ' Load Client Commission Table Purchase
            LoadClientCommissionTablePurchase(ObjectId)

        End If

    End Sub

    ' Save client information
    Protected Overrides Function Save() As Boolean

        'Detect new record
        If Mode = Enumerations.DialogMode.NewRecord Then

            ' Check to see if we have reached the client limit
            If Client.CheckIfOverClientLimit() = True Then
                ' Returning False leaves the new client unsaved once the limit is reached.
                Return False
            End If

            Return SaveClient()

            'Edit client
        ElseIf Mode = Enumerations.DialogMode.EditRecord Then

            ' Any other mode falls through to End Function, and a VB Boolean function with no
            ' Return gives False.
            If ReSave() = True Then
                Return True
            Else
                Return False
            End If

        End If

    End Function

    Public Sub RefreshMe() Implements IRefreshable.RefreshMe
        ' False keeps the user's current column widths and, where it still exists, the selected
        ' row.
        RefreshContactHistoryGrid(False)
        RefreshListingsGrid(False)
        RefreshFeesGrid(False)
    End Sub


    Public Sub RefreshListingsGrid(Optional ByVal argResetColumns As Boolean = False)

        'Core code copied with cosmetic changes for coding and alias tables from suspended refresh.
        '***************************************************************************************

        ' Suspend painting until the data binding is complete
        Me.SuspendLayout()
        Dim oldMLSNumber As Integer
        Dim oldAddress As Integer
        Dim oldListedSold As Integer
        Dim oldListedDate As Integer
        Dim oldListPrice As Integer
        Dim oldSoldDate As Integer
        Dim oldSoldPrice As Integer
        Dim oldType As Integer
        Dim oldStatus As Integer
        Dim oldRegion As Integer
        Dim oldNeighbourhood As Integer
        Dim oldRowIndex As Integer

        ' Save current column width if user does not want to reset to defaults.
        If argResetColumns = False Then   ' Save the current column widths from the last selected client.
            ' The widths must be read here, before RetrieveStructure rebuilds the columns and
            ' discards them. This needs the columns from an earlier refresh.
            oldMLSNumber = Me.gridListings.RootTable.Columns("MLS #").Width
            oldAddress = Me.gridListings.RootTable.Columns("Address").Width
            oldType = Me.gridListings.RootTable.Columns("Type").Width
            oldStatus = Me.gridListings.RootTable.Columns("Status").Width
            oldListPrice = Me.gridListings.RootTable.Columns("List Price").Width
            oldSoldPrice = Me.gridListings.RootTable.Columns("Sold Price").Width
            oldRegion = Me.gridListings.RootTable.Columns("Region").Width
            oldNeighbourhood = Me.gridListings.RootTable.Columns("Neighbourhood").Width
            ' Restored further down only if the row still exists after the reload.
            oldRowIndex = Me.gridListings.Row
        End If

        ' Start a wait cursor because Jet databases do inserts & updates slowly
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' Initializes variables for setting up data source to populate listing grid.

        Dim ListingsConnection As New OleDbConnection
        Dim ListingsDataAdapter As New OleDbDataAdapter
        Dim ListingsDataSet As New DataSet

        ' Builds the SQL Statement
        Dim BuildSQLStmt As New System.Text.StringBuilder
        With BuildSQLStmt
            ' The bracketed aliases become the grid's column keys, so renaming one here means
            ' renaming every Columns("...") lookup below.
            .Append("SELECT CUSTOMER_HOME.ID, CUSTOMER_HOME.Address, CUSTOMER_HOME.MLSNumbers As [MLS #], 1 As Status, PROPERTYTYPE.PropertyType AS [Type], ")
            .Append("CUSTOMER_HOME.CurrentlyListed AS [Listed], CUSTOMER_HOME.ListingPrice AS [List Price], CUSTOMER_HOME.CurrentlySold AS [Sold], ")
            .Append("CUSTOMER_HOME.HomeSalePrice AS [Sold Price], NEIGHBOURHOOD_LEVEL1.NeighbourhoodLevel1Name AS [Region], NEIGHBOURHOOD_LEVEL2.NeighbourhoodLevel2Name AS [Neighbourhood] ")
            ' The LEFT joins keep homes that have no region or neighbourhood, showing those cells
            ' blank.
            .Append("FROM PROPERTYTYPE RIGHT JOIN ((CUSTOMER_HOME LEFT JOIN NEIGHBOURHOOD_LEVEL1 ON CUSTOMER_HOME.RegionID = NEIGHBOURHOOD_LEVEL1.ID) LEFT JOIN NEIGHBOURHOOD_LEVEL2 ON CUSTOMER_HOME.NeighbourhoodID = NEIGHBOURHOOD_LEVEL2.ID) ON PROPERTYTYPE.ID = CUSTOMER_HOME.PropertyTypeID ")
            ' The ? placeholder is filled by position, so parameters must be added in the same
            ' order as the placeholders appear.
            .Append("WHERE (((CUSTOMER_HOME.CustomerID)=?));")
        End With

        ' Configures the connection string
        ListingsConnection.ConnectionString = frmMain.objCulture.DatabaseConnString

        ' Configures the SQL Statement 
        ListingsDataAdapter.SelectCommand = New OleDbCommand(BuildSQLStmt.ToString, ListingsConnection)
        ' OLE DB ignores the "@CustomerID" name and binds by position. A Nothing ObjectID is sent
        ' as an empty string instead of a null.
        ListingsDataAdapter.SelectCommand.Parameters.AddWithValue("@CustomerID", If(mobjObjectID, String.Empty))

        ' Fill the dataset
        Try
            ' Fill opens the closed connection itself and closes it again when it is done.
            ListingsDataAdapter.Fill(ListingsDataSet)
        Catch ex As System.Data.OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.ResumeLayout()
            ' The grid keeps its previous data and layout when the query fails.
            Exit Sub
        End Try

        ' Assigns the datasource to the grid
        Me.gridListings.SetDataBinding(ListingsDataSet, ListingsDataSet.Tables(0).TableName)

        ' Retrieve the structure of the grid. This allows us
        ' to manipulate the grid and set up our defaults
        Me.gridListings.RetrieveStructure()

        'Set BoolType column to CheckBox
        Me.gridListings.RootTable.Columns("Status").ColumnType = Janus.Windows.GridEX.ColumnType.CheckBox
        ' Status is computed in the SELECT, so the checkbox is made read-only.
        Me.gridListings.RootTable.Columns("Status").EditType = Janus.Windows.GridEX.EditType.NoEdit

        'Set properties
        Me.gridListings.RootTable.Columns("Status").Caption = "Status"
        Me.gridListings.RootTable.Columns("Status").HeaderToolTip = "Indicates whether the property is Listed, Sold, or neither"
        Me.gridListings.RootTable.Columns("Status").CellStyle.ImageHorizontalAlignment = Janus.Windows.GridEX.ImageHorizontalAlignment.Near
        Me.gridListings.RootTable.Columns("Status").CellStyle.ImageVerticalAlignment = Janus.Windows.GridEX.ImageVerticalAlignment.Near

        If argResetColumns = True Then
            ' Set Visible property to False for columns that don't need to be displayed.
            Me.gridListings.RootTable.Columns("ID").Visible = False
            Me.gridListings.RootTable.Columns("Sold").Visible = False
            Me.gridListings.RootTable.Columns("Listed").Visible = False

            ' Reset the column widths to pre-sized and desired settings for the listings grid.
            Me.gridListings.RootTable.Columns("MLS #").Width = 75
            Me.gridListings.RootTable.Columns("Address").Width = 100
            Me.gridListings.RootTable.Columns("Type").Width = 75
            Me.gridListings.RootTable.Columns("Status").Width = 40
            Me.gridListings.RootTable.Columns("List Price").Width = 50
            Me.gridListings.RootTable.Columns("Sold Price").Width = 50
            Me.gridListings.RootTable.Columns("Region").Width = 75
            Me.gridListings.RootTable.Columns("Neighbourhood").Width = 75

        Else

            'If the user wants to maintain the current grid settings then reset to current settings.
            ' Set Visible property to False for columns that don't need to be displayed.
            Me.gridListings.RootTable.Columns("ID").Visible = False
            Me.gridListings.RootTable.Columns("Sold").Visible = False
            Me.gridListings.RootTable.Columns("Listed").Visible = False

            ' Reset the column widths to pre-sized and desired settings for the listings grid.
            Me.gridListings.RootTable.Columns("MLS #").Width = oldMLSNumber
            Me.gridListings.RootTable.Columns("Address").Width = oldAddress
            Me.gridListings.RootTable.Columns("Type").Width = oldType
            Me.gridListings.RootTable.Columns("Status").Width = oldStatus
            Me.gridListings.RootTable.Columns("List Price").Width = oldListPrice
            Me.gridListings.RootTable.Columns("Sold Price").Width = oldSoldPrice
            Me.gridListings.RootTable.Columns("Region").Width = oldRegion
            Me.gridListings.RootTable.Columns("Neighbourhood").Width = oldNeighbourhood

            ' Guards against a shorter list after the reload. For example, with old row 5 and 3
            ' rows now (indexes 0 to 2), the selection is left as the grid set it.
            If oldRowIndex <= (Me.gridListings.RowCount - 1) Then
                Me.gridListings.Row = oldRowIndex
            End If

        End If

        ' Resume painting
        Me.ResumeLayout()

        'Return default wait cursor.
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        ' Clean resources
        ListingsConnection.Close()
        ListingsConnection = Nothing
    End Sub

#Region " Listings Grid Management "
    Private Sub EditListing()
        If gridListings.SelectedItems.Count = 0 Then Exit Sub
        If gridListings.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub

        Dim frm As New frmListing(Enumerations.DialogMode.EditRecord, ObjectID, gridListings.SelectedItems(0).GetRow().Cells("ID").Text)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then RefreshListings()
    End Sub

    Private Sub AddNewListing()
        If Not SavedBeforeAdding("Listings") Then Exit Sub

        Dim frm As New frmListing(Enumerations.DialogMode.NewRecord, ObjectID)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then RefreshListings()
    End Sub

    Private Sub DeleteListing()
        If DeleteSelectedRows(gridListings, New Client_HomeInfo(frmMain.objCulture)) Then RefreshListings()
    End Sub

    ' This client's listings and the main window's listing tabs show a changed listing.
    Private Sub RefreshListings()
        RefreshListingsGrid()
        frmMain.RefreshTab("Listed")
        frmMain.RefreshTab("Sold")
    End Sub

    Private Sub btnNewListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewListing.Click
        AddNewListing()
    End Sub

    Private Sub btnEditListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditListing.Click
        EditListing()
    End Sub

    Private Sub btnDeleteListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteListing.Click
        DeleteListing()
    End Sub

    Private Sub gridListings_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles gridListings.RowDoubleClick
        EditListing()
    End Sub

    ''' <summary>
    ''' The Status cell shows whether the property is listed (the home) or sold (the key), or neither.
    ''' </summary>
    Private Sub gridListings_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridListings.FormattingRow
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        If CBool(e.Row.Cells("Listed").Value) Then
            e.Row.Cells("Status").Image = ImageList1.Images("icon_home.gif")
        ElseIf CBool(e.Row.Cells("Sold").Value) Then
            e.Row.Cells("Status").Image = ImageList1.Images("icon_key.gif")
        End If
    End Sub

    ''' <summary>
    ''' In the listings and contact history grids, Enter opens the selected row and Delete deletes
    ''' the selected rows, as their Edit and Delete buttons do.
    ''' </summary>
    Private Sub Grids_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles gridListings.KeyPress, gridMain.KeyPress
        If e.KeyChar <> ChrW(Keys.Enter) Then Exit Sub
        If sender Is gridListings Then EditListing() Else EditContactHistory()
    End Sub

    Private Sub Grids_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles gridListings.KeyUp, gridMain.KeyUp
        If e.KeyCode <> Keys.Delete Then Exit Sub
        If sender Is gridListings Then DeleteListing() Else btnDeleteContactHist_Click(sender, e)
    End Sub
#End Region

End Class
