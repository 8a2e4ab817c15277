Imports System.Text
Imports System.Data.OleDb
Imports DorvaTor.Enumerations

Partial Public Class frmClientsV2
    Inherits dlgBaseDialog
    Implements IRefreshable

#Region " Fees Grid Management "
    ''' <summary>
    ''' Rebinds the fees grid to this client's own purchase fees (PURCHASEFEES).
    ''' </summary>
    Private Sub RefreshFeesGrid(Optional ByVal argResetColumns As Boolean = False)
        RefreshFeesGrid(gridFees, FeeType.Client_Purchase, ObjectID, argResetColumns)
    End Sub

    ''' <summary>
    ''' Rebinds a Fees tab's grid (the client window's or the listing window's) to the own fees of
    ''' the client or listing argParentID. With argResetColumns False it keeps the user's column
    ''' widths and row, so the first call needs True.
    ''' </summary>
    Friend Shared Sub RefreshFeesGrid(ByVal gridFees As Janus.Windows.GridEX.GridEX, ByVal argFeeType As FeeType, ByVal argParentID As String, ByVal argResetColumns As Boolean)

        Dim intOldFeeColWidth As Integer
        Dim intOldDescriptionColWidth As Integer
        Dim intOldAmountColWidth As Integer
        Dim intOldActiveRow As Integer

        If argResetColumns = False Then
            intOldFeeColWidth = gridFees.RootTable.Columns("Fee").Width
            intOldDescriptionColWidth = gridFees.RootTable.Columns("Description").Width
            intOldAmountColWidth = gridFees.RootTable.Columns("Amount").Width
            intOldActiveRow = gridFees.Row
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim objConnection As New OleDbConnection
        Dim objDataAdapter As New OleDbDataAdapter
        Dim objDataSet As New DataSet

        Dim objCommand As New StringBuilder
        objCommand.Append("SELECT ID, FeeName AS [Fee], Description, Amount, IsPercentage AS [Percentage] ")
        objCommand.Append("FROM " & StandardFee.TABLES(argFeeType) & " WHERE " & StandardFee.PARENTCOLUMNS(argFeeType) & " = ? ORDER BY FeeName;")

        objConnection.ConnectionString = frmMain.objCulture.DatabaseConnString
        objDataAdapter.SelectCommand = New OleDbCommand(objCommand.ToString(), objConnection)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("?", If(argParentID, ""))

        Try
            objDataAdapter.Fill(objDataSet)
        Catch oleEx As System.Data.OleDb.OleDbException
            MessageBox.Show("A database error occurred during grid refresh: " + oleEx.Message, "Database Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        gridFees.ClearStructure()
        gridFees.SetDataBinding(objDataSet, objDataSet.Tables(0).TableName)
        gridFees.RetrieveStructure()
        gridFees.RootTable.Columns("Percentage").ColumnType = Janus.Windows.GridEX.ColumnType.Image

        gridFees.RootTable.Columns("ID").Visible = False
        If argResetColumns Then
            gridFees.RootTable.Columns("Fee").Width = 150
            gridFees.RootTable.Columns("Description").Width = 300
            gridFees.RootTable.Columns("Amount").Width = 75
        Else
            gridFees.RootTable.Columns("Fee").Width = intOldFeeColWidth
            gridFees.RootTable.Columns("Description").Width = intOldDescriptionColWidth
            gridFees.RootTable.Columns("Amount").Width = intOldAmountColWidth
            If intOldActiveRow <= gridFees.RowCount - 1 Then
                gridFees.Row = intOldActiveRow
            End If
        End If

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        objConnection.Close()
        objConnection = Nothing
    End Sub

    Private Sub SetFeesDisabledLabelMessage()
        ShowFeesOverride(optOverrideStdFees.Checked, gridFees, lblFeesDisabled, btnNewFee, btnEditFee, btnDeleteFee, btnDuplicateStdFees)
    End Sub

    ''' <summary>
    ''' Shows on a Fees tab whether the own fees listed are deducted ("Deduct These Specific Fees"),
    ''' and then open to change, or struck out while the standard fees are deducted; and tells why
    ''' fees are not deducted: the settings leave them out of the calculations, or the own fees
    ''' replace the standard ones.
    ''' </summary>
    Friend Shared Sub ShowFeesOverride(ByVal argOverride As Boolean, ByVal gridFees As Janus.Windows.GridEX.GridEX, ByVal lblFeesDisabled As LinkLabel, ByVal ParamArray argButtons() As Button)
        gridFees.RowFormatStyle.FontStrikeout = If(argOverride, Janus.Windows.GridEX.TriState.False, Janus.Windows.GridEX.TriState.True)
        gridFees.SelectedFormatStyle.FontStrikeout = gridFees.RowFormatStyle.FontStrikeout
        gridFees.Enabled = argOverride
        For Each btnFee As Button In argButtons
            btnFee.Enabled = argOverride
        Next
        If frmMain.objCulture.CommissionCalcsIncludeStandardFees = False Then
            lblFeesDisabled.Text = "Fees are not deducted: the settings leave them out of remuneration calculations."
        ElseIf argOverride Then
            lblFeesDisabled.Text = "The Standard Fees are not deducted: the own fees listed replace them."
        Else
            lblFeesDisabled.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs a Fees tab's command, told by the control that raised it (New, Edit or a double-click on
    ''' a row, Delete, Duplicate Standard Fees), on the own fees of the client or listing
    ''' argParentID, through the Standard Fees manager's fee dialog. True when the fees changed.
    ''' </summary>
    Friend Shared Function RunFeeCommand(ByVal sender As Control, ByVal gridFees As Janus.Windows.GridEX.GridEX, ByVal argFeeType As FeeType, ByVal argParentID As String) As Boolean
        Select Case sender.Name
            Case "btnNewFee"
                Return New frmStandardFee(DialogMode.NewRecord, Nothing, argFeeType, argParentID).ShowDialog() = DialogResult.OK
            Case "btnDeleteFee"
                Return DeleteSelectedRows(gridFees, New StandardFee(frmMain.objCulture, argFeeType))
            Case "btnDuplicateStdFees"
                Call New StandardFee(frmMain.objCulture, argFeeType).DuplicateStandardFees(argParentID, argFeeType)
                Return True
        End Select
        If gridFees.SelectedItems.Count = 0 OrElse gridFees.SelectedItems(0).RowType <> Janus.Windows.GridEX.RowType.Record Then Return False
        Return New frmStandardFee(DialogMode.EditRecord, gridFees.SelectedItems(0).GetRow().Cells("ID").Text, argFeeType, argParentID).ShowDialog() = DialogResult.OK
    End Function

    ''' <summary>
    ''' A percentage fee shows the accept icon in its Percentage cell, as the active period does in
    ''' the accounting period manager.
    ''' </summary>
    Friend Shared Sub FormatFeeRow(ByVal e As Janus.Windows.GridEX.RowLoadEventArgs)
        If e.Row.RowType <> Janus.Windows.GridEX.RowType.Record Then Exit Sub
        e.Row.Cells("Percentage").Image = If(CBool(e.Row.Cells("Percentage").Value), My.Resources.icon_accept, Nothing)
    End Sub

    ''' <summary>
    ''' Opens the Options window at its Commission tab, where fees are taken into the remuneration
    ''' calculations or left out.
    ''' </summary>
    Friend Shared Sub ShowFeesSettings()
        Dim frm As New frmSettings(frmMain.objCulture, frmMain.tabBaseCollection)
        frm.tabSettings.SelectedTab = frm.tabCommission
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' New, Edit (or a double-click), Delete and Duplicate Standard Fees on this client's own fees; a
    ''' new client is saved before fees are added to it. The remuneration follows the fees.
    ''' </summary>
    Private Sub FeeCommand_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNewFee.Click, btnEditFee.Click, gridFees.RowDoubleClick, btnDeleteFee.Click, btnDuplicateStdFees.Click
        If (sender Is btnNewFee OrElse sender Is btnDuplicateStdFees) AndAlso Not SavedBeforeAdding("Fees") Then Exit Sub
        If RunFeeCommand(sender, gridFees, FeeType.Client_Purchase, ObjectID) Then
            RefreshFeesGrid()
            RefreshCommissionPurchaseCalculations()
        End If
    End Sub

    Private Sub optOverrideStdFees_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optOverrideStdFees.CheckedChanged
        SetFeesDisabledLabelMessage()
        If Not mblnDoneLoading Then Exit Sub
        mblnDirty = True
        RefreshCommissionPurchaseCalculations()
    End Sub

    Private Sub gridFees_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles gridFees.FormattingRow
        FormatFeeRow(e)
    End Sub

    Private Sub lblFeesDisabled_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles lblFeesDisabled.LinkClicked
        ShowFeesSettings()
        SetFeesDisabledLabelMessage()
        RefreshCommissionPurchaseCalculations()
    End Sub
#End Region

#Region " Commission Calculations "
    ''' <summary>
    ''' The option buttons are set only for the first true flag; the text fields are always
    ''' overwritten.
    ''' </summary>
    Private Sub PopulateCommissionUI(ByRef objUI As CommissionRates, ByVal Commission As ICommission)
        frmListing.PopulateCommissionUI(objUI, Commission)
    End Sub

    ''' <summary>
    ''' Works out the gross remuneration on the purchase price from the first true flag of the
    ''' commission, then lists it, less taxes, expenses and fees, in the remuneration grid.
    ''' </summary>
    Private Sub CalculateCommission(ByVal Commission As ICommission, ByVal argCommissionType As CommissionOnWhat)
        If Not IsNumeric(txtPurchasePrice.Text) Then
            txtPurchasePrice.Text = "0"
        End If
        Dim dblBasePrice As Double = CDbl(txtPurchasePrice.Text)
        Dim objCommissionCalculator As New CommissionCalculator(Commission, dblBasePrice)
        Dim dtCommissionGrid As New DataTable("CommissionGrid")
        dtCommissionGrid.Columns.Add("Description", GetType(String))
        dtCommissionGrid.Columns.Add("Amount", GetType(Double))
        dtCommissionGrid.Rows.Add("Purchase Price", dblBasePrice)

        If Commission.IsTiered Then
            mdblTotalGrossCommission = objCommissionCalculator.GetTieredCommission()
            dtCommissionGrid.Rows.Add("First " & Format(Commission.Tier1Ceiling, "C") & " @ " & CStr(Commission.Tier1Rate) & "%", objCommissionCalculator.GetTier1Commission())
            dtCommissionGrid.Rows.Add("Remaining @ " & CStr(Commission.Tier2Rate) & "%", objCommissionCalculator.GetTier2Commission())
        ElseIf Commission.IsFixedRate Then
            mdblTotalGrossCommission = objCommissionCalculator.GetFixedRateCommission()
            dtCommissionGrid.Rows.Add("Fixed Rate @ " & Commission.FixedRate & "%", mdblTotalGrossCommission)
        ElseIf Commission.IsFlatFee Then
            mdblTotalGrossCommission = Commission.FlatFee
            dtCommissionGrid.Rows.Add("Flat Fee", mdblTotalGrossCommission)
        Else
            Exit Sub
        End If
        dtCommissionGrid.Rows.Add("Gross Remuneration", mdblTotalGrossCommission)

        If frmMain.objCulture.CommissionCalcsIncludeGST Then
            dtCommissionGrid.Rows.Add("GST on Gross @ " & CStr(frmMain.objCulture.CommissionGSTRate) & " %", frmMain.objCulture.CommissionGSTRate / 100 * mdblTotalGrossCommission)
        End If
        If frmMain.objCulture.CommissionCalcsIncludeStateProvTax Then
            dtCommissionGrid.Rows.Add("Other Tax on Gross @ " & CStr(frmMain.objCulture.CommissionStateProvTaxRate) & " %", frmMain.objCulture.CommissionStateProvTaxRate / 100 * mdblTotalGrossCommission)
        End If

        Dim dblExpenses As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeExpenses Then
            dblExpenses = Client_HomeInfo.GetExpensesForListing(If(mobjObjectID, ""), argCommissionType)
            dtCommissionGrid.Rows.Add("Less Expenses", dblExpenses)
        End If

        ' The client's own purchase fees replace the standard ones when the override is chosen.
        Dim dblFees As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeStandardFees Then
            dblFees = CommissionCalculator.GetTotalFeesForClient(optOverrideStdFees.Checked, If(mobjObjectID, ""), mdblTotalGrossCommission)
            dtCommissionGrid.Rows.Add("Less Fees", dblFees)
        End If

        Dim dblNetRemuneration As Double = mdblTotalGrossCommission - dblExpenses - dblFees
        Dim dblTaxes As Double = 0
        If frmMain.objCulture.CommissionCalcsIncludeTax Then
            dblTaxes = frmMain.objCulture.CommissionTaxRateDefault / 100 * dblNetRemuneration
            dtCommissionGrid.Rows.Add("Net Remuneration", dblNetRemuneration)
            dtCommissionGrid.Rows.Add("Less Taxes @ " & CStr(frmMain.objCulture.CommissionTaxRateDefault) & "%", dblTaxes)
            dtCommissionGrid.Rows.Add("Total Remuneration After Taxes", dblNetRemuneration - dblTaxes)
        Else
            dtCommissionGrid.Rows.Add("Net Remuneration (Not-Taxable)", dblNetRemuneration)
            dtCommissionGrid.Rows.Add("Total Remuneration", dblNetRemuneration)
        End If

        gridCommissionPurchase.ClearStructure()
        gridCommissionPurchase.SetDataBinding(dtCommissionGrid, "")
        gridCommissionPurchase.RetrieveStructure()
        gridCommissionPurchase.RootTable.Columns("Amount").TextAlignment = Janus.Windows.GridEX.TextAlignment.Far
        gridCommissionPurchase.RootTable.Columns("Amount").FormatString = "C"
    End Sub
#End Region

End Class
