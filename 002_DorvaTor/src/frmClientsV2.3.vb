' Loads, shows and edits a client's record on this client dialog. The contact-history grid is
' filled from CLIENTHISTORY, and its buttons and double-click open item dialogs or run deletes,
' then rebuild the grid. The general and buyer tabs get their lookup combo lists first and are
' then filled from the client's row. The province lists depend on the selected country.
' PopulateData needs the sharing status read before the general tab, and the general tab run
' before the buyer tab, because each later step reads a module field the earlier one sets.
Imports System.Text
Imports System.Data.OleDb
Partial Public Class frmClientsV2
    Inherits dlgBaseDialog
    Implements IRefreshable

    ''' <summary>
    ''' Rebinds gridMain to a fresh query of the current client's history rows. When argResetColumns
    ''' is False, the column widths and the current row are captured first and reapplied after the
    ''' rebind, so a refresh keeps the user's layout. When it is True, fixed default widths are
    ''' applied instead.
    ''' </summary>
    Public Sub RefreshContactHistoryGrid(Optional ByVal argResetColumns As Boolean = False)
        Me.SuspendLayout()
        Dim cn As OleDbConnection
        Dim da As OleDbDataAdapter
        Dim ds As DataSet
        Dim intDateWidth, intDescriptionWidth, intActionWidth, intRow As Integer
        ' These values are read before SetDataBinding and RetrieveStructure run below, which build
        ' the column set again from the new data.
        If Not argResetColumns Then
            intDateWidth = gridMain.RootTable.Columns("Date").Width
            intDescriptionWidth = gridMain.RootTable.Columns("Description").Width
            intActionWidth = gridMain.RootTable.Columns("Action").Width
            intRow = gridMain.Row
        End If
        Cursor.Current = Cursors.WaitCursor
        cn = New OleDbConnection()
        da = New OleDbDataAdapter()
        ds = New DataSet()
        Dim sb As New StringBuilder()
        ' ID is selected first and hidden later, so Cells(0) of a row holds the record key that
        ' EditContactHistory passes on. Rows come newest first.
        sb.Append("SELECT ID, DateEntered as [Date], Description, Action FROM CLIENTHISTORY WHERE ChildRecID = ? ORDER BY DateEntered DESC;")
        cn.ConnectionString = My.Forms.frmMain.objCulture.DatabaseConnString
        da.SelectCommand = New OleDbCommand(sb.ToString(), cn)
        ' OleDb binds parameters by position, so the name given here is ignored. An unset object
        ' ID is sent as an empty string rather than Nothing.
        da.SelectCommand.Parameters.AddWithValue("@ChildRecID", If(mobjObjectID, String.Empty))
        ' Fill opens and closes the connection itself. On a database error the layout and cursor
        ' are restored before leaving, and the grid keeps its previous binding.
        Try
            da.Fill(ds)
        Catch ex As OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " & ex.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Me.ResumeLayout()
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        gridMain.SetDataBinding(ds, ds.Tables(0).TableName)
        gridMain.RetrieveStructure()
        ' Dates show as a three-letter month, a two-digit day and a four-digit year, separated by
        ' hyphens.
        gridMain.RootTable.Columns("Date").FormatString = "MMM-dd-yyyy"
        If argResetColumns Then
            gridMain.RootTable.Columns("ID").Visible = False
            gridMain.RootTable.Columns("Date").Width = 35
            gridMain.RootTable.Columns("Description").Width = 175
            gridMain.RootTable.Columns("Action").Width = 100
        Else
            gridMain.RootTable.Columns("ID").Visible = False
            gridMain.RootTable.Columns("Date").Width = intDateWidth
            gridMain.RootTable.Columns("Description").Width = intDescriptionWidth
            gridMain.RootTable.Columns("Action").Width = intActionWidth
            ' The saved row is restored only if it still exists. For example, with intRow 5 and
            ' only 3 rows left after a delete, 5 > 2, so the selection is left where the rebind
            ' put it.
            If intRow <= gridMain.RowCount - 1 Then
                gridMain.Row = intRow
            End If
        End If
        Me.ResumeLayout()
        Cursor.Current = Cursors.Default
        cn.Close()
        cn = Nothing
    End Sub

    Private Sub btnNewContactHist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewContactHist.Click
        ' SavedBeforeAdding must succeed first, so that the new history item has a stored ObjectID
        ' to attach to.
        If Not SavedBeforeAdding("Contact History") Then Exit Sub
        If New frmClientHistoryItem(Enumerations.DialogMode.NewRecord, ObjectID).ShowDialog() = Windows.Forms.DialogResult.OK Then RefreshContactHistoryGrid()
    End Sub

    Private Sub EditContactHistory() Handles btnEditContactHist.Click, gridMain.RowDoubleClick
        ' Does nothing when no row is selected or the selected row is not a data record, because
        ' only record rows carry an ID in Cells(0).
        If gridMain.SelectedItems.Count = 0 OrElse gridMain.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        Dim frm As New frmClientHistoryItem(Enumerations.DialogMode.EditRecord, ObjectID, gridMain.SelectedItems(0).GetRow().Cells(0).Text)
        If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then RefreshContactHistoryGrid()
    End Sub

    Private Sub btnDeleteContactHist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteContactHist.Click
        ' The grid is refreshed only when DeleteSelectedRows reports that rows were removed.
        If DeleteSelectedRows(gridMain, New HistoryItem(frmMain.objCulture, Enumerations.HistoryItemType.ClientHistoryItem)) Then RefreshContactHistoryGrid()
    End Sub

    Private Sub btnClearClientHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearClientHistory.Click
        ' Skips the delete when the grid is empty, or when the user answers No. No is the default
        ' button, so pressing Enter does not delete.
        If gridMain.RowCount = 0 OrElse MessageBox.Show("Really delete all history records for this Client?", "Confirm Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.No Then Exit Sub
        Using objConnection As New OleDbConnection(frmMain.objCulture.DatabaseConnString)
            objConnection.Open()
            ' Removes every history row of this client in one statement. The grid is refreshed
            ' only after the Using blocks have disposed the connection.
            Using objCommand As New OleDbCommand("DELETE FROM CLIENTHISTORY WHERE ChildRecID = ?", objConnection)
                objCommand.Parameters.AddWithValue("?", ObjectID)
                objCommand.ExecuteNonQuery()
            End Using
        End Using
        RefreshContactHistoryGrid()
    End Sub

    Private Sub PopulateGeneralTabComboBoxes()
        ' One BusinessObject fills all four lists. Each InitListUI call also fills the matching ID
        ' ArrayList, so a combo index maps to a row ID.
        Dim objBO As New BusinessObject(My.Forms.frmMain.objCulture, "CUSTOMER", My.Forms.frmMain.objCulture.DatabaseConnString)

        'Country
        objBO.InitListUI("SELECT ID, NAME FROM COUNTRY ORDER BY COUNTRY.NAME;", "NAME", cboCountry, mobjCountryIDs, My.Forms.frmMain.objCulture.DatabaseConnString, True)
        Try
            ' The culture's default country is used as a list index. An index the combo rejects
            ' raises an exception, which falls back to the first item, or to no selection when the
            ' list is empty.
            cboCountry.SelectedIndex = My.Forms.frmMain.objCulture.DefaultCountry
            If cboCountry.SelectedIndex < 0 Then cboCountry.SelectedIndex = 0
        Catch ex As System.Exception
            If cboCountry.Items.Count > 0 Then
                cboCountry.SelectedIndex = 0
            Else
                cboCountry.SelectedIndex = -1
            End If
        End Try

        'ProvState
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE WHERE COUNTRYID = """ _
            & mobjCountryIDs(cboCountry.SelectedIndex).ToString() _
            & """ ORDER BY PROVINCE.ABBREVIATION;", _
            "PROV", cboProvState, mobjProvinceIDs, My.Forms.frmMain.objCulture.DatabaseConnString, True)
        Try
            cboProvState.SelectedIndex = My.Forms.frmMain.objCulture.DefaultProvinceState
        Catch ex As System.Exception
            If cboProvState.Items.Count > 0 Then
                cboProvState.SelectedIndex = 0
            Else
                cboProvState.SelectedIndex = -1
            End If
        End Try

        ' Runs after the country list is filled, because it decorates the items that already
        ' exist.
        SetupHardCodedCountryIcons()

        'Type
        objBO.InitListUI("SELECT ID, TypeDescr FROM CUSTOMERTYPE ORDER BY CUSTOMERTYPE.TypeDescr;", "TypeDescr", cboType, mobjClientTypes, My.Forms.frmMain.objCulture.DatabaseConnString, False)
        'Pay frequency
        objBO.InitListUI("SELECT ID, PayFreqName FROM PAYFREQ ORDER BY PAYFREQ.PayFreqName;", "PayFreqName", cboPayFreq, mobjPayFreqs, My.Forms.frmMain.objCulture.DatabaseConnString, False)
        objBO = Nothing
    End Sub

    ''' <summary>
    ''' A country chosen after loading lists its own provinces or states.
    ''' </summary>
    Private Sub cboCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCountry.SelectedIndexChanged
        ' mblnDoneLoading keeps province lists from being rebuilt while the form is still loading.
        ' The index check avoids looking up ID -1 when nothing is selected.
        If mblnDoneLoading AndAlso cboCountry.SelectedIndex >= 0 Then ListProvinces(mobjCountryIDs(cboCountry.SelectedIndex).ToString, cboProvState, mobjProvinceIDs)
    End Sub

    ''' <summary>
    ''' Fills a province/state list (of the client, listing or Options window) with the provinces
    ''' or states of the country argCountryID, after a blank item.
    ''' </summary>
    Friend Shared Sub ListProvinces(ByVal argCountryID As String, ByVal cboProvState As Janus.Windows.EditControls.UIComboBox, ByVal arrProvinceIDs As ArrayList)
        Dim objBO As New BusinessObject(frmMain.objCulture, "CUSTOMER", frmMain.objCulture.DatabaseConnString)
        ' Embedded double quotes in the ID are doubled so the value stays inside the quoted
        ' literal. For example, a"b becomes a""b.
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE WHERE COUNTRYID = """ & argCountryID.Replace("""", """""") & _
            """ ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvState, arrProvinceIDs, frmMain.objCulture.DatabaseConnString, True)
    End Sub

    Private Sub SetupHardCodedCountryIcons()
        For Each objItem As Janus.Windows.EditControls.UIComboBoxItem In cboCountry.Items
            ' ToUpper makes the match case-insensitive, so Canada and CANADA both get the ca
            ' image. Countries not listed keep their existing image.
            Select Case objItem.Text.ToUpper()
                Case "CANADA"
                    objItem.Image = My.Resources.ca
                Case "UNITED STATES", "USA", "UNITED STATES OF AMERICA"
                    objItem.Image = My.Resources.us
                Case "MEXICO"
                    objItem.Image = My.Resources.mx
            End Select
        Next
    End Sub

    Private Sub PopulateBuyerInformationComboboxes()
        Dim objBO As New BusinessObject(My.Forms.frmMain.objCulture, "CUSTOMER", My.Forms.frmMain.objCulture.DatabaseConnString)

        'Primary ProvState
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvStatePrimary, mobjProvincePrimaryIDs, My.Forms.frmMain.objCulture.DatabaseConnString, True)
        Try
            cboProvStatePrimary.SelectedIndex = My.Forms.frmMain.objCulture.DefaultProvinceState
        Catch ex As System.Exception
            If cboProvStatePrimary.Items.Count > 0 Then
                cboProvStatePrimary.SelectedIndex = 0
            Else
                cboProvStatePrimary.SelectedIndex = -1
            End If
        End Try

        'Secondary ProvState
        objBO.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] FROM PROVINCE ORDER BY PROVINCE.ABBREVIATION;", "PROV", cboProvStateSecondary, mobjProvinceSecondaryIDs, My.Forms.frmMain.objCulture.DatabaseConnString, True)
        Try
            cboProvStateSecondary.SelectedIndex = My.Forms.frmMain.objCulture.DefaultProvinceState
        Catch ex As System.Exception
            If cboProvStateSecondary.Items.Count > 0 Then
                cboProvStateSecondary.SelectedIndex = 0
            Else
                cboProvStateSecondary.SelectedIndex = -1
            End If
        End Try

        objBO.InitListUI("SELECT ID, PARKINGTYPE FROM PARKINGTYPE ORDER BY PARKINGTYPE.PARKINGTYPE;", "PARKINGTYPE", cboParkingBuyer, mobjParkingTypeBuyerIDs, My.Forms.frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, PROPERTYTYPE FROM PROPERTYTYPE ORDER BY PROPERTYTYPE.PROPERTYTYPE;", "PROPERTYTYPE", cboPropTypeBuyer, mobjPropertyTypeBuyerIDs, My.Forms.frmMain.objCulture.DatabaseConnString, False)
        objBO.InitListUI("SELECT ID, HOMESTYLE FROM HOMESTYLE ORDER BY HOMESTYLE.HOMESTYLE;", "HOMESTYLE", cboHomeStyleBuyer, mobjHomeStyleTypeBuyerIDs, My.Forms.frmMain.objCulture.DatabaseConnString, False)

        ' These combos are not filled from the database here. When they have items, they start on
        ' the first one.
        If cboPrequalified.Items.Count > 0 Then
            cboPrequalified.SelectedIndex = 0
        End If
        If cboRentOrOwnBuyer.Items.Count > 0 Then
            cboRentOrOwnBuyer.SelectedIndex = 0
        End If
        If cboPlanningToBuy.Items.Count > 0 Then
            cboPlanningToBuy.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The ObjectID parameter hides the form's property of the same name inside this method.
    ''' </summary>
    Private Sub GetSharingStatus(ByVal ObjectID As String)
        Dim intStatus As Integer = 0
        intStatus = CInt(Culture.GetNumericField("CUSTOMER", "SharingStatus", "ID = """ & ObjectID & """", My.Forms.frmMain.objCulture.DatabaseConnString, ""))
        ' A result of -1 leaves mSharingStatus as it was. Any other value is cast to the
        ' sharing-status enumeration.
        If intStatus <> -1 Then
            mSharingStatus = CType(intStatus, Enumerations.ClientSharingStatus)
        End If
    End Sub

    Private Sub PopulateData(ByVal ObjectId As String)
        'The PopulateData routine is called when an existing record
        'is being opened.  The Object ID is passed.  This function
        'should set all modules level variables for the object as
        'well as populate all controls with the relevant data.
        GetSharingStatus(ObjectId)
        ' Must follow GetSharingStatus, because it branches on mSharingStatus. It also sets
        ' mSharedRecordIsNewer, which PopulateBuyerInfoTab reads next.
        PopulateGeneralTab(ObjectId)
        PopulateBuyerInfoTab(ObjectId)
        PopulateHomePurchaseTab(ObjectId)
        PopulateNotesTab(ObjectId)
        ' APPLY COMMISSION VALUE IN TAB #4
        mblnCommissionReadyToCalculate = True
        Me.LoadClientCommissionTablePurchase(ObjectId)
        ' Reset after every tab is filled, so the values just loaded do not count as unsaved
        ' edits.
        mblnDirty = False

    End Sub
    Private Sub PopulateNotesTab(ByVal argObjectId As String)
        Me.RefreshNotesGrid(True)
    End Sub
    Private Sub PopulateGeneralTab(ByVal argObjectId As String)
        Dim objClient As Client
        Dim aRecord As System.Data.IDataReader
        objClient = New Client(My.Forms.frmMain.objCulture)
        ' The shared copy is read only for a client shared in either direction, and only when it
        ' is newer than the local record. The newer state is recorded for the buyer tab.
        If Me.mSharingStatus = Enumerations.ClientSharingStatus.SharedByMe Or Me.mSharingStatus = Enumerations.ClientSharingStatus.SharedToMe Then
            If objClient.SharedRecordIsNewer(argObjectId) Then
                mSharedRecordIsNewer = True
                aRecord = objClient.GetSharedRecord(argObjectId)
            Else
                aRecord = objClient.GetRecord(argObjectId)
            End If
        Else
            aRecord = objClient.GetRecord(argObjectId)
        End If
        Try
            ' Exiting here still runs the Finally block, which closes the client's data-access
            ' object.
            If aRecord Is Nothing Then Exit Sub
            Do Until aRecord.Read = False
                'Mask Manipulation first
                txtTelephone.Mask = DataAccess.DBNz(aRecord.Item("TelephoneMask"))
                txtCell.Mask = DataAccess.DBNz(aRecord.Item("CellularMask"))
                txtFax.Mask = DataAccess.DBNz(aRecord.Item("FaxMask"))
                txtPostCode.Mask = DataAccess.DBNz(aRecord.Item("PostCodeMask"))

                'Apply data values from Database to bound controls
                txtAddress1.Text = DataAccess.DBNz(aRecord.Item("Address1"))
                txtAddress2.Text = DataAccess.DBNz(aRecord.Item("Address2"))
                txtCell.Text = DataAccess.DBNz(aRecord.Item("Cellular"))
                txtCity.Text = DataAccess.DBNz(aRecord.Item("City"))
                ' CreateDate is converted with ToString instead of DBNz. A null date therefore
                ' becomes DBNull's empty string.
                txtCreateDate.Text = aRecord.Item("CreateDate").ToString
                txtCreatedBy.Text = DataAccess.DBNz(aRecord.Item("CreateUser"))
                txtClientNum.Text = DataAccess.DBNz(aRecord.Item("ClientNum"))
                txtFirstName.Text = DataAccess.DBNz(aRecord.Item("FirstName"))
                txtLastName.Text = DataAccess.DBNz(aRecord.Item("LastName"))
                txtLastUpdated.Text = aRecord.Item("LastUpdatedDate")
                txtSalary.Text = DataAccess.DBNz(aRecord.Item("Salary"))
                txtEmailAddress.Text = DataAccess.DBNz(aRecord.Item("EmailAddress"))
                txtTelephone.Text = DataAccess.DBNz(aRecord.Item("Telephone"))
                txtFax.Text = DataAccess.DBNz(aRecord.Item("FaxNumber"))
                txtEmployerOrCompany.Text = DataAccess.DBNz(aRecord.Item("EmployerCompany"))
                txtUpdatedBy.Text = DataAccess.DBNz(aRecord.Item("LastUpdatedUser"))
                txtPostCode.Text = DataAccess.DBNz(aRecord.Item("PostCode"))
                ' A null birth date leaves cboDateOfBirth at its current value.
                If Not IsDBNull(aRecord.Item("DateOfBirth")) Then
                    cboDateOfBirth.Value = CDate(aRecord.Item("DateOfBirth"))
                End If
                ' The same column feeds both the module flag used for commissions and the override
                ' checkbox.
                mblnUseCustomCommissionPurchase = CBool(aRecord.Item("UseCustomCommissionPurchase"))
                chkOverridePurchase.Checked = CBool(aRecord.Item("UseCustomCommissionPurchase"))
                SetActiveFlags(CBool(aRecord.Item("ActiveFlag")))
                SetHotProspectFlags(CBool(aRecord.Item("HotProspect")))

                Try
                    ' The lookups turn stored IDs into display text for the combos. The province
                    ' list is rebuilt for the loaded country before its province is selected. If a
                    ' column is missing from the reader, an IndexOutOfRangeException skips the
                    ' remaining assignments for that row, and the loop goes on.
                    cboPayFreq.SelectedItem = Culture.GetTextField("PAYFREQ", "PAYFREQNAME", "ID=""" & DataAccess.DBNz(aRecord.Item("PayFrequencyID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")
                    'Country
                    cboCountry.SelectedValue = Culture.GetTextField("COUNTRY", "NAME", "ID=""" & DataAccess.DBNz(aRecord.Item("CountryID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")

                    'Default the province list on country change
                    objClient.InitListUI("SELECT ID, (ABBREVIATION & ' - ' & NAME) AS [PROV] " _
                        & "FROM PROVINCE " _
                        & "WHERE COUNTRYID = """ _
                        & mobjCountryIDs(CInt(cboCountry.SelectedIndex)).ToString() _
                        & """ ORDER BY PROVINCE.ABBREVIATION;", _
                        "PROV", cboProvState, mobjProvinceIDs, My.Forms.frmMain.objCulture.DatabaseConnString, False)

                    ' ProvState
                    cboProvState.SelectedValue = Culture.GetTextField("PROVINCE", "ABBREVIATION & "" - "" & NAME AS [PROV]", "ID=""" & DataAccess.DBNz(aRecord.Item("ProvStateID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "PROV", "")
                    'Type
                    cboType.SelectedItem = Culture.GetTextField("CUSTOMERTYPE", "TypeDescr", "ID=""" & DataAccess.DBNz(aRecord.Item("TypeID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")
                    'GROUPS
                    lblAssignedToGroups.Text = Client.GetGroupAssignments(argObjectId)
                Catch ex As System.IndexOutOfRangeException
                End Try

            Loop
        Finally
            ' Runs on both normal and early exit. It releases the reader and the client's
            ' data-access object.
            If aRecord IsNot Nothing Then aRecord.Close()
            aRecord = Nothing
            If objClient.DataAccObject IsNot Nothing Then objClient.DataAccObject.Close()
            objClient = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Fills the buyer tab from the client's buyer child row. It reads the shared copy only when
    ''' PopulateGeneralTab found the shared record newer, so it depends on being called after that
    ''' method.
    ''' </summary>
    Private Sub PopulateBuyerInfoTab(ByVal argObjectId As String)
        Dim objBuyer As New Client_BuyerInfo(My.Forms.frmMain.objCulture)
        Dim aRecord As System.Data.IDataReader

        If Me.mSharingStatus = Enumerations.ClientSharingStatus.SharedByMe Or Me.mSharingStatus = Enumerations.ClientSharingStatus.SharedToMe Then
            If mSharedRecordIsNewer Then
                aRecord = objBuyer.GetSharedRecord(argObjectId)
            Else
                aRecord = objBuyer.GetChildRecord("CustomerId", argObjectId)
            End If
        Else
            aRecord = objBuyer.GetChildRecord("CustomerId", argObjectId)
        End If

        ' Leaves the tab unchanged when no reader is returned.
        If aRecord Is Nothing Then Exit Sub
        Do Until aRecord.Read = False
            'Main Buyer Info
            'Purchase Location
            txtPrimaryCity.Text = DataAccess.DBNz(aRecord.Item("PrimaryCity"))
            txtSecondaryCity.Text = DataAccess.DBNz(aRecord.Item("SecondaryCity"))
            txtNeighbourhoodBuyer.Text = DataAccess.DBNz(aRecord.Item("Neighbourhood"))
            txtMLSAreas.Text = DataAccess.DBNz(aRecord.Item("MLSAreas"))
            txtSchoolDistrict.Text = DataAccess.DBNz(aRecord.Item("SchoolDistrict"))

            'Property Stats
            txtMinPrice.Text = Format(aRecord.Item("MinPrice"), "0.00")
            txtMaxPrice.Text = Format(aRecord.Item("MaxPrice"), "0.00")
            txtLotSizeBuyer.Text = DataAccess.DBNz(aRecord.Item("LotSize"))
            txtSquareFootageBuyer.Text = DataAccess.DBNz(aRecord.Item("SquareFeet"))
            txtNumBedroomsBuyer.Text = DataAccess.DBNz(aRecord.Item("MinBedrooms"))
            txtNumFullBathBuyer.Text = DataAccess.DBNz(aRecord.Item("MinFullBathrooms"))
            txtNumHalfBathBuyer.Text = DataAccess.DBNz(aRecord.Item("MinHalfBathrooms"))

            'Property Details
            txtBuyerNotes.Text = DataAccess.DBNz(aRecord.Item("BuyerNotes"))
            ' A missing column raises IndexOutOfRangeException, which skips the remaining combo
            ' assignments for that row.
            Try

                cboProvStatePrimary.SelectedItem = Culture.GetTextField("PROVINCE", "ABBREVIATION & "" - "" & NAME AS [PROV]", "ID=""" & DataAccess.DBNz(aRecord.Item("PrimaryProvStateID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "PROV", "")
                'ProvState2
                cboProvStateSecondary.SelectedItem = Culture.GetTextField("PROVINCE", "ABBREVIATION & "" - "" & NAME AS [PROV]", "ID=""" & DataAccess.DBNz(aRecord.Item("SecondaryProvStateID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "PROV", "")
                cboPropTypeBuyer.SelectedItem = Culture.GetTextField("PROPERTYTYPE", "PROPERTYTYPE", "ID=""" & DataAccess.DBNz(aRecord.Item("PropertyTypeID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")
                cboHomeStyleBuyer.SelectedItem = Culture.GetTextField("HOMESTYLE", "HOMESTYLE", "ID=""" & DataAccess.DBNz(aRecord.Item("HomeStyleID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")
                cboParkingBuyer.SelectedItem = Culture.GetTextField("PARKINGTYPE", "PARKINGTYPE", "ID=""" & DataAccess.DBNz(aRecord.Item("ParkingTypeID")) & """", My.Forms.frmMain.objCulture.DatabaseConnString, "", "")
                ' These combos hold fixed items, so the stored text is assigned directly and no
                ' lookup is needed.
                cboRentOrOwnBuyer.SelectedItem = DataAccess.DBNz(aRecord.Item("RentOrOwn"))
                cboPlanningToBuy.SelectedItem = DataAccess.DBNz(aRecord.Item("PlanningToBuy"))
            Catch ex As System.IndexOutOfRangeException

            End Try

        Loop
        ' Releases the reader and the buyer object's data-access connection once all rows are
        ' read.
        aRecord.Close()
        aRecord = Nothing
        objBuyer.DataAccObject.Close()
        objBuyer = Nothing
    End Sub
End Class
